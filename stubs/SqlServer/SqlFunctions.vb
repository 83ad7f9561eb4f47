' Stand-in for Microsoft SQL Server for WeldaVex's tests and runs: speaks TDS over SQLite.
' T-SQL functions, LIKE and the case-insensitive collation, registered on each SQLite connection.
Imports System.Collections.Concurrent
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

' Dates are stored as sortable text: yyyy-MM-dd HH:mm:ss[.fff].
Public Module DateText
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly Dmy As New Regex("^\s*(\d{1,2})[/.-](\d{1,2})[/.-](\d{4})(?:\s+(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:[.,](\d{1,7}))?)?\s*([AaPp][Mm])?)?\s*$", RegexOptions.Compiled)
    Private ReadOnly Iso As New Regex("^\s*(\d{4})-(\d{1,2})-(\d{1,2})(?:[ T](\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:\.(\d{1,7}))?)?)?\s*$", RegexOptions.Compiled)
    Private ReadOnly Compact As New Regex("^\s*(\d{4})(\d{2})(\d{2})(?:\s+(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:\.(\d{1,7}))?)?)?\s*$", RegexOptions.Compiled)
    Private ReadOnly TimeOnly As New Regex("^\s*(\d{1,2}):(\d{2})(?::(\d{2})(?:\.(\d{1,7}))?)?\s*$", RegexOptions.Compiled)
    Public ReadOnly Base As New DateTime(1900, 1, 1)

    Public Function IsDmy(s As String) As Boolean
        Return s IsNot Nothing AndAlso s.Length >= 8 AndAlso Dmy.IsMatch(s)
    End Function

    Public Function TryParse(s As String, ByRef dt As DateTime) As Boolean
        If s Is Nothing OrElse s.Length < 5 Then Return False
        Dim m = Iso.Match(s)
        If m.Success Then Return Build(m.Groups(1).Value, m.Groups(2).Value, m.Groups(3).Value, m, dt)
        m = Dmy.Match(s)
        If m.Success Then
            If Not Build(m.Groups(3).Value, m.Groups(2).Value, m.Groups(1).Value, m, dt) Then Return False
            Dim ampm = m.Groups(8).Value.ToUpperInvariant()
            ' A day-first form is always read as day/month/year in this stub, unlike SQL Server,
            ' where the order depends on the session's DATEFORMAT and language settings.
            If ampm = "PM" AndAlso dt.Hour < 12 Then dt = dt.AddHours(12)
            If ampm = "AM" AndAlso dt.Hour = 12 Then dt = dt.AddHours(-12)
            Return True
        End If
        m = Compact.Match(s)
        If m.Success Then Return Build(m.Groups(1).Value, m.Groups(2).Value, m.Groups(3).Value, m, dt)
        m = TimeOnly.Match(s)
        If m.Success Then
            Dim h = Integer.Parse(m.Groups(1).Value), mi = Integer.Parse(m.Groups(2).Value)
            Dim sec = If(m.Groups(3).Success, Integer.Parse(m.Groups(3).Value), 0)
            If h > 23 OrElse mi > 59 OrElse sec > 59 Then Return False
            dt = Base.AddHours(h).AddMinutes(mi).AddSeconds(sec)
            If m.Groups(4).Success Then dt = dt.AddTicks(CLng(Double.Parse("0." & m.Groups(4).Value, Inv) * TimeSpan.TicksPerSecond))
            Return True
        End If
        Return False
    End Function

    Private Function Build(y As String, mo As String, d As String, m As Match, ByRef dt As DateTime) As Boolean
        Dim yi = Integer.Parse(y), mi = Integer.Parse(mo), di = Integer.Parse(d)
        If yi < 1 OrElse mi < 1 OrElse mi > 12 OrElse di < 1 OrElse di > DateTime.DaysInMonth(yi, mi) Then Return False
        dt = New DateTime(yi, mi, di)
        If m.Groups(4).Success AndAlso m.Groups(4).Value <> "" Then
            Dim h = Integer.Parse(m.Groups(4).Value), mn = Integer.Parse(m.Groups(5).Value)
            Dim sec = If(m.Groups(6).Success AndAlso m.Groups(6).Value <> "", Integer.Parse(m.Groups(6).Value), 0)
            If h > 23 OrElse mn > 59 OrElse sec > 59 Then Return False
            dt = dt.AddHours(h).AddMinutes(mn).AddSeconds(sec)
            If m.Groups(7).Success AndAlso m.Groups(7).Value <> "" Then dt = dt.AddTicks(CLng(Double.Parse("0." & m.Groups(7).Value, Inv) * TimeSpan.TicksPerSecond))
        End If
        Return True
    End Function

    ' Any SQLite value -> date (text in a known form, or a number of days since 1900-01-01).
    Public Function TryValue(v As Object, ByRef dt As DateTime) As Boolean
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return False
        If TypeOf v Is String AndAlso CStr(v).Trim() = "" Then dt = Base : Return True
        If TypeOf v Is String Then Return TryParse(CStr(v), dt)
        If TypeOf v Is Long OrElse TypeOf v Is Double Then
            Dim d = Convert.ToDouble(v)
            If Math.Abs(d) > 3000000 Then Return False
            dt = Base.AddDays(d) : Return True
        End If
        Return False
    End Function

    Public Function Format(dt As DateTime) As String
        Dim s = dt.ToString("yyyy-MM-dd HH:mm:ss", Inv)
        If dt.Millisecond <> 0 Then s &= dt.ToString(".fff", Inv)
        Return s
    End Function

    Public Function ToIso(s As String) As String
        Dim dt As DateTime
        Return If(TryParse(s, dt), Format(dt), Nothing)
    End Function
