' Stand-in for Microsoft SQL Server for WeldaVex's tests and runs: speaks TDS over SQLite.
' T-SQL tokenizer and batch splitter.
Imports System.Text

Public Enum TK
    Ident   ' plain identifier or keyword
    QIdent  ' [bracketed] or "quoted" identifier
    Str     ' string literal (Text holds the decoded value)
    Num     ' number or blob literal
    Param   ' @name or @@name
    Op      ' punctuation / operator
End Enum

Public Class Token
    Public Kind As TK
    Public Text As String
    Public Sub New(kind As TK, text As String)
        Me.Kind = kind : Me.Text = text
    End Sub
    Public ReadOnly Property U As String
        Get
            Return If(Kind = TK.Ident, Text.ToUpperInvariant(), "")
        End Get
    End Property
    Public Function [Is](word As String) As Boolean
        Return (Kind = TK.Ident OrElse Kind = TK.Op) AndAlso String.Equals(Text, word, StringComparison.OrdinalIgnoreCase)
    End Function
    Public ReadOnly Property IsName As Boolean
        Get
            Return Kind = TK.QIdent OrElse (Kind = TK.Ident AndAlso Not Lexer.Keywords.Contains(Text))
        End Get
    End Property
    Public Function Render() As String
        Select Case Kind
            Case TK.Str : Return "'" & Text.Replace("'", "''") & "'"
            Case TK.QIdent : Return """" & Text.Replace("""", """""") & """"
            Case Else : Return Text
        End Select
    End Function
    Public Overrides Function ToString() As String
        Return Render()
    End Function
End Class

