' Stand-in for Microsoft SQL Server for WeldaVex's tests and runs: speaks TDS over SQLite.
' Usage: dotnet run --project stubs/SqlServer -- PORT DATAFOLDER [SCHEMA.sql]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Function Main(args As String()) As Integer
        If args.Length = 2 AndAlso args(0) = "--translate" Then
            ' debugging aid: prints the SQLite text of each T-SQL line read from stdin, using DBFILE's schema
            Using c = Databases.Open(args(1), "x")
                Dim schema = Databases.LoadSchema(c)
                Dim line = Console.ReadLine()
                While line IsNot Nothing
                    For Each st In Lexer.SplitStatements(line)
                        Console.WriteLine(String.Join(" ; ", New Translator(schema, Nothing).Translate(st).Sqls))
                    Next
                    line = Console.ReadLine()
                End While
            End Using
            Return 0
        End If
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: SqlServer PORT DATAFOLDER [SCHEMA.sql]")
            Return 2
        End If
        Text.Encoding.RegisterProvider(Text.CodePagesEncodingProvider.Instance)
        Dim port = Integer.Parse(args(0))
        Databases.DataFolder = Path.GetFullPath(args(1))
        Directory.CreateDirectory(Databases.DataFolder)
        Databases.ScriptPath = If(args.Length > 2, Path.GetFullPath(args(2)), FindScript())
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start(200)
        Console.WriteLine($"SQL Server stand-in listening on 127.0.0.1:{port}, data in {Databases.DataFolder}, schema {If(Databases.ScriptPath, "(none)")}")
        Console.Out.Flush()
        While True
            Dim conn As New TdsConnection(listener.AcceptTcpClient())
            Dim th As New Thread(AddressOf conn.Run) With {.IsBackground = True}
            th.Start()
        End While
        Return 0
    End Function

    ' src/DB_Adm.sql, looked for above the stand-in's own folder and the current folder.
    Private Function FindScript() As String
        For Each start In {AppContext.BaseDirectory, Directory.GetCurrentDirectory()}
            Dim d = New DirectoryInfo(start)
            While d IsNot Nothing
                Dim f = Path.Combine(d.FullName, "src", "DB_Adm.sql")
                If File.Exists(f) Then Return f
                d = d.Parent
            End While
        Next
        Return Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "..", "src", "DB_Adm.sql"))
    End Function
End Module
