Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports WeldaVex

''' <summary>
''' Utilitários: activation, registration, support, logs, external commands, messages, backup and
''' compaction (Transmitir Cópias de NFes: NFeTestes).
''' </summary>
<Collection("Programa")>
Public Class SistemaTestes
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so Sair closes every
    ''' form the test left open and rethrows any failure recorded by a dialog step, making that test
    ''' fail.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Sessao.Sair()
    End Sub

    ''' <summary>
    ''' Ten hex characters from a new GUID give each run marks that cannot match rows that earlier
    ''' runs left in the shared database.
    ''' </summary>
    Private Shared Function Unico() As String
        Return Guid.NewGuid.ToString("N").Substring(0, 10)
    End Function

    ''' <summary>
    ''' Returns the first table of the data set that ClConBanco fills for the query, with the
    ''' parameters passed through as given.
    ''' </summary>
    Private Shared Function Consulta(ByVal sql As String, ByVal ParamArray p() As SqlParameter) As DataTable
        Return New ClConBanco().RetornaDataSet(sql, p).Tables(0)
    End Function

    ''' <summary>
    ''' Cell values of one column, taken row by row in grid order, so an index found with IndexOf in
    ''' one column points at the same row in another.
    ''' </summary>
    Private Shared Function Coluna(ByVal dgv As DataGridView, ByVal nome As String) As List(Of String)
        Return dgv.Rows.Cast(Of DataGridViewRow).Select(Function(l) CStr(l.Cells(nome).Value)).ToList
    End Function

    ''' <summary>Enter typed in a text box.</summary>
    Private Shared Sub Enter(ByVal c As TextBox)
        ' Calls the protected OnKeyPress by reflection with character 13, so the box's KeyPress
        ' handler sees Enter without real keyboard input.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyPressEventArgs(ChrW(13))})
    End Sub

    <Fact>
    Public Sub ChaveDigitadaEGravadaEChaveErradaNaoAtiva()
        Dim p = Sessao.Entrar()
        Dim chave = "ERRADA-" & Unico()
        Dim situacao = "", noRegistro = ""
        ' A step has to be registered before the click that opens its form, because the click
        ' blocks in the form's modal loop and the timer runs the step from inside that loop.
        Sessao.AoAbrir("AtivSoft", Sub(f)
                                       Dim a = DirectCast(f, AtivSoft)
                                       a.txtChave.Text = chave
                                       a.btnAtivar.PerformClick()
                                       situacao = a.lblSituacao.Text
                                       a.Close()
                                   End Sub)
        ' PerformClick returns only after AtivSoft has closed, so situacao is already set when the
        ' asserts below run.
        p.AtivaçãoDeSoftwareToolStripMenuItem.PerformClick()
        Sessao.AoAbrir("Conf", Sub(f)
                                   noRegistro = DirectCast(f, Conf).txtChave.Text
                                   f.Close()
                               End Sub)
        p.RegistroDoSistemaToolStripMenuItem.PerformClick()

        Dim gravada = Consulta("select chave_key from Empresa").Rows(0)(0)
        ' The key is stored in a form that Crypt turns back into the typed text; Trim drops any
        ' padding the column adds.
        Assert.Equal(chave, Sessao.Forms.Login.Crypt(Trim(gravada)))
        Assert.Equal(chave, noRegistro)
        Assert.Equal("Esta versão não foi ativada..", situacao)
        ' A wrong key must leave Principal's wAtiv, uppercased, different from the key Login
        ' holds, so the program stays unactivated.
        Assert.NotEqual(Sessao.Forms.Login.wChv_Key, p.wAtiv.ToUpper)
    End Sub

    <Fact>
    Public Sub RegistroDoSistemaMostraAInstalacaoEGravaAAtualizacao()
        Dim p = Sessao.Entrar()
        ' A date other than today, so the stored value can only come from the picker change that
        ' btnGravar saved.
        Dim dia = Today.AddDays(-3)
        Dim razao = "", servidor = ""
        Sessao.AoAbrir("Conf", Sub(f)
                                   Dim c = DirectCast(f, Conf)
                                   razao = c.txtRazao.Text
                                   servidor = c.txtServidor.Text
                                   c.dtpAtualizacao.Value = dia
                                   c.btnGravar.PerformClick()
                                   c.Close()
                               End Sub)
        p.RegistroDoSistemaToolStripMenuItem.PerformClick()
        Assert.Equal("EMPRESA MATRIZ LTDA", razao)
        ' The server shown is the address and port that Sessao wrote into WeldaVex.cfg before the
        ' login.
        Assert.Equal("127.0.0.1," & Sessao.Porta(), servidor)
        ' Only the date part is compared, so a time of day stored with it does not matter.
        Assert.Equal(dia, CDate(Consulta("select Atualizacao from Empresa").Rows(0)(0)).Date)
    End Sub

    <Fact>
    Public Sub SuporteAbrePeloIcone()
        Dim p = Sessao.Entrar()
        Dim titulo = ""
        Sessao.AoAbrir("Suporte", Sub(f)
                                      titulo = f.Text
                                      f.Close()
                                  End Sub)
        Sessao.Clicar(p.PicSuporte)
        Assert.Equal("Registro de Suporte", titulo)
    End Sub

    <Fact>
    Public Sub RegistroDeOperacoesListaOPeriodoEscolhido()
        Dim p = Sessao.Entrar()
        ' Unlocking transfers writes a log entry dated today, which the default list must show.
        p.DebloquearTransferenciaToolStripMenuItem.PerformClick()
        Dim antigo = "antigo " & Unico()
        ' An entry dated ten days back, written directly, falls outside the list's default period
        ' and inside the widened one.
        With New ClnAcerto
            .Observacao = antigo
            .Data = CStr(Today.AddDays(-10))
            .Qtd = "0"
            .Usuario = "admin"
            .Gravar()
        End With
        Dim hoje As List(Of String) = Nothing, usuarios As List(Of String) = Nothing, periodo As List(Of String) = Nothing
        Sessao.AoAbrir("RegAtivExc", Sub(f)
                                         Dim r = DirectCast(f, RegAtivExc)
                                         hoje = Coluna(r.dgv, "Registro")
                                         usuarios = Coluna(r.dgv, "Usuario")
                                         ' Changing the start date reloads the grid, so the second
                                         ' read of the column reflects the new period.
                                         r.dtpDatIni.Value = Today.AddDays(-10)
                                         periodo = Coluna(r.dgv, "Registro")
                                         r.Close()
                                     End Sub)
        p.RegistroDeOperaçõesLogsToolStripMenuItem.PerformClick()
        Assert.Contains("Modulo de Transferência Desbloqueado", hoje)
        Assert.Contains("admin", usuarios)
        Assert.DoesNotContain(antigo, hoje)
        Assert.Contains(antigo, periodo)
    End Sub

    <Fact>
    Public Sub ComandoExternoRodaNoServidor()
        Dim p = Sessao.Entrar()
        Dim marca = "comando " & Unico()
        Sessao.AoAbrir("ComandoSql", Sub(f)
                                         Dim c = DirectCast(f, ComandoSql)
                                         ' The text is run on the server exactly as typed, and the
                                         ' unique mark lets the query find only the row it
                                         ' inserted.
                                         c.TextBox1.Text = "insert into TabExc (data, observacao, qtd, usuario) values (getdate(), '" & marca & "', 0, 'teste')"
                                         c.btnExecuta.PerformClick()
                                         c.Close()
                                     End Sub)
        p.ComandosExternosToolStripMenuItem.PerformClick()
        ' The timer records the confirmation box's text in Mensagens before it clicks the button.
        Assert.Contains("Comando Executado com Sucesso", Sessao.Mensagens)
        Assert.Equal(1, Consulta("select * from TabExc where observacao = @o", New SqlParameter("@o", marca)).Rows.Count)
    End Sub

    <Fact>
    Public Sub MensagemAoDepartamentoMostraOAvisoELidaERespondida()
        Dim texto = "pedido " & Unico(), resposta = "resposta " & Unico()
        ' The count of messages before the new one, read at the first login.
        Dim antes = Sessao.Entrar().wTtotMensa
        ' A store's message to the head office's department (destino 0), as the store writes it.
        With New ClnMensa
            .Estatus = "A" : .Data = CStr(Date.Now) : .Mensa = texto : .Setor = "Dpto Pessoal"
            .Usuario = "loja" : .Destino = "0" : .Origem = "1" : .Controle = ""
            .Gravar()
        End With
        ' Logging out and in again makes Principal count the messages when it opens, so the new
        ' row adds exactly one.
        Sessao.Sair()
        Dim p = Sessao.Entrar()
        Assert.Equal(antes + 1, p.wTtotMensa)
        Assert.True(p.PicMensa.Visible)

        Sessao.Clicar(p.PicMensa)
        Dim m = Sessao.Forms.MMensa
        Assert.Contains(texto, Coluna(m.dgvRetorno, "mensagem"))
        ' the unit it came from, looked up in filiais
        Assert.Equal("MATRIZ", Coluna(m.dgvRetorno, "setor")(Coluna(m.dgvRetorno, "mensagem").IndexOf(texto)))
        m.txtMensagem.Text = resposta
        ' Enter in the reply box sends the reply, which must then appear in the outgoing grid
        ' under the same unit.
        Enter(m.txtMensagem)
        Assert.Contains(resposta, Coluna(m.dgvSaida, "mensagem"))
        Assert.Equal("MATRIZ", Coluna(m.dgvSaida, "Setor")(Coluna(m.dgvSaida, "mensagem").IndexOf(resposta)))
        ' the lists follow the date they start from
        m.dtpDatMensa.Value = Date.Today.AddDays(1)
        ' With tomorrow as the start date, today's message drops out of the list, and setting the
        ' date back to today brings it back.
        Assert.DoesNotContain(texto, Coluna(m.dgvRetorno, "mensagem"))
        m.dtpDatMensa.Value = Date.Today
        Assert.Contains(texto, Coluna(m.dgvRetorno, "mensagem"))
    End Sub

    <Fact>
    Public Sub BackupLocalCopiaOBancoNoServidor()
        Dim p = Sessao.Entrar()
        ' Two seconds of margin, so a write time that is rounded down still counts as newer than
        ' the click.
        Dim inicio = Date.Now.AddSeconds(-2)
        p.BackupLocalToolStripMenuItem.PerformClick()
        Assert.Contains("BackUp realizado.", Sessao.Mensagens)
        ' The backup is expected one folder above the program's own, in backup\WeldaVex.bak.
        Dim copia = Path.Combine(Path.GetDirectoryName(Application.StartupPath), "backup", "WeldaVex.bak")
        Assert.True(File.Exists(copia) AndAlso File.GetLastWriteTime(copia) >= inicio)
    End Sub

    <Fact>
    Public Sub CompactarDadosApagaAsVendasDeMaisDe45Dias()
        Dim p = Sessao.Entrar()
        ' For each run, one sale 60 days old, past the 45-day limit, and one from today.
        Dim velha = "V" & Unico(), nova = "N" & Unico()
        For Each v In {velha, nova}
            Call New ClConBanco().ExecutaComando("insert into Vendas (codbarras, Data, qtd) values (@c, @d, 1)",
                New SqlParameter("@c", v), New SqlParameter("@d", If(v = velha, Today.AddDays(-60), Today)))
        Next
        Dim conta = Function(c As String) Consulta("select * from Vendas where codbarras = @c", New SqlParameter("@c", c)).Rows.Count

        ' The first confirmation is answered No, so nothing is deleted. The second run has no
        ' answer queued, so the timer clicks the box's first button, and compaction goes ahead.
        Sessao.Responder(DialogResult.No)
        p.CompactarDadosToolStripMenuItem.PerformClick()
        Assert.Equal(1, conta(velha))

        p.CompactarDadosToolStripMenuItem.PerformClick()
        Assert.Contains("..Ok..", Sessao.Mensagens)
        Assert.Equal(0, conta(velha))
        Assert.Equal(1, conta(nova))
    End Sub

End Class