Public Module Lexer
    Public ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "IS", "IN", "LIKE", "BETWEEN", "CASE", "WHEN", "THEN", "ELSE", "END",
        "AS", "ON", "JOIN", "GROUP", "ORDER", "BY", "HAVING", "UNION", "ALL", "DISTINCT", "TOP", "INTO", "VALUES", "SET",
        "UPDATE", "DELETE", "INSERT", "EXISTS", "ASC", "DESC", "INNER", "OUTER", "CROSS", "FULL", "WITH", "EXCEPT",
        "INTERSECT", "LIMIT", "ESCAPE", "OVER", "PARTITION", "CREATE", "ALTER", "DROP", "TABLE", "VIEW", "PRIMARY", "KEY",
        "DEFAULT", "COLLATE", "USE", "BACKUP", "BEGIN", "COMMIT", "ROLLBACK", "TRUNCATE", "DECLARE", "PRINT", "EXEC",
        "EXECUTE", "IF", "GO", "RESTORE"}

    Public Function Tokenize(sql As String) As List(Of Token)
        Dim r As New List(Of Token)
        Dim i = 0, n = sql.Length
        While i < n
            Dim c = sql(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder
                i += 1
                While i < n
                    If sql(i) = "'"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "'"c Then
                            sb.Append("'"c) : i += 2
                        Else
                            Exit While
                        End If
                    Else
                        sb.Append(sql(i)) : i += 1
                    End If
                End While
                If i >= n Then Throw New TsqlException(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
                i += 1
                r.Add(New Token(TK.Str, sb.ToString()))
            ElseIf c = "["c Then
                ' An unclosed [ name runs to the end of the batch here without any error, where
                ' SQL Server rejects the batch.
                Dim sb As New StringBuilder
                i += 1
                While i < n
                    If sql(i) = "]"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "]"c Then
                            sb.Append("]"c) : i += 2
                        Else
                            Exit While
                        End If
                    Else
                        sb.Append(sql(i)) : i += 1
                    End If
                End While
                i += 1
                r.Add(New Token(TK.QIdent, sb.ToString()))
            ElseIf c = """"c Then
                ' The name ends at the next double quote, so a doubled "" is not read as one quote
                ' and an unclosed name runs to the end of the batch; SQL Server unescapes "" in
                ' quoted identifiers and rejects an unclosed one.
                Dim e = sql.IndexOf(""""c, i + 1)
                If e < 0 Then e = n
                r.Add(New Token(TK.QIdent, sql.Substring(i + 1, e - i - 1)))
                i = e + 1
            ElseIf c = "0"c AndAlso i + 1 < n AndAlso (sql(i + 1) = "x"c OrElse sql(i + 1) = "X"c) Then
                Dim s = i + 2
                i = s
                While i < n AndAlso Uri.IsHexDigit(sql(i)) : i += 1 : End While
                Dim hex = sql.Substring(s, i - s)
                If hex.Length Mod 2 = 1 Then hex = "0" & hex
                r.Add(New Token(TK.Num, "X'" & hex & "'"))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                Dim s = i
                While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) AndAlso i + 1 < n AndAlso (Char.IsDigit(sql(i + 1)) OrElse ((sql(i + 1) = "-"c OrElse sql(i + 1) = "+"c) AndAlso i + 2 < n AndAlso Char.IsDigit(sql(i + 2)))) Then
                    i += 2
                    While i < n AndAlso Char.IsDigit(sql(i)) : i += 1 : End While
                End If
                r.Add(New Token(TK.Num, sql.Substring(s, i - s)))
            ElseIf c = "@"c Then
                Dim s = i
                i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "@"c OrElse sql(i) = "#"c OrElse sql(i) = "$"c) : i += 1 : End While
                r.Add(New Token(TK.Param, sql.Substring(s, i - s)))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim s = i
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "#"c OrElse sql(i) = "$"c OrElse sql(i) = "@"c) : i += 1 : End While
                Dim w = sql.Substring(s, i - s)
                r.Add(New Token(If(w.StartsWith("#"), TK.QIdent, TK.Ident), w))
            Else
                Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
                If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" OrElse two = "||" OrElse two = "!<" OrElse two = "!>" Then
                    r.Add(New Token(TK.Op, If(two = "!<", ">=", If(two = "!>", "<=", two))))
                    i += 2
                Else
                    r.Add(New Token(TK.Op, c.ToString()))
                    i += 1
                End If
            End If
        End While
        Return r
    End Function

    ' Splits a batch into statements: at ';' and at words that start a new statement.
    Public Function SplitStatements(sql As String) As List(Of List(Of Token))
        Dim all = Tokenize(sql)
        Dim result As New List(Of List(Of Token))
        Dim cur As New List(Of Token)
        Dim depth = 0
        Dim sawValues = False, sawSet = False
        For Each t In all
            If t.Kind = TK.Op AndAlso t.Text = "(" Then depth += 1
            If t.Kind = TK.Op AndAlso t.Text = ")" Then depth -= 1
            If t.Kind = TK.Op AndAlso t.Text = ";" AndAlso depth <= 0 Then
                If cur.Count > 0 Then result.Add(cur)
                cur = New List(Of Token) : depth = 0 : sawValues = False : sawSet = False
                Continue For
            End If
            If depth = 0 AndAlso cur.Count > 0 AndAlso t.Kind = TK.Ident AndAlso StartsStatement(t, cur, sawValues, sawSet) Then
                result.Add(cur)
                cur = New List(Of Token) : sawValues = False : sawSet = False
            End If
            If t.Is("VALUES") Then sawValues = True
            If t.Is("SET") Then sawSet = True
            cur.Add(t)
        Next
        If cur.Count > 0 Then result.Add(cur)
        Return result
    End Function

    Private Function StartsStatement(t As Token, cur As List(Of Token), sawValues As Boolean, sawSet As Boolean) As Boolean
        Dim first = cur(0).U
        Dim prev = cur(cur.Count - 1)
        Select Case t.U
            Case "SELECT"
                If prev.Is("UNION") OrElse prev.Is("ALL") OrElse prev.Is("EXCEPT") OrElse prev.Is("INTERSECT") OrElse prev.Is("AS") OrElse prev.Is("(") Then Return False
                If first = "INSERT" AndAlso Not sawValues Then Return False
                If first = "WITH" AndAlso prev.Is(")") Then Return False
                Return True
            Case "INSERT", "UPDATE", "DELETE"
                If first = "CREATE" AndAlso cur.Count > 1 AndAlso cur(1).Is("TRIGGER") Then Return False
                Return Not (prev.Is("ON") OrElse prev.Is("FOR") OrElse prev.Is(","))
            Case "SET"
                If first = "UPDATE" AndAlso Not sawSet Then Return False
                If prev.Is("DELETE") OrElse prev.Is("UPDATE") Then Return False ' ON DELETE SET NULL
                Return True
            Case "DROP", "ALTER"
                Return first <> "ALTER"
            Case "CREATE", "USE", "BACKUP", "TRUNCATE", "DECLARE", "PRINT", "EXEC", "EXECUTE", "RESTORE", "GRANT", "DBCC"
                Return True
            Case "BEGIN", "COMMIT", "ROLLBACK"
                Return True
            Case "IF", "GO"
                Return True
        End Select
        Return False
    End Function

    ' Renders tokens back to SQL text.
    Public Function Render(toks As IList(Of Token), Optional from As Integer = 0, Optional upto As Integer = -1) As String
        If upto < 0 Then upto = toks.Count - 1
        Dim sb As New StringBuilder
        For i = from To upto
            Dim t = toks(i)
            If sb.Length > 0 AndAlso Not t.Is(".") AndAlso Not (i > from AndAlso toks(i - 1).Is(".")) Then sb.Append(" "c)
            sb.Append(t.Render())
        Next
        Return sb.ToString()
    End Function
End Module

Public Class TsqlException
    Inherits Exception
    Public Number As Integer
    Public Severity As Byte = 16
    Public Sub New(number As Integer, message As String, Optional severity As Byte = 16)
        MyBase.New(message)
        Me.Number = number : Me.Severity = severity
    End Sub
End Class
