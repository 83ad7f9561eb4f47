Imports System.Data.SqlClient
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading
Imports WeldaVex

''' <summary>
''' NF-e, e-mail and printing, against the stand-ins tests/run starts: UniNFe and
''' ACBrMonitor (reading the settings file Sessao writes), the SMTP server (WELDAVEX_EMAIL) and the
''' CUPS-PDF default printer (PDFs in ~/PDF).
''' </summary>
<Collection("Programa")>
Public Class NFeTestes
    Implements IDisposable

    ' Emitting branch and franchise (valid CNPJ) of these tests
    Private Const CnpjEmitente As String = "44.555.666/0001-00"
    Private Const CnpjFranquia As String = "11.444.777/0001-61"

    Public Sub Dispose() Implements IDisposable.Dispose
        Sql("update Empresa set modonfe = @m", "@m", "2 - Homologação")
        Sessao.Sair()
    End Sub

    <Fact>
    Public Sub NFeDoPedidoEGeradaAutorizadaImpressaEEnviada()
        Dim p = Sessao.Entrar()
        Sql("update Empresa set modonfe = @m", "@m", "1 - Produção")
        ' An empty key inserts the order lines with a null NFe, so the order is one still to be
        ' invoiced.
        Dim pedido = CriaPedido("")
        ' The step below writes these locals, and the assertions read them only after AbreNFe has
        ' run the step and closed both forms.
        Dim chave = "", autorizada = "", pdf = "", emitindo = False, fechado = False, antes As List(Of String) = Nothing, numero = ""
        AbreNFe(p, pedido, Sub(n)
                               ' the NF-e number prompt cancelled records no number
                               Sessao.AoAbrir("", Sub(i) DirectCast(i.CancelButton, Button).PerformClick())
                               n.btnInfNNfe.PerformClick()
                               numero = Sql("select isnull(SeqNFe, -1) from PedidoFranquia where pedido = @p", "@p", pedido).ToString
                               EscolheEmitente(n.cmbEmpresa)
                               ' A carrier row is made current, then clicked, so the carrier is
                               ' chosen as a user would choose it.
                               n.dgvTransportadora.CurrentCell = n.dgvTransportadora.Rows(0).Cells(0)
                               Sessao.Clicar(n.dgvTransportadora)
                               ' The handler is set before Gerar is clicked, so it sees the
                               ' Emitindo form while it is open and records whether it was
                               ' visible.
                               Sessao.AoAbrir("Emitindo", Sub(e) emitindo = e.Visible)
                               antes = Sessao.PDFs()
                               n.btnGerar.PerformClick()
                               ' The check runs as soon as the Gerar click returns, so it is true
                               ' only if Emitindo was closed by the end of Gerar.
                               fechado = Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.Name = "Emitindo" AndAlso f.Visible)
                               chave = n.txtChavNFe.Text
                               ' Esperar returns without failing when its time runs out, so the
                               ' label text is copied into a local and checked later by
                               ' Assert.Equal.
                               Esperar(Function() n.Label35.Text = "NF Autorizada.")
                               autorizada = n.Label35.Text
                               ' the authorised XML is whole and the DANFE printed by ACBr before the PDF command could replace its print command
                               Esperar(Function() File.Exists(Autorizado(chave)) AndAlso New FileInfo(Autorizado(chave)).Length > 0)
                               ' The PDF list taken before Gerar (antes) is subtracted, so only a
                               ' newly printed DANFE counts. The wait here is 20 s, not the
                               ' default 8.
                               Esperar(Function() Sessao.PDFs().Except(antes).Any(Function(f) f.Contains("DANFE_" & chave.Substring(3))), 20)
                               n.btnGerPDF.PerformClick()
                               Esperar(Function() n.Label36.Text = "PDF Gerado.")
                               pdf = n.Label36.Text
                               n.btnEnvXMLPDF.PerformClick()
                           End Sub)
        ' The key is "NFe" followed by digits. The regex fixes the emitter's 14 digits at the same
        ' place where ChaveDaNFe puts them and ends with one more digit after the order part.
        Assert.Matches("^NFe35\d{4}44555666000100550010+\d+1\d{8}\d$", chave)
        Assert.DoesNotContain("Sem Acesso a Internet", Sessao.Mensagens)
        Assert.Equal("NF Autorizada.", autorizada)
        Assert.Equal("PDF Gerado.", pdf)
        Assert.True(emitindo And fechado, "Emitindo shown while the NF-e is emitted, then closed")
        Dim xml = File.ReadAllText(Autorizado(chave))
        Assert.Contains("<cStat>100</cStat>", xml)
        ' 2 pieces a line; the unit's COFINS code (99), not its PIS code (49)
        Assert.Contains("<qCom>2.0000</qCom>", xml)
        Assert.Matches("<COFINSOutr>\s*<CST>99</CST>", xml)
        Assert.Contains("<xNome>FRANQUIA DE TESTE NFE LTDA</xNome>", xml)
        ' the franchise's district with an ampersand is escaped, so the document stays well formed
        Assert.Equal("JARDIM & FLORES", System.Xml.Linq.XDocument.Parse(xml).Descendants.First(Function(x) x.Name.LocalName = "xBairro" AndAlso x.Parent.Name.LocalName = "enderDest").Value)
        ' PedidoFranquia.NFe must hold the same key that the form showed in txtChavNFe.
        Assert.Equal(chave, Sql("select NFe from PedidoFranquia where pedido = @p", "@p", pedido))
        Assert.Equal("-1", numero)
        Assert.DoesNotContain("Operação não realizada", Sessao.Mensagens)
        ' Enviar NF-e: the XML and the DANFE PDF mailed to the franchise
        Assert.Contains("Arquivo Enviado com sucesso", Sessao.Mensagens)
        ' Single fails if no mail folder, or more than one, holds this key's XML. This shows that
        ' exactly one message carried the XML.
        Dim mensagem = Directory.GetDirectories(Environment.GetEnvironmentVariable("WELDAVEX_EMAIL")).Single(Function(d) File.Exists(Path.Combine(d, chave & "-procNFe.xml")))
        Assert.True(File.Exists(Path.Combine(mensagem, chave.Substring(3) & "-nfe.pdf")))
        Assert.Contains("franquia@weldavex.local", File.ReadAllText(Path.Combine(mensagem, "message.eml")))
        ' the DANFE printed by ACBr on the default printer (cups-pdf names the file after the job)
        Assert.Contains(Sessao.PDFs().Except(antes), Function(f) f.Contains("DANFE_" & chave.Substring(3)))

        ' a return with ICMS at 18%, in homologation: each line and the totals carry the ICMS value
        Sql("update Empresa set modonfe = @m", "@m", "2 - Homologação")
        ' The test product's ICMS rate is raised only for this second NF-e. The Finally block sets
        ' it back to the 0 that CriaPedido inserts, so other tests still get a 0 rate.
        Sql("update produtos set icm = 18 where codbarras = '7890000000017'")
        Dim devolucao = ""
        Try
            AbreNFe(p, CriaPedido(""), Sub(n)
                                           EscolheEmitente(n.cmbEmpresa)
                                           n.dgvTransportadora.CurrentCell = n.dgvTransportadora.Rows(0).Cells(0)
                                           Sessao.Clicar(n.dgvTransportadora)
                                           ' Index 1 of the operation combo is the return, as the
                                           ' comment above the block says.
                                           n.cmbNatOper.SelectedIndex = 1
                                           n.chkICM.Checked = True
                                           n.btnGerar.PerformClick()
                                           ' The generated XML is read from the program's folder,
                                           ' under the name shown in lblNFe.
                                           devolucao = File.ReadAllText(Path.Combine(Application.StartupPath, n.lblNFe.Text & ".xml"))
                                       End Sub)
        Finally
            Sql("update produtos set icm = 0 where codbarras = '7890000000017'")
        End Try
        ' Each line is 2 pieces at 25.50, so 51.00 at 18% gives 9.18.
        Assert.Matches("<pICMS>18.00</pICMS>\s*<vICMS>9.18</vICMS>", devolucao)
        ' The two order lines give 2 × 9.18 = 18.36 as the ICMS total.
        Assert.Matches("<ICMSTot>\s*<vBC>[\d.]+</vBC>\s*<vICMS>18.36</vICMS>", devolucao)
    End Sub

    <Fact>
    Public Sub CancelarNFeGravaOEventoDeCancelamento()
        Dim p = Sessao.Entrar()
        Dim pedido = ProximoPedido()
        ' The fixed number 9901 and the new order number both go into the key. CriaPedido then
        ' writes that key onto the order lines, so the order shows an NF-e that was already
        ' issued.
        Dim chave = ChaveDaNFe(9901, pedido)
        CriaPedido(chave)
        Dim protocolo = Regex.Match(Autoriza(chave), "<nProt>(\d+)</nProt>").Groups(1).Value
        Dim mensagem = "", lida = "", lido = ""
        AbreNFe(p, pedido, Sub(n)
                               EscolheEmitente(n.cmbEmpresa)
                               Sessao.AoAbrir("CancelarNFe", Sub(f)
                                   Dim c = DirectCast(f, CancelarNFe)
                                   lida = c.txtChave.Text
                                   lido = c.txtProtocolo.Text
                                   c.txtJustificativa.Text = "curta"
                                   c.btnCancelar.PerformClick()
                                   mensagem = Sessao.Mensagens.LastOrDefault
                                   c.txtJustificativa.Text = "Pedido cancelado pela franquia"
                                   c.btnCancelar.PerformClick()
                               End Sub)
                               n.btnCancelarNFe.PerformClick()
                           End Sub)
        Assert.Equal(chave, lida)
        Assert.Equal(protocolo, lido)
        Assert.Equal("A Justificativa deve ter no mínimo 15 caracteres", mensagem)
        ' The request file's name carries the key with its "NFe" prefix, while the event file
        ' below uses the key without it (Substring(3)).
        Dim pedidoTxt = File.ReadAllText(Path.Combine(Application.StartupPath, chave & "-01-env-canc.txt"))
        Assert.Contains("tpEvento|110111", pedidoTxt)
        Assert.Contains("nProt|" & protocolo, pedidoTxt)
        Assert.Contains("xJust|Pedido cancelado pela franquia", pedidoTxt)
        ' The month folder comes from today's date, not from the key.
        Dim evento = Path.Combine(Sessao.Pasta("NFeXML"), "44555666000100", "Enviado", "Autorizados", Date.Now.ToString("yyyyMM"), chave.Substring(3) & "_110111_01-procEventoNFe.xml")
        Esperar(Function() File.Exists(evento))
        Assert.Contains("<cStat>135</cStat>", File.ReadAllText(evento))
        ' Exactly one occurrence row must exist, so cancelling twice, or logging the refused short
        ' reason, would fail the test.
        Assert.Equal(1, CInt(Sql("select count(*) from RegOcorrencia where Ocorrencia = @o", "@o", "Canc de NFe " & chave)))
    End Sub

    <Fact>
    Public Sub CartaDeCorrecaoSaiComAChaveDaNFe()
        Dim p = Sessao.Entrar()
        Dim pedido = ProximoPedido()
        Dim chave = ChaveDaNFe(9903, pedido)
        CriaPedido(chave)
        Autoriza(chave)
        AbreNFe(p, pedido, Sub(n)
                               EscolheEmitente(n.cmbEmpresa)
                               ' The selected tab is kept and selected again after the letter is
                               ' sent, so the form is closed from the tab it opened on.
                               Dim aba = n.TabControl1.SelectedTab
                               n.TabControl1.SelectedTab = n.TabPage5
                               n.txtMotCorr.Text = "Complemento do endereco: fundos"
                               ' The answer is queued before the click, so the confirmation that
                               ' btnCC raises gets Yes.
                               Sessao.Responder(DialogResult.Yes)
                               n.btnCC.PerformClick()
                               n.TabControl1.SelectedTab = aba
                           End Sub)
        Dim pedidoTxt = File.ReadAllText(Path.Combine(Application.StartupPath, chave & "-01-env-cce.txt"))
        Assert.Contains("chNFe|" & chave.Substring(3), pedidoTxt)
        Assert.Contains("xCorrecao|Complemento do endereco: fundos", pedidoTxt)
        Dim evento = Path.Combine(Sessao.Pasta("NFeXML"), "44555666000100", "Enviado", "Autorizados", Date.Now.ToString("yyyyMM"), chave.Substring(3) & "_01-procEventoNFe.xml")
        Esperar(Function() File.Exists(evento))
        Assert.Contains("<cStat>135</cStat>", File.ReadAllText(evento))
    End Sub

    <Fact>
    Public Sub CancNFeInutilizaUmaFaixaDeNumeros()
        Dim p = Sessao.Entrar()
        Dim pedido = CriaPedido("")
        ' The range keeps clear of the order's own numbers and changes with each order. For
        ' example, order 7012 gives 507012, and the range is 507012 to 507014.
        Dim ini = (pedido Mod 100000) + 500000
        AbreNFe(p, pedido, Sub(n)
                               EscolheEmitente(n.cmbEmpresa)
                               Sessao.AoAbrir("CancNFe", Sub(f)
                                   Dim c = DirectCast(f, CancNFe)
                                   c.txtNumIni.Text = ini
                                   c.txtNumFin.Text = ini + 2
                                   c.txtJustificativa.Text = "Numeracao pulada por falha"
                                   c.btnInutilizar.PerformClick()
                               End Sub)
                               n.btnCanNumeracao.PerformClick()
                           End Sub)
        Dim resposta = Path.Combine(Sessao.Pasta("NFeXML"), "44555666000100", "Enviado", "Autorizados", Date.Now.ToString("yyyyMM"),
                                   "35" & Date.Now.ToString("yy") & "4455566600010055001" & ini.ToString("000000000") & (ini + 2).ToString("000000000") & "-procInutNFe.xml")
        Esperar(Function() File.Exists(resposta))
        Dim xml = File.ReadAllText(resposta)
        Assert.Contains("<nNFIni>" & ini & "</nNFIni><nNFFin>" & (ini + 2) & "</nNFFin>", xml)
        Assert.Contains("<xJust>Numeracao pulada por falha</xJust>", xml)
        ' LIKE with a trailing % matches the occurrence text whatever follows the range.
        Assert.Equal(1, CInt(Sql("select count(*) from RegOcorrencia where Ocorrencia like @o", "@o", "Inut de NFe " & ini & " a " & (ini + 2) & "%")))
    End Sub

    <Fact>
    Public Sub RelatorioImpressoVaiParaOPDF()
        Dim p = Sessao.Entrar()
        Dim antes = Sessao.PDFs()
        p.LojasToolStripMenuItem.PerformClick()
        Sessao.Forms.Filiais.btnRelacao.PerformClick()
        ' The wait ends as soon as one more PDF appears in the printer folder. The assertion two
        ' lines down then fails if none came within 8 s.
        Esperar(Function() Sessao.PDFs().Count > antes.Count)
        Assert.Contains(Sessao.Mensagens, Function(m) m.StartsWith("Deseja Imprimir a Relação com Horário?"))
        Assert.True(Sessao.PDFs().Count > antes.Count, "report not printed")
    End Sub

    <Fact>
    Public Sub EnvioDeArquivosChegaAoServidorDeEmail()
        Dim p = Sessao.Entrar()
        Dim bak = Path.Combine(Sessao.Pasta("Backup"), "WeldaVex" & Date.Now.Ticks & ".bak")
        File.WriteAllText(bak, "copia de seguranca " & Date.Now.Ticks)
        Dim caixa = Environment.GetEnvironmentVariable("WELDAVEX_EMAIL")
        Sessao.AoAbrir("", Sub(f)
                               ' Mono's own file dialog: the path typed in its file name box, then Open
                               Dim todos = f.Controls.Cast(Of Control).ToList
                               ' The file name box is the first ComboBox whose style is DropDown.
                               todos.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = bak
                               ' The ampersand is removed because it marks the mnemonic in the
                               ' button text.
                               todos.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                           End Sub)
        p.EnvioDeArquivosPeltebexUpToolStripMenuItem.PerformClick()
        Assert.Contains("Arquivo Enviado com sucesso", Sessao.Mensagens)
        Dim mensagem = Directory.GetDirectories(caixa).Single(Function(d) File.Exists(Path.Combine(d, Path.GetFileName(bak))))
        Assert.Equal(File.ReadAllText(bak), File.ReadAllText(Path.Combine(mensagem, Path.GetFileName(bak))))
        Assert.Contains("Subject: Envio de Arquivos", File.ReadAllText(Path.Combine(mensagem, "message.eml")))
    End Sub

    <Fact>
    Public Sub CopiasDasNFesDoMesVaoParaAContabilidade()
        Dim p = Sessao.Entrar()
        Dim pedido = ProximoPedido()
        Dim chave = ChaveDaNFe(9902, pedido)
        CriaPedido(chave)
        Autoriza(chave)
        ' SeqNFe is set to 9902, the same number that is inside the key built two lines above.
        Sql("update PedidoFranquia set SeqNFe = 9902 where pedido = @p", "@p", pedido)
        Dim doMes = False, anoPassado = -1
        Sessao.AoAbrir("CompactArq", Sub(f)
                                 Dim c = DirectCast(f, CompactArq)
                                 ' the branch, then the year and the month, each reloading the list; last year's has none
                                 EscolheEmitente(c.cmbEmpresa)
                                 ' The year combo lists two-digit years, so the current year is
                                 ' found by its "yy" text.
                                 c.cmbAno.SelectedIndex = c.cmbAno.Items.IndexOf(Date.Now.ToString("yy"))
                                 ' Month items are in calendar order from index 0, so January is
                                 ' index 0 and December is index 11.
                                 c.cmbMes.SelectedIndex = Date.Now.Month - 1
                                 doMes = c.dgvNFes.Rows.Cast(Of DataGridViewRow).Any(Function(r) CStr(r.Cells("NFe").Value) = chave)
                                 ' The year is moved back one item and then forward again, so the
                                 ' row count for the earlier year is read and the current month is
                                 ' selected again before Button1 sends.
                                 c.cmbAno.SelectedIndex -= 1
                                 anoPassado = c.dgvNFes.RowCount
                                 c.cmbAno.SelectedIndex += 1
                                 c.Button1.PerformClick()
                             End Sub)
        p.TransmitirCopiasDeNFesToolStripMenuItem.PerformClick()
        Assert.True(doMes)
        Assert.Equal(0, anoPassado)
        Assert.Contains("Arquivo Enviado com sucesso", Sessao.Mensagens)
        Dim mensagem = Directory.GetDirectories(Environment.GetEnvironmentVariable("WELDAVEX_EMAIL")).Single(Function(d) File.Exists(Path.Combine(d, chave & "-procNFe.xml")))
        Assert.True(File.Exists(Path.Combine(mensagem, chave.Substring(3) & "-nfe.pdf")))
        Assert.Contains("fiscal@weldavex.local", File.ReadAllText(Path.Combine(mensagem, "message.eml")))
    End Sub

    ' ---- data and helpers ----

    ''' <summary>A franchise order (status A, two lines) to invoice; key: the NF-e already on its lines.</summary>
    Private Function CriaPedido(ByVal chave As String) As Integer
        ' UniNFe's folders of the emitting company, made when the company is set up in UniNFe
        Sessao.Pasta(Path.Combine("NFe", "44555666000100", "Envio"))
        ' The emitting branch is used as the marker for all the fixture rows below. They are
        ' inserted together only once per database, and later calls reuse them.
        If CInt(Sql("select count(*) from filiais where cnpj = @c", "@c", CnpjEmitente)) = 0 Then
            Sql("insert into filiais (Data, razao, nomefantasia, cnpj, endereco, bairro, cidade, estado, cep, telefone, inscest, inscmun, estatus, NumNotaE, Pro_Fra, cnae, codcidade, icms, pis, aliqpis, cofins, aliqcofins, percente) " &
                "values (GETDATE(), 'EMITENTE NFE TESTE LTDA', 'EMITENTE NFE', @c, 'RUA DO TESTE, 10', 'CENTRO', 'SAO PAULO', 'SP', '01001-000', '(11) 3333-4444', '110.042.490.114', '', 'A', 0, 'P', '', '3550308', '102', '49', 0, '99', 0, 0)", "@c", CnpjEmitente)
            Sql("insert into cadfranquias (cnpj, estatus, Nome, razao, ie, endereco, endereconf, bairro, cidade, uf, cep, telefone, email, codcidade) " &
                "values (@c, 'A', 'FRANQUIA NFE', 'FRANQUIA DE TESTE NFE LTDA', '114.814.878.119', 'AV TESTE, 200', 'AV TESTE, 200', 'JARDIM & FLORES', 'CAMPINAS', 'SP', '13010-000', '(19) 3333-4444', 'franquia@weldavex.local', '3509502')", "@c", CnpjFranquia)
            Sql("insert into Fornecedor (nome, nomefantasia, razao, estatus) values ('FORNECEDOR NFE', 'FORNECEDOR NFE', 'FORNECEDOR NFE LTDA', 'A')")
            Sql("insert into Transportadoras (Razao, NomeFantasia, cnpj, IE, endereco, bairro, cidade, estado, cep, telefone, contato) values ('TRANSPORTADORA NFE LTDA', 'TRANSP NFE', '11.222.333/0001-81', '110042490114', 'RUA DO FRETE, 1', 'CENTRO', 'SAO PAULO', 'SP', '01001-000', '1133334444', 'JOSE')")
            Sql("insert into produtos (codbarras, cor, descricao, cod_ncm, CFOP, icm, estatus) values ('7890000000017', '01', 'CAMISETA NFE', '61091000', '5102', 0, 'A')")
            Sql("insert into ProdutoFor (cod_For, Descricao, Custo, estatus) values ((select max(cod_for) from Fornecedor where nome = 'FORNECEDOR NFE'), 'CAMISETA NFE', 10, 'A')")
        End If
        Dim pedido = ProximoPedido()
        ' Two identical lines of 2 pieces at 25.5 each. The ICMS figures in the first test (9.18
        ' per line, 18.36 in total) come from these values.
        For i = 1 To 2
            Sql("insert into PedidoFranquia (CNPJFra, Comissao, Data, Empresa, Ent, Estatus, Fornecedor, NFe, pedido, Produto, Qtd, SeqProFor, valor) " &
                "values (@c, 1, @d, 'FRANQUIA NFE', 2, 'A', (select max(cod_for) from Fornecedor where nome = 'FORNECEDOR NFE'), @n, @p, '7890000000017', 2, (select max(sequencia) from ProdutoFor where Descricao = 'CAMISETA NFE'), 25.5)",
                "@c", CnpjFranquia, "@d", Date.Today, "@n", If(chave = "", CObj(DBNull.Value), chave), "@p", pedido)
        Next
        Return pedido
    End Function

    Private Function ProximoPedido() As Integer
        ' isnull gives 7000 when the table is empty, so the first order is 7001. After that each
        ' call returns max + 1. Nothing is reserved, so the number must be inserted before the
        ' next call.
        Return CInt(Sql("select isnull(max(pedido), 7000) + 1 from PedidoFranquia"))
    End Function

    ''' <summary>The key of the emitting branch's NF-e number numero for the franchise order.</summary>
    Private Function ChaveDaNFe(ByVal numero As Integer, ByVal pedido As Integer) As String
        ' The digits are "35", yyMM, the emitter's 14 digits, "55001", the number padded to 9
        ' digits, "1" and the order padded to 8 digits. NFe.digito gets the whole string, and
        ' "NFe" is put in front of its result.
        Return "NFe" & NFe.digito("35" & Date.Now.ToString("yyMM") & "44555666000100" & "55001" & numero.ToString("000000000") & "1" & pedido.ToString("00000000"))
    End Function

    ''' <summary>The NF-e handed to UniNFe as Gerar does; returns the authorised file UniNFe writes.</summary>
    Private Function Autoriza(ByVal chave As String) As String
        ' CInt(chave.Substring(28, 9)) skips "NFe"(3) + "35"(2) + yyMM(4) + 14 emitter digits +
        ' "55001"(5) = 28 characters. What remains is the 9-digit number, so "000009901" becomes
        ' 9901.
        File.WriteAllText(Path.Combine(Sessao.Pasta(Path.Combine("NFe", "44555666000100", "Envio")), chave & "-nfe.xml"),
            "<?xml version=""1.0"" encoding=""UTF-8"" ?><NFe xmlns=""http://www.portalfiscal.inf.br/nfe""><infNFe Id=""" & chave & """><ide><nNF>" & CInt(chave.Substring(28, 9)) & "</nNF></ide>" &
            "<emit><CNPJ>44555666000100</CNPJ><xNome>EMITENTE NFE TESTE LTDA</xNome></emit><total><ICMSTot><vNF>102.00</vNF></ICMSTot></total></infNFe></NFe>")
        Dim autorizada = Autorizado(chave)
        ' If the file never appears within 8 s, Esperar still returns, and the read below throws
        ' FileNotFoundException, which fails the calling test.
        Esperar(Function() File.Exists(autorizada))
        Return File.ReadAllText(autorizada)
    End Function

    ''' <summary>Pedidos/NFe: the order selected in PedFranquias, its NFe form open while the step runs.</summary>
    Private Sub AbreNFe(ByVal p As Principal, ByVal pedido As Integer, ByVal passo As Action(Of NFe))
        ' The handlers are set first and the menu is clicked last. Opening PedFranquias runs the
        ' outer handler, which sets the NFe handler and then clicks btnNFe. The step runs on the
        ' NFe form, and both forms are closed afterwards.
        Sessao.AoAbrir("PedFranquias", Sub(f)
                                   Dim pf = DirectCast(f, PedFranquias)
                                   ' First throws when the order is not in the grid. Both sides
                                   ' are compared as strings.
                                   pf.dgv.CurrentCell = pf.dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = CStr(pedido)).Cells(0)
                                   Sessao.AoAbrir("NFe", Sub(n)
                                                     passo(DirectCast(n, NFe))
                                                     ' The NFe form is closed even when the step only set
                                                     ' fields, so the next test does not find it open.
                                                     n.Close()
                                                 End Sub)
                                   pf.btnNFe.PerformClick()
                                   f.Close()
                               End Sub)
        p.PedidoDeCompraDeFranquiasToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>Where UniNFe leaves the authorised XML of the key.</summary>
    Private Shared Function Autorizado(ByVal chave As String) As String
        ' Substring(5, 4) skips "NFe" and "35" to reach yyMM, so "20" & yyMM gives the yyyyMM
        ' month folder of the key's date.
        Return Path.Combine(Sessao.Pasta("NFeXML"), "44555666000100", "Enviado", "Autorizados", "20" & chave.Substring(5, 4), chave & "-procNFe.xml")
    End Function

    ''' <summary>The emitting branch picked in a branch combo ("cod   name").</summary>
    Private Sub EscolheEmitente(ByVal empresas As ComboBox)
        Dim cod = Sql("select cod_fil from filiais where cnpj = @c", "@c", CnpjEmitente)
        ' The prefix includes a space, so code 1 does not match an item that begins with 12. If no
        ' item matches, FindIndex returns -1 and the selection is cleared.
        empresas.SelectedIndex = empresas.Items.Cast(Of String).ToList.FindIndex(Function(s) s.StartsWith(cod & " "))
    End Sub

    ''' <summary>Lets the program run (its timers, the stand-ins' answers) until the condition holds, at most 8 s (or segundos).</summary>
    Private Sub Esperar(ByVal condicao As Func(Of Boolean), Optional ByVal segundos As Integer = 8)
        Dim fim = Date.Now.AddSeconds(segundos)
        ' The condition is checked first, so a condition that already holds costs no wait.
        While Not condicao() AndAlso Date.Now < fim
            ' DoEvents runs the program's pending messages and timers on this thread, which is the
            ' one the forms use.
            Application.DoEvents()
            Thread.Sleep(50)
        End While
    End Sub

    Private Function Sql(ByVal texto As String, ByVal ParamArray nomesValores() As Object) As Object
        Dim ps As New List(Of SqlParameter)
        ' Arguments come as name/value pairs. An odd count makes nomesValores(i + 1) go out of
        ' range.
        For i = 0 To nomesValores.Length - 1 Step 2
            ps.Add(New SqlParameter(CStr(nomesValores(i)), nomesValores(i + 1)))
        Next
        Dim t = New ClConBanco().RetornaDataSet(texto, ps.ToArray).Tables
        ' Only the first cell of the first row is returned. Nothing is returned for a command with
        ' no result set or for an empty result.
        Return If(t.Count > 0 AndAlso t(0).Rows.Count > 0, t(0).Rows(0)(0), Nothing)
    End Function

End Class
