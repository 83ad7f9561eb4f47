' Stand-in for Microsoft SQL Server for WeldaVex's tests and runs: speaks TDS over SQLite.
' TDS 7.4 protocol: packets, login, SQL batches, RPC (sp_executesql), transactions, result tokens.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

' Builds a token stream for one server reply.
Public Class TokenWriter
    Public ReadOnly Buf As New MemoryStream
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub B(v As Integer)
        Buf.WriteByte(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub
    Public Sub I32(v As Integer)
        Buf.Write(BitConverter.GetBytes(v), 0, 4)
    End Sub
    Public Sub U32(v As UInteger)
        Buf.Write(BitConverter.GetBytes(v), 0, 4)
    End Sub
    Public Sub I64(v As Long)
        Buf.Write(BitConverter.GetBytes(v), 0, 8)
    End Sub
    Public Sub Bytes(b As Byte())
        Buf.Write(b, 0, b.Length)
    End Sub
    Public Sub BVarchar(s As String)
        s = If(s, "")
        If s.Length > 255 Then s = s.Substring(0, 255)
        B(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub UsVarchar(s As String)
        s = If(s, "")
        U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub EnvString(type As Integer, newValue As String, oldValue As String)
        Dim body As New TokenWriter
        body.B(type) : body.BVarchar(newValue) : body.BVarchar(oldValue)
        B(&HE3) : U16(CInt(body.Buf.Length)) : Bytes(body.Buf.ToArray())
    End Sub
    Public Sub EnvBytes(type As Integer, newValue As Byte(), oldValue As Byte())
        B(&HE3) : U16(3 + newValue.Length + oldValue.Length)
        B(type) : B(newValue.Length) : Bytes(newValue) : B(oldValue.Length) : Bytes(oldValue)
    End Sub

    Public Sub LoginAck()
        Dim prog = "Microsoft SQL Server"
        B(&HAD) : U16(1 + 4 + 1 + prog.Length * 2 + 4)
        B(1) : Bytes({&H74, 0, 0, 4}) : BVarchar(prog) : Bytes({15, 0, &H7, &HD0})
    End Sub

    Public Sub Done(token As Integer, status As Integer, curCmd As Integer, count As Long)
        B(token) : U16(status) : U16(curCmd) : I64(Math.Max(count, 0))
    End Sub

    Public Sub Message(isError As Boolean, number As Integer, severity As Integer, text As String)
        Dim body As New TokenWriter
        body.I32(number) : body.B(1) : body.B(severity) : body.UsVarchar(text) : body.BVarchar("WELDAVEX-STUB") : body.BVarchar("") : body.I32(1)
        B(If(isError, &HAA, &HAB)) : U16(CInt(body.Buf.Length)) : Bytes(body.Buf.ToArray())
    End Sub

    Public Sub ColMetadata(cols As List(Of ResultColumn))
        B(&H81) : U16(cols.Count)
        For Each c In cols
            U32(0) : U16(&H9)
            Select Case c.Kind
                Case ColKind.Int : B(&H26) : B(4)
                Case ColKind.BigInt : B(&H26) : B(8)
                Case ColKind.SmallInt : B(&H26) : B(2)
                Case ColKind.TinyInt : B(&H26) : B(1)
                Case ColKind.Bit : B(&H68) : B(1)
                Case ColKind.Float : B(&H6D) : B(8)
                ' Decimal columns are always declared with precision 38 and no other precision,
                ' whereas SQL Server reports the precision the column was declared with.
                Case ColKind.DecimalK : B(&H6A) : B(17) : B(38) : B(c.Scale)
                Case ColKind.Money : B(&H6E) : B(8)
                Case ColKind.DateTimeK : B(&H6F) : B(8)
                Case ColKind.Text : B(&HE7) : U16(If(c.IsMax, &HFFFF, 8000)) : Bytes(Collation)
                Case ColKind.Blob : B(&HA5) : U16(&HFFFF)
            End Select
            BVarchar(c.Name)
        Next
    End Sub

    Public Sub Row(cols As List(Of ResultColumn), values As Object())
        B(&HD1)
        For i = 0 To cols.Count - 1
            Value(cols(i), values(i))
        Next
    End Sub

    Private Sub Value(c As ResultColumn, v As Object)
        Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case c.Kind
            Case ColKind.Int, ColKind.BigInt, ColKind.SmallInt, ColKind.TinyInt
                If isNull Then B(0) : Return
                Dim l = CLng(Math.Round(SqlFunctions.ToDbl(v)))
                Select Case c.Kind
                    Case ColKind.Int : B(4) : I32(CInt(l))
                    Case ColKind.BigInt : B(8) : I64(l)
                    Case ColKind.SmallInt : B(2) : U16(CInt(l))
                    Case Else : B(1) : B(CInt(l))
                End Select
            Case ColKind.Bit
                If isNull Then B(0) : Return
                Dim bit = If(TypeOf v Is String, {"1", "TRUE", "T", "S", "Y"}.Contains(CStr(v).Trim().ToUpperInvariant()), SqlFunctions.ToDbl(v) <> 0)
                B(1) : B(If(bit, 1, 0))
            Case ColKind.Float
                If isNull Then B(0) : Return
                B(8) : Bytes(BitConverter.GetBytes(SqlFunctions.ToDbl(v)))
            Case ColKind.DecimalK
                Dim dec As Decimal
                If isNull OrElse Not TryDec(v, dec) Then B(0) : Return
                dec = Math.Round(dec, c.Scale, MidpointRounding.AwayFromZero)
                Dim bits = Decimal.GetBits(dec)
                Dim mant = New BigInteger(bits(0) And &HFFFFFFFFL) + (New BigInteger(bits(1) And &HFFFFFFFFL) << 32) + (New BigInteger(bits(2) And &HFFFFFFFFL) << 64)
                Dim cur = (bits(3) >> 16) And &HFF
                mant *= BigInteger.Pow(10, c.Scale - cur)
                Dim raw = mant.ToByteArray()
                Dim mag(15) As Byte
                Array.Copy(raw, mag, Math.Min(16, raw.Length))
                B(17) : B(If(bits(3) < 0, 0, 1)) : Bytes(mag)
            Case ColKind.Money
                Dim dec As Decimal
                If isNull OrElse Not TryDec(v, dec) Then B(0) : Return
                Dim m = CLng(Math.Round(dec * 10000D, MidpointRounding.AwayFromZero))
                B(8) : I32(CInt(m >> 32)) : U32(CUInt(m And &HFFFFFFFFL))
            Case ColKind.DateTimeK
                Dim dt As DateTime
                If isNull OrElse Not DateText.TryValue(v, dt) Then B(0) : Return
                Dim days = CInt(Math.Floor((dt.Date - DateText.Base).TotalDays))
                Dim ticks = CLng(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3))
                If ticks >= 25920000 Then days += 1 : ticks = 0
                B(8) : I32(days) : U32(CUInt(ticks))
            Case ColKind.Text
                If isNull Then
                    If c.IsMax Then I64(-1) Else U16(&HFFFF)
                    Return
                End If
                Dim s = SqlFunctions.ToStr(v)
                If c.PadTo > 0 AndAlso s.Length < c.PadTo Then s = s.PadRight(c.PadTo)
                Dim data = Encoding.Unicode.GetBytes(s)
                If c.IsMax Then
                    Plp(data)
                Else
                    If data.Length > 8000 Then Array.Resize(data, 8000)
                    U16(data.Length) : Bytes(data)
                End If
            Case ColKind.Blob
                If isNull Then I64(-1) : Return
                Plp(If(TypeOf v Is Byte(), CType(v, Byte()), Encoding.UTF8.GetBytes(SqlFunctions.ToStr(v))))
        End Select
    End Sub

    Private Sub Plp(data As Byte())
        I64(data.Length)
        If data.Length > 0 Then U32(CUInt(data.Length)) : Bytes(data)
        U32(0)
    End Sub

    Private Shared Function TryDec(v As Object, ByRef d As Decimal) As Boolean
        Try
            If TypeOf v Is String Then Return Decimal.TryParse(CStr(v), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d)
            d = Convert.ToDecimal(v, Globalization.CultureInfo.InvariantCulture)
            Return True
        Catch
            Return False
        End Try
    End Function
End Class

' One client connection, served on its own thread.
Public Class TdsConnection
    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private packetSize As Integer = 4096
    Private session As Session
    Private Shared tranCounter As Long

    Public Sub New(c As TcpClient)
        client = c
        client.NoDelay = True
        stream = c.GetStream()
    End Sub

    Public Sub Run()
        Try
            While True
                Dim type As Integer, status As Integer
                Dim msg = ReadMessage(type, status)
                If msg Is Nothing Then Exit While
                If (status And &H18) <> 0 AndAlso session IsNot Nothing Then session.Reset()
                Select Case type
                    Case &H12 : Prelogin()
                    Case &H10 : Login(msg)
                    Case &H1 : Batch(Encoding.Unicode.GetString(msg, Headers(msg), msg.Length - Headers(msg)))
                    Case &H3 : Rpc(msg)
                    Case &HE : TransactionManager(msg)
                    Case &H6
                        Dim w As New TokenWriter
                        ' The attention acknowledgement is sent without cancelling anything,
                        ' because each request has already run to completion on this thread before
                        ' the next message is read; SQL Server stops the running request before
                        ' acknowledging.
                        w.Done(&HFD, &H20, 0, 0)
                        Send(w)
                    Case Else
                        Exit While
                End Select
            End While
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("connection error: " & ex.ToString())
        Finally
            session?.Close()
            client.Close()
        End Try
    End Sub

    Private Sub ReadExact(buf As Byte(), offset As Integer, count As Integer)
        While count > 0
            Dim n = stream.Read(buf, offset, count)
            If n <= 0 Then Throw New IOException("closed")
            offset += n : count -= n
        End While
    End Sub

    ' Reads one message (all packets up to EOM). Nothing at end of stream.
    Private Function ReadMessage(ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim all As New MemoryStream
        Dim header(7) As Byte
        Dim first = True
        Do
            Try
                ReadExact(header, 0, 8)
            Catch ex As IOException
                If first Then Return Nothing
                Throw
            End Try
            Dim len = (CInt(header(2)) << 8) Or header(3)
            Dim body(len - 9) As Byte
            ReadExact(body, 0, len - 8)
            all.Write(body, 0, body.Length)
            If first Then type = header(0) : status = header(1)
            first = False
            If (header(1) And 1) <> 0 Then Exit Do
        Loop
        Return all.ToArray()
    End Function

    Private Sub Send(w As TokenWriter, Optional type As Byte = 4)
        Dim data = w.Buf.ToArray()
        Dim max = packetSize - 8
        Dim pos = 0, id = 1
        Do
            Dim n = Math.Min(max, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim pkt(n + 7) As Byte
            ' Bytes 4 and 5 (SPID) and byte 7 (window) stay zero in every packet, whereas SQL
            ' Server puts the session's SPID in the header.
            pkt(0) = type : pkt(1) = If(last, CByte(1), CByte(0))
            pkt(2) = CByte((n + 8) >> 8) : pkt(3) = CByte((n + 8) And &HFF)
            pkt(6) = CByte(id And &HFF)
            Array.Copy(data, pos, pkt, 8, n)
            stream.Write(pkt, 0, pkt.Length)
            pos += n : id += 1
            If last Then Exit Do
        Loop
    End Sub

    Private Shared Function Headers(msg As Byte()) As Integer
        If msg.Length < 4 Then Return 0
        Dim total = BitConverter.ToInt32(msg, 0)
        Return If(total >= 4 AndAlso total <= msg.Length, total, 0)
    End Function

    Private Sub Prelogin()
        Dim w As New TokenWriter
        Dim opts = {({0, 6}), ({1, 1}), ({2, 1}), ({3, 0}), ({4, 1})}
        Dim offset = opts.Length * 5 + 1
        For Each o In opts
            w.B(o(0)) : w.B(offset >> 8) : w.B(offset) : w.B(0) : w.B(o(1))
            offset += o(1)
        Next
        w.B(&HFF)
        w.Bytes({15, 0, &H7, &HD0, 0, 0}) ' version 15.0.2000
        w.B(2) ' encryption not supported
        w.B(0) ' instance
        w.B(0) ' MARS off
        Send(w)
    End Sub

    Private Sub Login(msg As Byte())
        Dim requested = BitConverter.ToInt32(msg, 8)
        Dim dbOff = BitConverter.ToUInt16(msg, 68), dbLen = BitConverter.ToUInt16(msg, 70)
        Dim dbName = Encoding.Unicode.GetString(msg, dbOff, dbLen * 2)
        If dbName = "" Then dbName = "master"
        Dim w As New TokenWriter
        ' Any login name and password are accepted, and only the database field of the login
        ' record is read, so login fails only when the database cannot be opened; SQL Server
        ' checks the credentials and rejects bad ones with error 18456.
        Try
            session = New Session(dbName)
        Catch ex As Exception
            w.Message(True, 4060, 11, "Cannot open database """ & dbName & """ requested by the login. The login failed. (" & ex.Message & ")")
            w.Done(&HFD, 2, 0, 0)
            Send(w)
            Return
        End Try
        If requested >= 512 AndAlso requested <= 32767 Then packetSize = requested
        w.EnvString(1, session.Db.Name, "master")
        w.Message(False, 5701, 0, "Changed database context to '" & session.Db.Name & "'.")
        w.EnvBytes(7, TokenWriter.Collation, {})
        w.LoginAck()
        w.EnvString(4, packetSize.ToString(), "4096")
        w.Done(&HFD, 0, 0, 0)
        Send(w)
    End Sub

    Private Sub Batch(text As String)
        Dim w As New TokenWriter
        Execute(text, Nothing, w, False)
        Send(w)
    End Sub

    ' Runs a batch; writes one DONE (DONEINPROC for RPC) per statement.
    Private Sub Execute(text As String, params As List(Of RpcParam), w As TokenWriter, isRpc As Boolean)
        Dim doneToken = If(isRpc, &HFF, &HFD)
        Dim stmts As List(Of List(Of Token))
        Try
            stmts = Lexer.SplitStatements(text)
        Catch ex As TsqlException
            WriteError(w, ex, isRpc) : Return
        End Try
        Dim k = 0
        For Each st In stmts
            k += 1
            Dim more = k < stmts.Count OrElse isRpc
            Dim w0 = w
            w = New TokenWriter   ' this statement's tokens; dropped if it fails half-way
            Try
                Dim r = session.RunStatement(st, params)
                If r.NewDb IsNot Nothing Then
                    w.EnvString(1, r.NewDb, r.OldDb)
                    w.Message(False, 5701, 0, "Changed database context to '" & r.NewDb & "'.")
                End If
                If r.TranEnv = 8 Then
                    Dim id = BitConverter.GetBytes(Threading.Interlocked.Increment(tranCounter))
                    w.EnvBytes(8, id, {})
                    lastTran = id
                ElseIf r.TranEnv <> 0 Then
                    w.EnvBytes(r.TranEnv, {}, If(lastTran, New Byte(7) {}))
                End If
                If r.Info IsNot Nothing Then w.Message(False, 0, 0, r.Info)
                Dim status = If(more, 1, 0)
                If r.Columns IsNot Nothing Then
                    w.ColMetadata(r.Columns)
                    For Each row In r.Rows : w.Row(r.Columns, row) : Next
                    w.Done(doneToken, status Or &H10, &HC1, r.Rows.Count)
                ElseIf r.Count >= 0 AndAlso Not session.NoCount Then
                    w.Done(doneToken, status Or &H10, r.CurCmd, r.Count)
                Else
                    w.Done(doneToken, status, r.CurCmd, 0)
                End If
                w.Buf.WriteTo(w0.Buf)
                w = w0
            Catch ex As Exception
                w = w0
                WriteError(w, ex, isRpc)
                ' The first failing statement ends the whole batch here; for many statement-level
                ' errors, such as a constraint violation, SQL Server aborts only that statement
                ' and goes on with the rest of the batch.
                Return
            End Try
        Next
        If isRpc Then
            w.B(&H79) : w.I32(0)
            w.Done(&HFE, 0, 0, 0)
        ElseIf stmts.Count = 0 Then
            w.Done(&HFD, 0, 0, 0)
        End If
    End Sub
    Private lastTran As Byte()

    Private Sub WriteError(w As TokenWriter, ex As Exception, isRpc As Boolean)
        ' Errors that are not matched below keep number 50000 and severity 16, whereas SQL Server
        ' reports the specific error number for each failure.
        Dim number = 50000, msg = ex.Message, sev = 16
        If TypeOf ex Is TsqlException Then
            number = CType(ex, TsqlException).Number : sev = CType(ex, TsqlException).Severity
        ElseIf TypeOf ex Is InvalidOperationException AndAlso ex.Message.Contains("Must add values") Then
            number = 137 : msg = "Must declare the scalar variable """ & Regex.Match(ex.Message, "@\w+").Value & """."
        ElseIf TypeOf ex Is SqliteException Then
            MapError(ex.Message, number, msg)
        Else
            Console.Error.WriteLine("internal error: " & ex.ToString())
        End If
        w.Message(True, number, sev, msg)
        If isRpc Then
            w.B(&H79) : w.I32(0)
            w.Done(&HFE, 2, 0, 0)
        Else
            w.Done(&HFD, 2, 0, 0)
        End If
    End Sub

    ' SQLite error text -> SQL Server number and message.
    Private Shared Sub MapError(errText As String, ByRef number As Integer, ByRef msg As String)
        Dim m = Regex.Match(errText, "SQLite Error \d+: '(.*)'\.?$", RegexOptions.Singleline)
        Dim s = If(m.Success, m.Groups(1).Value, errText)
        msg = s
        Dim g As Match
        g = Regex.Match(s, "no such table: (?:main\.)?(\S+)")
        If g.Success Then number = 208 : msg = "Invalid object name '" & g.Groups(1).Value & "'." : Return
        g = Regex.Match(s, "no such column: (\S+)")
        If g.Success Then number = 207 : msg = "Invalid column name '" & g.Groups(1).Value.Substring(g.Groups(1).Value.LastIndexOf("."c) + 1) & "'." : Return
        g = Regex.Match(s, "(UNIQUE|PRIMARY KEY) constraint failed: (\w+)")
        If g.Success Then number = 2627 : msg = "Violation of PRIMARY KEY constraint. Cannot insert duplicate key in object 'dbo." & g.Groups(2).Value & "'." : Return
        g = Regex.Match(s, "NOT NULL constraint failed: (\w+)\.(\w+)")
        If g.Success Then number = 515 : msg = "Cannot insert the value NULL into column '" & g.Groups(2).Value & "', table 'dbo." & g.Groups(1).Value & "'; column does not allow nulls. INSERT fails." : Return
        g = Regex.Match(s, "near ""(.*?)"": syntax error")
        If g.Success Then number = 102 : msg = "Incorrect syntax near '" & g.Groups(1).Value & "'." : Return
        g = Regex.Match(s, "table ""?(\w+)""? already exists")
        If g.Success Then number = 2714 : msg = "There is already an object named '" & g.Groups(1).Value & "' in the database." : Return
        g = Regex.Match(s, "duplicate column name: (\w+)")
        If g.Success Then number = 2705 : msg = "Column names in each table must be unique. Column name '" & g.Groups(1).Value & "' is specified more than once." : Return
        g = Regex.Match(s, "Must add values for the following parameters: (\S+)")
        If g.Success Then number = 137 : msg = "Must declare the scalar variable """ & g.Groups(1).Value.TrimEnd("."c, ","c) & """." : Return
        If s.StartsWith("Subquery returned more than 1 value") Then number = 512 : Return
        If s.StartsWith("Divide by zero") Then number = 8134 : Return
        If s.Contains("Conversion failed") OrElse s.Contains("converting") Then number = 245 : Return
        If s.Contains("syntax error") OrElse s.Contains("incomplete input") Then number = 102
    End Sub

    ' RPC: sp_executesql (ProcID 10 or by name) with its parameters.
    Private Sub Rpc(msg As Byte())
        Dim w As New TokenWriter
        Dim p = Headers(msg)
        Dim nameLen = BitConverter.ToUInt16(msg, p) : p += 2
        Dim procName As String
        If nameLen = &HFFFF Then
            Dim id = BitConverter.ToUInt16(msg, p) : p += 2
            procName = If(id = 10, "sp_executesql", "proc#" & id)
        Else
            procName = Encoding.Unicode.GetString(msg, p, nameLen * 2) : p += nameLen * 2
        End If
        p += 2 ' option flags
        Dim values As New List(Of RpcParam)
        Try
            While p < msg.Length
                Dim nl = msg(p) : p += 1
                Dim name = Encoding.Unicode.GetString(msg, p, nl * 2) : p += nl * 2
                p += 1 ' status
                Dim rp = ReadParam(msg, p)
                rp.Name = name
                values.Add(rp)
            End While
        Catch ex As Exception
            WriteError(w, New TsqlException(8009, "The incoming RPC request could not be read by the stand-in: " & ex.Message), True)
            Send(w) : Return
        End Try
        Dim pn = procName.ToLowerInvariant()
        If pn.EndsWith("sp_executesql") AndAlso values.Count > 0 Then
            Dim stmt = SqlFunctions.ToStr(values(0).Value)
            ' The second sp_executesql argument, the parameter declaration string, is skipped
            ' without being parsed, whereas SQL Server checks the passed parameters against that
            ' declaration.
            Dim named = values.Skip(2).ToList()
            Dim n = 0
            For Each v In named
                If v.Name = "" Then v.Name = "@p" & n
                n += 1
            Next
            Execute(stmt, named, w, True)
        Else
            ' Only sp_executesql can be called, so any other procedure, including the system
            ' procedures that SQL Server provides, gets error 2812 here.
            WriteError(w, New TsqlException(2812, "Could not find stored procedure '" & procName & "'."), True)
        End If
        Send(w)
    End Sub

    ' One parameter: TYPE_INFO then value, as SQLite-ready value.
    Private Shared Function ReadParam(m As Byte(), ByRef p As Integer) As RpcParam
        Dim r As New RpcParam
        Dim t = m(p) : p += 1
        Select Case t
            Case &H26, &H30, &H34, &H38, &H7F ' INTN / fixed ints
                Dim len As Integer
                If t = &H26 Then
                    p += 1 : len = m(p) : p += 1
                Else
                    len = If(t = &H30, 1, If(t = &H34, 2, If(t = &H38, 4, 8)))
                End If
                r.Type = VType.Number
                Select Case len
                    Case 0 : r.Value = Nothing
                    Case 1 : r.Value = CLng(m(p))
                    Case 2 : r.Value = CLng(BitConverter.ToInt16(m, p))
                    Case 4 : r.Value = CLng(BitConverter.ToInt32(m, p))
                    Case 8 : r.Value = BitConverter.ToInt64(m, p)
                End Select
                p += len
            Case &H68, &H32 ' BITN / BIT
                If t = &H68 Then p += 1
                Dim len = If(t = &H68, CInt(m(p)), 1)
                If t = &H68 Then p += 1
                r.Type = VType.Number
                r.Value = If(len = 0, Nothing, CObj(CLng(If(m(p) <> 0, 1, 0))))
                p += len
            Case &H6D, &H3E, &H3B ' FLTN / FLT8 / FLT4
                Dim len As Integer
                If t = &H6D Then
                    p += 1 : len = m(p) : p += 1
                Else
                    len = If(t = &H3E, 8, 4)
                End If
                r.Type = VType.Number
                r.Value = If(len = 0, Nothing, If(len = 8, CObj(BitConverter.ToDouble(m, p)), CObj(CDbl(BitConverter.ToSingle(m, p)))))
                p += len
            Case &H6E, &H3C, &H7A ' MONEYN / MONEY / MONEY4
                Dim len As Integer
                If t = &H6E Then
                    p += 1 : len = m(p) : p += 1
                Else
                    len = If(t = &H3C, 8, 4)
                End If
                r.Type = VType.Number
                If len = 8 Then
                    Dim v = (CLng(BitConverter.ToInt32(m, p)) << 32) Or BitConverter.ToUInt32(m, p + 4)
                    ' MONEY parameters become Double rather than an exact fixed-point value, so
                    ' digits beyond Double precision can be lost, unlike SQL Server.
                    r.Value = CDbl(v / 10000D)
                ElseIf len = 4 Then
                    r.Value = CDbl(BitConverter.ToInt32(m, p) / 10000D)
                End If
                p += len
            Case &H6F, &H3D, &H3A ' DATETIMN / DATETIME / SMALLDATETIME
                Dim len As Integer
                If t = &H6F Then
                    p += 1 : len = m(p) : p += 1
                Else
                    len = If(t = &H3D, 8, 4)
                End If
                r.Type = VType.DateT
                If len = 8 Then
                    Dim dt = DateText.Base.AddDays(BitConverter.ToInt32(m, p)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(m, p + 4) / 0.3))
                    r.Value = DateText.Format(dt)
                ElseIf len = 4 Then
                    r.Value = DateText.Format(DateText.Base.AddDays(BitConverter.ToUInt16(m, p)).AddMinutes(BitConverter.ToUInt16(m, p + 2)))
                End If
                p += len
            Case &H28 ' DATE
                Dim len = m(p) : p += 1
                r.Type = VType.DateT
                If len = 3 Then r.Value = DateText.Format(New DateTime(1, 1, 1).AddDays(m(p) Or (CInt(m(p + 1)) << 8) Or (CInt(m(p + 2)) << 16)))
                p += len
            Case &H29, &H2A, &H2B ' TIME / DATETIME2 / DATETIMEOFFSET
                Dim scale = m(p) : p += 1
                Dim len = m(p) : p += 1
                r.Type = VType.DateT
                If len > 0 Then
                    Dim tl = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                    Dim ticks As Long = 0
                    For i = tl - 1 To 0 Step -1 : ticks = (ticks << 8) Or m(p + i) : Next
                    Dim time = TimeSpan.FromTicks(ticks * CLng(Math.Pow(10, 7 - scale)))
                    Dim dt = DateText.Base
                    ' For DATETIMEOFFSET only the time and date parts are read and the offset
                    ' bytes are skipped, so the value loses its time-zone offset, whereas SQL
                    ' Server keeps it.
                    If t <> &H29 Then
                        Dim q = p + tl
                        dt = New DateTime(1, 1, 1).AddDays(m(q) Or (CInt(m(q + 1)) << 8) Or (CInt(m(q + 2)) << 16))
                    End If
                    r.Value = DateText.Format(dt + time)
                End If
                p += len
            Case &H6A, &H6C, &H37, &H3F ' DECIMALN / NUMERICN
                Dim len = m(p) : p += 1
                Dim scale = m(p + 1) : p += 2
                Dim vlen = m(p) : p += 1
                r.Type = VType.Number
                If vlen > 0 Then
                    Dim mag(vlen - 1) As Byte
                    Array.Copy(m, p + 1, mag, 0, vlen - 1)
                    Dim bi = New BigInteger(mag)
                    ' Decimal and numeric parameters are turned into Double, so digits beyond
                    ' Double precision can be lost, whereas SQL Server keeps the exact decimal
                    ' value.
                    Dim d = CDbl(bi) / Math.Pow(10, scale)
                    If m(p) = 0 Then d = -d
                    r.Value = d
                End If
                p += vlen
            Case &HE7, &HA7, &HEF, &HAF ' (N)VARCHAR / (N)CHAR
                Dim maxLen = BitConverter.ToUInt16(m, p) : p += 2
                p += 5 ' collation
                r.Type = VType.Text
                Dim unicode = (t = &HE7 OrElse t = &HEF)
                Dim data As Byte()
                If maxLen = &HFFFF Then
                    data = ReadPlp(m, p)
                Else
                    Dim len = BitConverter.ToUInt16(m, p) : p += 2
                    If len = &HFFFF Then
                        data = Nothing
                    Else
                        data = New Byte(len - 1) {}
                        Array.Copy(m, p, data, 0, len) : p += len
                    End If
                End If
                If data IsNot Nothing Then r.Value = If(unicode, Encoding.Unicode.GetString(data), Encoding.GetEncoding(1252).GetString(data))
            Case &HA5, &HAD ' VARBINARY / BINARY
                Dim maxLen = BitConverter.ToUInt16(m, p) : p += 2
                r.Type = VType.Blob
                If maxLen = &HFFFF Then
                    r.Value = ReadPlp(m, p)
                Else
                    Dim len = BitConverter.ToUInt16(m, p) : p += 2
                    If len <> &HFFFF Then
                        Dim data(len - 1) As Byte
                        Array.Copy(m, p, data, 0, len) : p += len
                        r.Value = data
                    End If
                End If
            Case &H22, &H23, &H63 ' IMAGE / TEXT / NTEXT
                p += 4 ' max length
                If t <> &H22 Then p += 5
                Dim len = BitConverter.ToInt32(m, p) : p += 4
                r.Type = If(t = &H22, VType.Blob, VType.Text)
                If len >= 0 Then
                    Dim data(len - 1) As Byte
                    Array.Copy(m, p, data, 0, len) : p += len
                    r.Value = If(t = &H22, CObj(data), CObj(If(t = &H63, Encoding.Unicode.GetString(data), Encoding.GetEncoding(1252).GetString(data))))
                End If
            Case &H24 ' GUID
                Dim len = m(p + 1) : p += 2
                r.Type = VType.Text
                If len = 16 Then
                    Dim g(15) As Byte
                    Array.Copy(m, p, g, 0, 16)
                    r.Value = New Guid(g).ToString().ToUpperInvariant()
                End If
                p += len
            Case Else
                ' Parameter types not listed above, such as XML, SQL_VARIANT or table-valued
                ' parameters, make the whole request fail with error 8009, whereas SQL Server
                ' accepts them.
                Throw New InvalidDataException("parameter type 0x" & t.ToString("X2") & " not supported")
        End Select
        Return r
    End Function

    Private Shared Function ReadPlp(m As Byte(), ByRef p As Integer) As Byte()
        Dim total = BitConverter.ToUInt64(m, p) : p += 8
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim chunk = BitConverter.ToInt32(m, p) : p += 4
            If chunk = 0 Then Exit Do
            ms.Write(m, p, chunk) : p += chunk
        Loop
        Return ms.ToArray()
    End Function

    ' Transaction manager requests: begin / commit / rollback.
    Private Sub TransactionManager(msg As Byte())
        Dim p = Headers(msg)
        Dim req = BitConverter.ToUInt16(msg, p)
        Dim w As New TokenWriter
        Try
            ' Only begin (5), commit (7) and rollback (8) have any effect; any other transaction
            ' manager request, such as saving a transaction, gets a bare DONE. The isolation level
            ' and transaction name sent with a begin request are ignored, unlike in SQL Server.
            Select Case req
                Case 5
                    session.RunStatement(Lexer.Tokenize("BEGIN TRANSACTION"), Nothing)
                    Dim id = BitConverter.GetBytes(Threading.Interlocked.Increment(tranCounter))
                    lastTran = id
                    w.EnvBytes(8, id, {})
                Case 7, 8
                    If session.InTran Then session.RunStatement(Lexer.Tokenize(If(req = 7, "COMMIT", "ROLLBACK")), Nothing)
                    w.EnvBytes(If(req = 7, 9, 10), {}, If(lastTran, New Byte(7) {}))
                    Dim fl = p + 3 + msg(p + 2) * 2
                    If msg.Length > fl AndAlso (msg(fl) And 1) <> 0 Then ' fBeginXact
                        session.RunStatement(Lexer.Tokenize("BEGIN TRANSACTION"), Nothing)
                        lastTran = BitConverter.GetBytes(Threading.Interlocked.Increment(tranCounter))
                        w.EnvBytes(8, lastTran, {})
                    End If
            End Select
            w.Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            WriteError(w, ex, False)
        End Try
        Send(w)
    End Sub
End Class