End Module

Public Module SqlFunctions
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly Cmp As CompareInfo = CultureInfo.InvariantCulture.CompareInfo
    Private ReadOnly LikeCache As New ConcurrentDictionary(Of String, Regex)

    ' SQL Server's default collation: case-insensitive, trailing spaces ignored.
    Public Function CompareText(a As String, b As String) As Integer
        Return Cmp.Compare(If(a, "").TrimEnd(" "c), If(b, "").TrimEnd(" "c), CompareOptions.IgnoreCase Or CompareOptions.IgnoreKanaType Or CompareOptions.IgnoreWidth)
    End Function

    Private Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    Public Function ToStr(v As Object) As String
        If IsNull(v) Then Return Nothing
        If TypeOf v Is Double Then Return CDbl(v).ToString("0.############", Inv)
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
        Return Convert.ToString(v, Inv)
    End Function

    Public Function ToDbl(v As Object) As Double
        If TypeOf v Is String Then
            Dim d As Double
            If Double.TryParse(CStr(v).Trim(), NumberStyles.Float, Inv, d) Then Return d
            Throw New SqliteException("Conversion failed when converting the varchar value '" & CStr(v) & "' to data type int.", 1)
        End If
        Return Convert.ToDouble(v, Inv)
    End Function

    Private Function IsNumber(v As Object) As Boolean
        If TypeOf v Is Long OrElse TypeOf v Is Double Then Return True
        Dim d As Double
        Return TypeOf v Is String AndAlso Double.TryParse(CStr(v).Trim(), NumberStyles.Float, Inv, d)
    End Function

    Private Function Num(d As Double) As Object
        If d = Math.Floor(d) AndAlso Math.Abs(d) < 9.0E+18 Then Return CLng(d)
        Return d
    End Function

    Private Function ToDate(v As Object) As DateTime
        Dim dt As DateTime
        If DateText.TryValue(v, dt) Then Return dt
        Throw New SqliteException("Conversion failed when converting date and/or time from character string.", 1)
    End Function

    Private Function Unit(u As Object) As String
        Select Case ToStr(u).ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "y"
            Case "quarter", "qq", "q" : Return "q"
            Case "month", "mm", "m" : Return "m"
            Case "dayofyear", "dy", "y" : Return "dy"
            Case "day", "dd", "d" : Return "d"
            Case "week", "wk", "ww" : Return "wk"
            Case "weekday", "dw", "w" : Return "dw"
            Case "hour", "hh" : Return "h"
            Case "minute", "mi", "n" : Return "mi"
            Case "second", "ss", "s" : Return "s"
            Case "millisecond", "ms" : Return "ms"
        End Select
        Throw New SqliteException("'" & ToStr(u) & "' is not a recognized datepart option.", 1)
    End Function

    Public Function DatePart(u As String, d As DateTime) As Long
        Select Case u
            Case "y" : Return d.Year
            Case "q" : Return (d.Month - 1) \ 3 + 1
            Case "m" : Return d.Month
            Case "dy" : Return d.DayOfYear
            Case "d" : Return d.Day
            Case "wk" : Return (d.DayOfYear + CInt(New DateTime(d.Year, 1, 1).DayOfWeek) - 1) \ 7 + 1
            ' The weekday is fixed with Sunday = 1 in this stub, unlike SQL Server, where it
            ' follows SET DATEFIRST.
            Case "dw" : Return CInt(d.DayOfWeek) + 1   ' Sunday = 1
            Case "h" : Return d.Hour
            Case "mi" : Return d.Minute
            Case "s" : Return d.Second
            Case Else : Return d.Millisecond
        End Select
    End Function

    Public Function DateDiff(u As String, a As DateTime, b As DateTime) As Long
        Select Case u
            Case "y" : Return b.Year - a.Year
            Case "q" : Return (b.Year - a.Year) * 4 + (b.Month - 1) \ 3 - (a.Month - 1) \ 3
            Case "m" : Return (b.Year - a.Year) * 12 + b.Month - a.Month
            Case "d", "dy", "dw" : Return CLng((b.Date - a.Date).TotalDays)
            Case "wk" : Return CLng((b.Date.AddDays(-CInt(b.DayOfWeek)) - a.Date.AddDays(-CInt(a.DayOfWeek))).TotalDays) \ 7
            Case "h" : Return CLng(Math.Floor((b - a.Date).TotalHours) - Math.Floor((a - a.Date).TotalHours))
            Case "mi" : Return CLng(Math.Floor((b - a.Date).TotalMinutes) - Math.Floor((a - a.Date).TotalMinutes))
            Case "s" : Return CLng(Math.Floor((b - a.Date).TotalSeconds) - Math.Floor((a - a.Date).TotalSeconds))
            Case Else : Return CLng((b - a).TotalMilliseconds)
        End Select
    End Function

    Public Function DateAdd(u As String, n As Double, d As DateTime) As DateTime
        Dim k = CInt(Math.Truncate(n))
        Select Case u
            Case "y" : Return d.AddYears(k)
            Case "q" : Return d.AddMonths(3 * k)
            Case "m" : Return d.AddMonths(k)
            Case "d", "dy", "dw" : Return d.AddDays(k)
            Case "wk" : Return d.AddDays(7 * k)
            Case "h" : Return d.AddHours(k)
            Case "mi" : Return d.AddMinutes(k)
            Case "s" : Return d.AddSeconds(k)
            Case Else : Return d.AddMilliseconds(k)
        End Select
    End Function

    ' T-SQL LIKE: % _ [set] [^set], case-insensitive.
    Public Function LikeMatch(pattern As String, value As String, esc As String) As Boolean
        Dim key = pattern & ChrW(0) & esc
        Dim rx = LikeCache.GetOrAdd(key, Function(p)
                                              Dim sb As New StringBuilder("^")
                                              Dim i = 0
                                              While i < pattern.Length
                                                  Dim c = pattern(i)
                                                  If esc IsNot Nothing AndAlso esc.Length > 0 AndAlso c = esc(0) AndAlso i + 1 < pattern.Length Then
                                                      sb.Append(Regex.Escape(pattern(i + 1).ToString())) : i += 2 : Continue While
                                                  End If
                                                  Select Case c
                                                      Case "%"c : sb.Append(".*")
                                                      Case "_"c : sb.Append(".")
                                                      Case "["c
                                                          Dim e = pattern.IndexOf("]"c, i + 1)
                                                          If e < 0 Then
                                                              sb.Append("\[")
                                                          Else
                                                              Dim body = pattern.Substring(i + 1, e - i - 1)
                                                              Dim neg = body.StartsWith("^")
                                                              If neg Then body = body.Substring(1)
                                                              sb.Append("[").Append(If(neg, "^", "")).Append(body.Replace("\", "\\").Replace("[", "\[")).Append("]")
                                                              i = e
                                                          End If
                                                      Case Else : sb.Append(Regex.Escape(c.ToString()))
                                                  End Select
                                                  i += 1
                                              End While
                                              sb.Append("$")
                                              Return New Regex(sb.ToString(), RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant Or RegexOptions.Singleline)
                                          End Function)
        Return rx.IsMatch(value)
    End Function

    Private Function Str(x As Object, len As Object, dec As Object) As Object
        If IsNull(x) Then Return DBNull.Value
        Dim l = If(IsNull(len), 10, CInt(ToDbl(len))), d = If(IsNull(dec), 0, CInt(ToDbl(dec)))
        Dim v = ToDbl(x)
        d = Math.Min(Math.Max(d, 0), 16)
        Dim s = Math.Round(v, d, MidpointRounding.AwayFromZero).ToString("F" & d, Inv)
        While s.Length > l AndAlso d > 0
            d -= 1
            s = Math.Round(v, d, MidpointRounding.AwayFromZero).ToString("F" & d, Inv)
        End While
        ' When the value needs more than the requested length, it becomes asterisks, as SQL
        ' Server's STR does.
        If s.Length > l Then Return New String("*"c, l)
        Return s.PadLeft(l)
    End Function

    ' CONVERT / CAST.
    Public Function ConvertTo(typ As Object, v As Object, style As Object) As Object
        If IsNull(v) Then Return DBNull.Value
        Dim st = Translator.MapType(ToStr(typ))
        Dim decl = st.Decl
        Dim vt = SchemaMap.Classify(decl)
        If decl.StartsWith("real_decimal") Then
            Dim scale = CInt(decl.Split("_"c)(3))
            Return Math.Round(ToDbl(v), scale, MidpointRounding.AwayFromZero)
        End If
        If decl.StartsWith("real_") Then Return Math.Round(ToDbl(v), 4, MidpointRounding.AwayFromZero)
        If decl = "float" Then Return ToDbl(v)
        If decl = "bit" Then Return If(ToDbl(v) <> 0, 1L, 0L)
        If vt = VType.Number Then
            If TypeOf v Is String AndAlso CStr(v).Contains(".") Then Throw New SqliteException("Conversion failed when converting the varchar value '" & CStr(v) & "' to data type int.", 1)
            Return CLng(Math.Truncate(ToDbl(v)))
        End If
        If vt = VType.DateT Then
            Dim dt = ToDate(v)
            If decl = "date" Then dt = dt.Date
            Return DateText.Format(dt)
        End If
        If vt = VType.Text Then
            Dim s As String
            Dim dt As DateTime
            If TypeOf v Is String AndAlso Regex.IsMatch(CStr(v), "^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}") AndAlso DateText.TryParse(CStr(v), dt) Then
                Select Case If(IsNull(style), 0, CInt(ToDbl(style)))
                    Case 103 : s = dt.ToString("dd/MM/yyyy", Inv)
                    Case 3 : s = dt.ToString("dd/MM/yy", Inv)
                    Case 101 : s = dt.ToString("MM/dd/yyyy", Inv)
                    Case 104 : s = dt.ToString("dd.MM.yyyy", Inv)
                    Case 105 : s = dt.ToString("dd-MM-yyyy", Inv)
                    Case 108, 8 : s = dt.ToString("HH:mm:ss", Inv)
                    Case 112 : s = dt.ToString("yyyyMMdd", Inv)
                    Case 111 : s = dt.ToString("yyyy/MM/dd", Inv)
                    Case 120, 20 : s = dt.ToString("yyyy-MM-dd HH:mm:ss", Inv)
                    Case 121, 21 : s = dt.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
                    Case 23 : s = dt.ToString("yyyy-MM-dd", Inv)
                    ' A style not listed here falls back to the "MMM dd yyyy h:mmtt" form in this
                    ' stub, unlike SQL Server, which raises an error for an unsupported style
                    ' number.
                    Case Else : s = dt.ToString("MMM dd yyyy h:mmtt", Inv)
                End Select
            Else
                s = ToStr(v)
            End If
            ' Text is cut only when the type name ends in "_" and a length, so a type without one
            ' is never truncated; SQL Server's CONVERT to varchar without a length uses 30.
            Dim m = Regex.Match(decl, "_(\d+)$")
            If m.Success Then
                Dim n = Integer.Parse(m.Groups(1).Value)
                If s.Length > n Then s = s.Substring(0, n)
                If decl.StartsWith("char_") OrElse decl.StartsWith("nchar_") Then s = s.PadRight(n)
            End If
            Return s
        End If
        Return v
    End Function

    Private Function PlusMinus(a As Object, b As Object, minus As Boolean) As Object
        If IsNull(a) OrElse IsNull(b) Then Return DBNull.Value
        Dim da, db As DateTime
        Dim aDate = TypeOf a Is String AndAlso DateText.TryParse(CStr(a), da)
        Dim bDate = TypeOf b Is String AndAlso DateText.TryParse(CStr(b), db)
        ' Two strings that both parse as dates are added or subtracted as datetimes in this stub,
        ' unlike SQL Server, which concatenates two character values with + and rejects - between
        ' them.
        If aDate AndAlso bDate Then
            If minus Then Return DateText.Format(DateText.Base + (da - db))
            Return DateText.Format(DateText.Base + (da - DateText.Base) + (db - DateText.Base))
        End If
        If aDate AndAlso IsNumber(b) Then Return DateText.Format(da.AddDays(If(minus, -ToDbl(b), ToDbl(b))))
        If bDate AndAlso IsNumber(a) AndAlso Not minus Then Return DateText.Format(db.AddDays(ToDbl(a)))
        If TypeOf a Is String AndAlso TypeOf b Is String AndAlso Not minus Then Return CStr(a) & CStr(b)
        Dim r = If(minus, ToDbl(a) - ToDbl(b), ToDbl(a) + ToDbl(b))
        If TypeOf a Is Long AndAlso TypeOf b Is Long Then Return CLng(r)
        Return r
    End Function

    Public Sub Register(c As SqliteConnection, dbName As String)
        c.CreateCollation("TSQL", Function(a As String, b As String) CompareText(a, b))
        c.CreateFunction(Of Object, Object, Object)("like", Function(p, v) If(IsNull(p) OrElse IsNull(v), DBNull.Value, CObj(If(LikeMatch(ToStr(p), ToStr(v), Nothing), 1L, 0L))), True)
        c.CreateFunction(Of Object, Object, Object, Object)("like", Function(p, v, e) If(IsNull(p) OrElse IsNull(v), DBNull.Value, CObj(If(LikeMatch(ToStr(p), ToStr(v), ToStr(e)), 1L, 0L))), True)
        c.CreateFunction(Of Object, Object, Object)("tleft", Function(s, n) If(IsNull(s) OrElse IsNull(n), DBNull.Value, CObj(Left(ToStr(s), CInt(ToDbl(n))))), True)
        c.CreateFunction(Of Object, Object, Object)("tright", Function(s, n) If(IsNull(s) OrElse IsNull(n), DBNull.Value, CObj(Right(ToStr(s), CInt(ToDbl(n))))), True)
        c.CreateFunction(Of Object, Object, Object, Object)("tsubstring", Function(s, i, n) If(IsNull(s) OrElse IsNull(i) OrElse IsNull(n), DBNull.Value, CObj(Substring(ToStr(s), CInt(ToDbl(i)), CInt(ToDbl(n))))), True)
        c.CreateFunction(Of Object, Object, Object)("tone", Function(v, n)
                                                               If ToDbl(n) > 1 Then Throw New SqliteException("Subquery returned more than 1 value. This is not permitted when the subquery follows =, !=, <, <= , >, >= or when the subquery is used as an expression.", 1)
                                                               Return v
                                                           End Function, True)
        c.CreateFunction(Of Object, Object)("tnz", Function(v)
                                                      If IsNumber(v) AndAlso ToDbl(v) = 0 Then Throw New SqliteException("Divide by zero error encountered.", 1)
                                                      Return v
                                                  End Function, True)
        c.CreateFunction(Of Object, Object)("tlen", Function(s) If(IsNull(s), DBNull.Value, CObj(CLng(ToStr(s).TrimEnd(" "c).Length))), True)
        ' For text this gives the character count in this stub, unlike SQL Server's DATALENGTH,
        ' which counts bytes (two per character for nvarchar).
        c.CreateFunction(Of Object, Object)("tdatalength", Function(s) If(IsNull(s), DBNull.Value, CObj(CLng(If(TypeOf s Is Byte(), CType(s, Byte()).Length, ToStr(s).Length)))), True)
        c.CreateFunction(Of Object, Object)("tltrim", Function(s) If(IsNull(s), DBNull.Value, CObj(ToStr(s).TrimStart(" "c))), True)
        c.CreateFunction(Of Object, Object)("trtrim", Function(s) If(IsNull(s), DBNull.Value, CObj(ToStr(s).TrimEnd(" "c))), True)
        c.CreateFunction(Of Object, Object)("tupper", Function(s) If(IsNull(s), DBNull.Value, CObj(ToStr(s).ToUpperInvariant())), True)
        c.CreateFunction(Of Object, Object)("tlower", Function(s) If(IsNull(s), DBNull.Value, CObj(ToStr(s).ToLowerInvariant())), True)
        c.CreateFunction(Of Object, Object, Object)("tcharindex", Function(f, s) CharIndex(f, s, 1L), True)
        c.CreateFunction(Of Object, Object, Object, Object)("tcharindex", Function(f, s, st) CharIndex(f, s, st), True)
        c.CreateFunction(Of Object, Object, Object, Object)("treplace", Function(s, a, b)
                                                                           If IsNull(s) OrElse IsNull(a) OrElse IsNull(b) Then Return DBNull.Value
                                                                           Dim x = ToStr(a)
                                                                           If x = "" Then Return ToStr(s)
                                                                           Return Regex.Replace(ToStr(s), Regex.Escape(x), ToStr(b).Replace("$", "$$"), RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
                                                                       End Function, True)
        c.CreateFunction(Of Object, Object)("tstr", Function(x) Str(x, Nothing, Nothing), True)
        c.CreateFunction(Of Object, Object, Object)("tstr", Function(x, l) Str(x, l, Nothing), True)
        c.CreateFunction(Of Object, Object, Object, Object)("tstr", Function(x, l, d) Str(x, l, d), True)
        ' A negative count gives an empty string in this stub, unlike SQL Server's SPACE, which
        ' returns NULL.
        c.CreateFunction(Of Object, Object)("tspace", Function(n) If(IsNull(n), DBNull.Value, CObj(New String(" "c, Math.Max(0, CInt(ToDbl(n)))))), True)
        ' A negative count gives an empty string in this stub, unlike SQL Server's REPLICATE,
        ' which returns NULL.
        c.CreateFunction(Of Object, Object, Object)("treplicate", Function(s, n) If(IsNull(s) OrElse IsNull(n), DBNull.Value, CObj(String.Concat(Enumerable.Repeat(ToStr(s), Math.Max(0, CInt(ToDbl(n))))))), True)
        ' This gives the UTF-16 code of the first character in this stub, unlike SQL Server's
        ' ASCII, which gives its code in the column's code page.
        c.CreateFunction(Of Object, Object)("tascii", Function(s) If(IsNull(s) OrElse ToStr(s) = "", DBNull.Value, CObj(CLng(AscW(ToStr(s)(0))))), True)
        c.CreateFunction(Of Object, Object, Object)("tconcat", Function(a, b) ToStr(If(IsNull(a), "", a)) & ToStr(If(IsNull(b), "", b)), True)
        c.CreateFunction(Of Object, Object, Object, Object)("tconcat", Function(a, b, d) ToStr(If(IsNull(a), "", a)) & ToStr(If(IsNull(b), "", b)) & ToStr(If(IsNull(d), "", d)), True)
        c.CreateFunction(Of Object, Object)("tyear", Function(d) If(IsNull(d), DBNull.Value, CObj(CLng(ToDate(d).Year))), True)
        c.CreateFunction(Of Object, Object)("tmonth", Function(d) If(IsNull(d), DBNull.Value, CObj(CLng(ToDate(d).Month))), True)
        c.CreateFunction(Of Object, Object)("tday", Function(d) If(IsNull(d), DBNull.Value, CObj(CLng(ToDate(d).Day))), True)
        c.CreateFunction(Of Object, Object, Object)("tdatepart", Function(u, d) If(IsNull(d), DBNull.Value, CObj(DatePart(Unit(u), ToDate(d)))), True)
        c.CreateFunction(Of Object, Object, Object)("tdatename", Function(u, d)
                                                                     If IsNull(d) Then Return DBNull.Value
                                                                     Dim un = Unit(u), dt = ToDate(d)
                                                                     If un = "m" Then Return dt.ToString("MMMM", Inv)
                                                                     If un = "dw" Then Return dt.ToString("dddd", Inv)
                                                                     Return DatePart(un, dt).ToString(Inv)
                                                                 End Function, True)
        c.CreateFunction(Of Object, Object, Object, Object)("tdatediff", Function(u, a, b) If(IsNull(a) OrElse IsNull(b), DBNull.Value, CObj(DateDiff(Unit(u), ToDate(a), ToDate(b)))), True)
        c.CreateFunction(Of Object, Object, Object, Object)("tdateadd", Function(u, n, d) If(IsNull(n) OrElse IsNull(d), DBNull.Value, CObj(DateText.Format(DateAdd(Unit(u), ToDbl(n), ToDate(d))))), True)
        c.CreateFunction(Of Object)("tgetdate", Function() DateText.Format(DateTime.Now), False)
        c.CreateFunction(Of Object)("tgetutcdate", Function() DateText.Format(DateTime.UtcNow), False)
        c.CreateFunction(Of Object)("tnewid", Function() Guid.NewGuid().ToString().ToUpperInvariant(), False)
        c.CreateFunction(Of Object)("tdbname", Function() dbName, True)
        c.CreateFunction(Of Object, Object, Object)("tconvert", Function(ty, v) ConvertTo(ty, v, Nothing), True)
        c.CreateFunction(Of Object, Object, Object, Object)("tconvert", Function(ty, v, s) ConvertTo(ty, v, s), True)
        c.CreateFunction(Of Object, Object, Object)("tplus", Function(a, b) PlusMinus(a, b, False), True)
        c.CreateFunction(Of Object, Object, Object)("tminus", Function(a, b) PlusMinus(a, b, True), True)
        c.CreateFunction(Of Object, Object)("tceiling", Function(x) If(IsNull(x), DBNull.Value, Num(Math.Ceiling(ToDbl(x)))), True)
        c.CreateFunction(Of Object, Object)("tfloor", Function(x) If(IsNull(x), DBNull.Value, Num(Math.Floor(ToDbl(x)))), True)
        c.CreateFunction(Of Object, Object)("tabs", Function(x) If(IsNull(x), DBNull.Value, If(TypeOf x Is Long, CObj(Math.Abs(CLng(x))), CObj(Math.Abs(ToDbl(x))))), True)
        ' The result is always a double in this stub, unlike SQL Server's POWER, which returns the
        ' type of its first argument, so POWER(2, 3) yields int there.
        c.CreateFunction(Of Object, Object, Object)("tpower", Function(x, y) If(IsNull(x) OrElse IsNull(y), DBNull.Value, CObj(Math.Pow(ToDbl(x), ToDbl(y)))), True)
        c.CreateFunction(Of Object, Object, Object)("tround", Function(x, n) RoundT(x, n, Nothing), True)
        c.CreateFunction(Of Object, Object, Object, Object)("tround", Function(x, n, f) RoundT(x, n, f), True)
        ' Only plain decimal or exponent numbers count in this stub, unlike SQL Server's
        ' ISNUMERIC, which also returns 1 for strings such as "$" or "1,000".
        c.CreateFunction(Of Object, Object)("tisnumeric", Function(x) If(Not IsNull(x) AndAlso IsNumber(x), 1L, 0L), True)
        c.CreateFunction(Of Object, Object)("tisdate", Function(x)
                                                         Dim dt As DateTime
                                                         ' An empty or blank string counts as a date here,
                                                         ' since TryValue maps it to 1900-01-01; SQL Server's
                                                         ' ISDATE returns 0 for an empty string.
                                                         Return If(DateText.TryValue(x, dt), 1L, 0L)
                                                     End Function, True)
    End Sub

    Private Function Left(s As String, n As Integer) As String
        ' A negative length gives an empty string in this stub, unlike SQL Server's LEFT, which
        ' raises an invalid-length error.
        Return s.Substring(0, Math.Max(0, Math.Min(n, s.Length)))
    End Function
    Private Function Right(s As String, n As Integer) As String
        ' A negative length gives an empty string in this stub, unlike SQL Server's RIGHT, which
        ' raises an invalid-length error.
        n = Math.Max(0, Math.Min(n, s.Length))
        Return s.Substring(s.Length - n)
    End Function
    Private Function Substring(s As String, start As Integer, len As Integer) As String
        Dim e = start + len   ' exclusive, 1-based
        Dim a = Math.Max(start, 1)
        ' A negative length gives an empty string in this stub, unlike SQL Server's SUBSTRING,
        ' which raises an invalid-length error; for example, start 1 and length -2 give e = -1, so
        ' "" is returned.
        If e <= a OrElse a > s.Length Then Return ""
        Return s.Substring(a - 1, Math.Min(e, s.Length + 1) - a)
    End Function

    Private Function CharIndex(f As Object, s As Object, st As Object) As Object
        If IsNull(f) OrElse IsNull(s) Then Return DBNull.Value
        Dim str = ToStr(s), find = ToStr(f)
        Dim start = Math.Max(1, If(IsNull(st), 1, CInt(ToDbl(st))))
        If start > str.Length + 1 OrElse find = "" Then Return 0L
        Return CLng(Cmp.IndexOf(str, find, start - 1, CompareOptions.IgnoreCase) + 1)
    End Function

    Private Function RoundT(x As Object, n As Object, f As Object) As Object
        If IsNull(x) OrElse IsNull(n) Then Return DBNull.Value
        Dim d = CInt(ToDbl(n))
        Dim v = ToDbl(x)
        Dim trunc = Not IsNull(f) AndAlso ToDbl(f) <> 0
        Dim p = Math.Pow(10, d)
        Dim r = If(trunc, Math.Truncate(v * p) / p, If(d >= 0, Math.Round(v, Math.Min(d, 15), MidpointRounding.AwayFromZero), Math.Round(v * p, MidpointRounding.AwayFromZero) / p))
        If TypeOf x Is Long Then Return CLng(r)
        Return r
    End Function
End Module
