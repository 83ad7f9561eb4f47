Imports System.IO
Imports System.Reflection
Imports WeldaVex

''' <summary>
''' What every test shares: the settings file that points the program at the SQL Server
''' stand-in started by tests/run, the login through the real Login form, and a timer that,
''' inside the program's modal loops, answers its message boxes and runs the test's steps on the
''' dialogs it opens.
''' </summary>
Friend Module Sessao

    Public ReadOnly Mensagens As New List(Of String)
    Private ReadOnly Respostas As New Queue(Of DialogResult)
    Private ReadOnly Passos As New Dictionary(Of String, Action(Of Form))
    Private WithEvents Relogio As Timer
    Private Falha As Exception
    Private ReadOnly Vistas As New Dictionary(Of Form, Date)
    ''' <summary>While it is set and false, message boxes wait (e.g. for ACBrMonitor to take a command).</summary>
    Public Aguardar As Func(Of Boolean)
    Private ReadOnly Impressos As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    Public ReadOnly Property Forms As Global.WeldaVex.My.MyProject.MyForms
        Get
            Return Global.WeldaVex.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Logs in through Login as a user does and returns the Principal it opens.</summary>
    Public Function Entrar(Optional ByVal usuario As String = "admin", Optional ByVal senha As String = "admin") As Principal
        Preparar()
        Dim lg = Forms.Login
        lg.Show()
        lg.UsernameTextBox.Text = usuario
        lg.PasswordTextBox.Text = senha
        lg.OK.PerformClick()
        Return If(lg.Visible, Nothing, Forms.Principal)
    End Function

    ''' <summary>Closes every form the program left open, so the next test starts from Login.</summary>
    Public Sub Sair()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        Respostas.Clear() : Passos.Clear() : Mensagens.Clear() : Vistas.Clear() : Aguardar = Nothing
        Dim erro = Falha
        Falha = Nothing
        If erro IsNot Nothing Then Throw New Exception("Falhou um passo dado numa tela", erro)
    End Sub

    ''' <summary>The next message box is answered with this button.</summary>
    Public Sub Responder(ByVal resposta As DialogResult)
        Respostas.Enqueue(resposta)
    End Sub

    ''' <summary>When a form with this name opens, the step runs on it (inside its modal loop).</summary>
    Public Sub AoAbrir(ByVal nome As String, ByVal passo As Action(Of Form))
        Passos(nome) = passo
    End Sub

    ''' <summary>A click (or double click) on a control that has no PerformClick, such as a PictureBox icon.</summary>
    Public Sub Clicar(ByVal controle As Control, Optional ByVal duplo As Boolean = False)
        GetType(Control).GetMethod(If(duplo, "OnDoubleClick", "OnClick"), BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(controle, {EventArgs.Empty})
    End Sub

    Private Sub Preparar()
        File.WriteAllLines(Path.Combine(Application.StartupPath, "WeldaVex.cfg"), {"01", "127.0.0.1," & Porta(),
            Pasta("ACBr"), Pasta("FotoPro"), Pasta("Imp"), Pasta("NFe"), Pasta("NFeXML"), Pasta("NFePDF"), Pasta("NFeVali"), "user id=sa;pwd=<password>"})
        If Relogio Is Nothing Then
            Relogio = New Timer With {.Interval = 50}
            Relogio.Start()
            ' An exception that escapes one of the program's event handlers fails the test.
            AddHandler Application.ThreadException, Sub(s, e) Falha = If(Falha, e.Exception)
        End If
    End Sub

    ''' <summary>A new active store; returns its cod_fil.</summary>
    Public Function Loja(ByVal nome As String) As String
        Call New ClConBanco().ExecutaComando("insert into filiais (Data, razao, nomefantasia, estatus, Pro_Fra, percente) values (getdate(), @n, @n, 'A', 'P', 0)", New SqlClient.SqlParameter("@n", nome))
        Return New ClConBanco().RetornaDataSet("select max(cod_fil) from filiais where nomefantasia = @n", New SqlClient.SqlParameter("@n", nome)).Tables(0).Rows(0)(0).ToString
    End Function

    Public Function Porta() As String
        Return If(Environment.GetEnvironmentVariable("WELDAVEX_SQL_PORT"), "14330")
    End Function

    Public Function Pasta(ByVal nome As String) As String
        Dim p = Path.Combine(Application.StartupPath, "pastas", nome)
        Directory.CreateDirectory(p)
        Return p
    End Function

    Private Sub Relogio_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Relogio.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.IsDisposed OrElse Not f.Visible OrElse Not f.IsHandleCreated OrElse (f.GetType.Name = "MessageBoxForm" AndAlso Aguardar IsNot Nothing AndAlso Not Aguardar()) Then
            ElseIf f.GetType.Name = "MessageBoxForm" Then
                Mensagens.Add(Campo(f, "msgbox_text"))
                Dim botoes() As Button = Campo(f, "buttons")
                ' Mono's message-box buttons carry their answer in their text (Yes, No, OK, Cancel…).
                Dim quer = If(Respostas.Count > 0, Respostas.Dequeue.ToString, botoes(0).Text)
                botoes.First(Function(x) x IsNot Nothing AndAlso x.Text.Replace("&", "") = quer).PerformClick()
            ElseIf Not Passos.ContainsKey(f.Name) Then
                ' A dialog no step answers would hang the run: after 15 s it fails the test and is closed.
                If Not Vistas.ContainsKey(f) Then Vistas(f) = Date.Now
                If f.Modal AndAlso Date.Now - Vistas(f) > TimeSpan.FromSeconds(15) Then
                    Falha = If(Falha, New TimeoutException("Tela sem resposta: " & f.Name & " " & f.Text))
                    f.Close()
                End If
            Else
                Dim passo = Passos(f.Name)
                Passos.Remove(f.Name)
                ' Run outside this Tick, so the timer keeps answering what the step opens.
                f.BeginInvoke(Sub()
                                  Try
                                      passo(f)
                                      If Not f.IsDisposed AndAlso f.Visible AndAlso f.Modal Then f.Close()
                                  Catch ex As Exception
                                      Falha = If(Falha, ex)
                                      f.Close()
                                  End Try
                              End Sub)
            End If
        Next
    End Sub

    ''' <summary>Mono's page setup dialog, shown before printing, answered OK (Mono names it FormN, so not by name).</summary>
    Public Sub ConfirmaPagina()
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType.Name = "DialogForm")
                               If d IsNot Nothing Then
                                   t.Stop()
                                   d.DialogResult = DialogResult.OK
                               End If
                           End Sub
        t.Start()
    End Sub

    ''' <summary>The PDFs the default printer (CUPS-PDF) has written.</summary>
    Public Function PDFs() As List(Of String)
        Return If(Directory.Exists(Impressos), Directory.GetFiles(Impressos, "*.pdf").ToList, New List(Of String))
    End Function

    ''' <summary>The text (pdftotext) of the pages printed since antes, waiting for them at most 10 s.</summary>
    Public Function Impresso(ByVal antes As List(Of String)) As String
        Dim fim = Date.Now.AddSeconds(10)
        While PDFs().Except(antes).Count = 0 AndAlso Date.Now < fim
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        End While
        Threading.Thread.Sleep(500)
        Dim texto = ""
        For Each pdf In PDFs().Except(antes)
            Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                texto &= p.StandardOutput.ReadToEnd
            End Using
        Next
        Return texto
    End Function

    ''' <summary>The text of the bank slips a Gerar Boleto button prints, each of its commands taken by ACBrMonitor before the next one.</summary>
    Public Function Boleto(ByVal botao As Button) As String
        Aguardar = Function() Not File.Exists(Path.Combine(Pasta("ACBr"), "ENT.Txt"))
        Dim antes = PDFs()
        botao.PerformClick()
        Return Impresso(antes)
    End Function

    Private Function Campo(ByVal o As Object, ByVal nome As String) As Object
        Return o.GetType.GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

End Module
