Imports System.Data.SqlClient
Imports WeldaVex

''' <summary>
''' The general registry screens (Lojas, Fornecedores, Clientes, Transportadoras, Forma
''' de Pagamento, Franquias, Usuários, Alterar Senha, Vencimento de Contratos) run from Principal's
''' menu on data each test makes.
''' </summary>
<Collection("Programa")>
Public Class CadastrosTestes
    Implements IDisposable


    ''' <summary>
    ''' Runs after every test in this class, including one whose assertion failed, so each test that
    ''' calls Sessao.Entrar also reaches Sessao.Sair and the next test logs in on its own.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Sessao.Sair()
    End Sub


    ''' <summary>
    ''' Returns the tail of the tick count as a name suffix. At present Ticks has 18 digits, so
    ''' skipping 10 leaves 8, for example 638712345678901234 gives "78901234". That tail repeats
    ''' every 10^8 ticks, which is 10 seconds.
    ''' </summary>
    Private Shared Function Unico() As String
        Return DateTime.Now.Ticks.ToString.Substring(10)
    End Function

    ''' <summary>
    ''' Assertions read the database directly through this helper rather than through the screens.
    ''' Parameters are passed as SqlParameter, and only the first table of the returned set is used.
    ''' </summary>
    Private Shared Function Consulta(ByVal sql As String, ByVal ParamArray p() As SqlParameter) As DataTable
        Return New ClConBanco().RetornaDataSet(sql, p).Tables(0)
    End Function

    ''' <summary>Clicks a grid row as the user does (selects it, then raises Click).</summary>
    Private Shared Sub ClicaLinha(ByVal dgv As DataGridView, ByVal coluna As Integer, ByVal valor As String)
        For Each linha As DataGridViewRow In dgv.Rows
            ' Trimming lets values padded with trailing spaces still match. A cell holding Nothing
            ' becomes "" under CStr and so never matches a non-empty valor.
            If Trim(CStr(linha.Cells(coluna).Value)) = valor Then
                ' Making a cell of the row current moves the grid's selection there, so the click
                ' raised next acts on that row.
                dgv.CurrentCell = linha.Cells(0)
                Sessao.Clicar(dgv)
                Exit Sub
            End If
        Next
        ' Throwing here makes a missing record fail the test at the lookup instead of at some
        ' later, less clear assertion.
        Throw New Exception("linha não encontrada: " & valor)
    End Sub

    <Fact>
    Public Sub LojaCadastradaAlteradaEExcluida()
        Dim p = Sessao.Entrar()
        Dim nome = "LOJA TESTE " & Unico()
        ' The menu click opens the screen, and Sessao.Forms.Filiais returns that open instance so
        ' its controls can be driven directly.
        p.LojasToolStripMenuItem.PerformClick()
        Dim f = Sessao.Forms.Filiais
        f.btnNovo.PerformClick()
        f.txtRazao.Text = nome
        f.txtNomFant.Text = "FANT " & nome
        ' This CNPJ passes the program's check, while the one ending in 82 in the carrier test is
        ' refused.
        f.mskcnpj.Text = "11222333000181"
        f.txtCidade.Text = "CAMPINAS"
        f.txtICMS.Text = "102" : f.txtPIS.Text = "49" : f.txtCOFINS.Text = "99"
        f.txtNumNFe.Text = "0"
        f.cmbEstado.Text = "RJ"
        f.btnGravar.PerformClick()

        ' Queried by the unique razão just saved, so exactly one row is expected.
        Dim t = Consulta("select cod_fil, cidade, estatus, icms, pis, cofins from filiais where razao = @r", New SqlParameter("@r", nome))
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("A", t.Rows(0)("estatus").ToString)
        ' The three tax columns are joined with spaces so that one assertion checks all of them as
        ' typed: "102 49 99".
        Assert.Equal("102 49 99", t.Rows(0)("icms") & " " & t.Rows(0)("pis") & " " & t.Rows(0)("cofins"))

        ' opened again in a new window, with all its fields, and edited there
        f.btnSair.PerformClick()
        ' The screen is reopened so that the fields checked next are loaded from the saved row,
        ' not left over from typing.
        p.LojasToolStripMenuItem.PerformClick()
        f = Sessao.Forms.Filiais
        ' Column 0 of this grid holds the fantasy name, which is why the row is found by "FANT "
        ' plus the name.
        ClicaLinha(f.dgv, 0, "FANT " & nome)
        Assert.Equal(t.Rows(0)("cod_fil").ToString, f.txtCodigo.Text)
        Assert.Equal("99", f.txtCOFINS.Text)
        ' The stored status 'A' is shown in the combo as "Ativo".
        Assert.Equal("Ativo", f.cmbEstatus.Text)
        f.btnAlterar.PerformClick()
        f.txtCidade.Text = "SANTOS"
        f.btnGravar.PerformClick()
        ' Only the city was edited. The COFINS and state checks after it confirm that Alterar
        ' keeps the fields not touched.
        Assert.Equal("SANTOS", Consulta("select cidade from filiais where razao = @r", New SqlParameter("@r", nome)).Rows(0)(0).ToString)
        Assert.Equal("99", Consulta("select cofins from filiais where razao = @r", New SqlParameter("@r", nome)).Rows(0)(0).ToString)
        Assert.Equal("RJ", Consulta("select estado from filiais where razao = @r", New SqlParameter("@r", nome)).Rows(0)(0).ToString)

        ' The answer is queued before the click so that the confirmation raised by Excluir is
        ' answered Yes and the row is deleted.
        Sessao.Responder(DialogResult.Yes)
        f.btnExcluir.PerformClick()
        Assert.Equal(0, Consulta("select cod_fil from filiais where razao = @r", New SqlParameter("@r", nome)).Rows.Count)
    End Sub

    <Fact>
    Public Sub FornecedorCadastradoERecusadoSemDocumento()
        Dim p = Sessao.Entrar()
        With New ClnBancos
            .Banco = "BANCO TESTE" : .Agencia = "0001" : .Conta = "123-4" : .Contato = "" : .Saldo = "0"
            .Gravar()
        End With
        Dim nome = "FORNECEDOR " & Unico()
        p.FornecedoresToolStripMenuItem.PerformClick()
        Dim f = Sessao.Forms.Fornecedor
        f.btnNovo.PerformClick()
        f.txtNome.Text = nome
        f.txtNomeFant.Text = "FANT " & nome
        f.mskFax.Text = "1133334444"
        ' This first save has no CPF or CNPJ and must be refused with the validation message.
        f.btnGravar.PerformClick()
        Assert.Contains("CNPJ ou CPF fora da Validação", Sessao.Mensagens)

        ' The formatted CNPJ is typed with punctuation. The check below shows it stored as digits
        ' only, and the fax mask stored as "(11)33334444".
        f.mskCPF_CNPJ.Text = "11.222.333/0001-81"
        f.btnGravar.PerformClick()
        Dim t = Consulta("select cnpj, fax from fornecedor where razao = @r", New SqlParameter("@r", nome))
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("11222333000181", t.Rows(0)("cnpj").ToString)
        Assert.Equal("(11)33334444", t.Rows(0)("fax").ToString)

        ' a supplier with empty columns, clicked after this one, keeps none of this one's fields; a click on
        ' the tabs with no supplier listed shows nothing
        Dim outro = "FORNB " & Unico()
        ' Only razão, fantasy name and status are set, so the other columns of this supplier are
        ' empty. Clicking it after the first supplier shows whether the screen clears the earlier
        ' values.
        Call New ClConBanco().ExecutaComando("insert into fornecedor (razao, nomefantasia, estatus) values (@r, @r, 'A')", New SqlParameter("@r", outro))
        ' The filter box narrows the grid to the first supplier, so the grid click loads it and
        ' its fax contains 3333.
        f.txtNomes.Text = "FANT " & nome
        Sessao.Clicar(f.dgv)
        Assert.Contains("3333", f.mskFax.Text)
        f.txtNomes.Text = outro
        Sessao.Clicar(f.dgv)
        Assert.Equal(outro, f.txtNome.Text)
        Assert.DoesNotContain("3333", f.mskFax.Text)
        ' This filter matches no supplier. The tab click that follows, with an empty grid, must
        ' not produce a null-reference message.
        f.txtNomes.Text = "NENHUM " & nome
        Sessao.Clicar(f.TabControl1)
        Assert.DoesNotContain(Sessao.Mensagens, Function(m) m.Contains("Object reference"))
    End Sub

    ''' <summary>
    ''' Saves a sale-type ('V') payment form and returns its code by looking it up by name. The name
    ''' must be unique because only Rows(0) is read.
    ''' </summary>
    Private Shared Function NovaFormaVenda(ByVal forma As String, ByVal banco As String) As String
        With New ClnFormaPgt
            .Forma = forma : .tipoForma = "V" : .Estatus = "A" : .Taxa = "0" : .Credito = "" : .Prazo = "0"
            .Banco = banco : .Aluguel = "0" : .DataDisp = "14/12/2026" : .Desconto = "0" : .OpcCupom = "01"
            .GerCredito = "N" : .DispOrc = "N" : .SomaFec = "S" : .Descricao = "" : .Atualizacao = "14/12/2026"
            .Gravar()
        End With
        Return Consulta("select codigo from formapgto where forma = @f", New SqlParameter("@f", forma)).Rows(0)(0).ToString
    End Function

    ''' <summary>
    ''' Works on a Clientes screen that is already open. It saves a new customer and returns cod_cli
    ''' found by the name, so the name must be unique.
    ''' </summary>
    Private Shared Function NovoCliente(ByVal f As Clientes, ByVal nome As String, ByVal cpf As String) As String
        f.btnNovo.PerformClick()
        f.txtNome.Text = nome
        f.mskCPF.Text = cpf
        f.txtSite.Text = "www.cliente.com.br"
        f.txtRG.Text = "12345"
        f.btnGravar.PerformClick()
        Return Consulta("select cod_cli from cliente where nome = @n", New SqlParameter("@n", nome)).Rows(0)(0).ToString
    End Function

    <Fact>
    Public Sub ClienteComDocumentoInvalidoCorrigidoSemPerderSiteEInscricao()
        Dim p = Sessao.Entrar()
        Dim u = Unico(), nome = "CLIENTE " & u
        NovaFormaVenda("DINHEIRO " & u, "0")
        p.ClientesToolStripMenuItem.PerformClick()
        ' "12345678900" fails CPF validation, yet the customer is saved. The assertion below reads
        ' the stored value back and confirms it is invalid.
        NovoCliente(Sessao.Forms.Clientes, nome, "12345678900")
        Dim v As New valida_CNPJ_CPF With {.cpf = Consulta("select cpf from cliente where nome = @n", New SqlParameter("@n", nome)).Rows(0)(0).ToString}
        Assert.False(v.isCpfValido)

        ' Reopened, so nothing typed before is left in the fields.
        Sessao.Forms.Clientes.btnSair.PerformClick()
        p.ClientesToolStripMenuItem.PerformClick()
        Dim f = Sessao.Forms.Clientes
        f.txtNomes.Text = nome
        ClicaLinha(f.dgv, 0, nome)
        f.btnAlterar.PerformClick()
        ' "52998224725" is a CPF that validates, as the assertion after saving shows.
        f.mskCPF.Text = "52998224725"
        f.btnGravar.PerformClick()

        Dim t = Consulta("select cpf, site, ie from cliente where nome = @n", New SqlParameter("@n", nome))
        v.cpf = t.Rows(0)("cpf").ToString
        Assert.True(v.isCpfValido)
        ' The site and the RG typed at creation (stored in the ie column) must survive the CPF
        ' correction.
        Assert.Equal("www.cliente.com.br", t.Rows(0)("site").ToString)
        Assert.Equal("12345", t.Rows(0)("ie").ToString)
    End Sub

    <Fact>
    Public Sub ClienteRecebeParcelaQueChegaAoBanco()
        Dim p = Sessao.Entrar()
        Dim u = Unico(), nome = "CLIENTE R" & u
        With New ClnBancos
            .Banco = "BANCO C" & u : .Agencia = "1" : .Conta = "9-9" : .Contato = "" : .Saldo = "0"
            .Gravar()
        End With
        ' The bank's code is read back by its unique name and tied to the new payment form.
        ' FolhaCaixa is later expected to carry this code.
        Dim banco = Consulta("select codigo from bancos where banco = @b", New SqlParameter("@b", "BANCO C" & u)).Rows(0)(0).ToString
        Dim forma = NovaFormaVenda("PIX " & u, banco)
        ' An account of a group of its own, listed once that group is picked (the screen starts on the blank one).
        Dim grupo = "GRUPO " & u
        ' The reference is "R" plus the last five characters of u. For example, u "78901234" gives
        ' "R01234", which is the text FindString looks for below.
        Call New ClConBanco().ExecutaComando("insert into CentrodeCusto (grupo, referencia, classificacao, condicao) values (@g, @r, 'RECEBIMENTOS', 'C')", New SqlParameter("@g", grupo), New SqlParameter("@r", "R" & Right(u, 5)))
        p.ClientesToolStripMenuItem.PerformClick()
        Dim f = Sessao.Forms.Clientes
        Dim cod = NovoCliente(f, nome, "52998224725")
        With New ClnContas
            ' An open ('A') receivable of 250 for the new customer. It is the first row of
            ' dgvContasR when that customer is clicked.
            .Data = "10/12/2026" : .Codigo = cod : .Valor = "250" : .Descricao = "PARCELA " & u : .Controle = "A"
            .DataPg = "10/12/2026" : .Documento = u.Substring(4) : .TipoDoc = ""
            .GravarCr()
        End With

        f.txtNomes.Text = nome
        ClicaLinha(f.dgv, 0, nome)
        f.dgvContasR.Rows(0).Cells(0).Value = True
        ' opened twice, the one ticked instalment still counts once
        f.btnPgtoPar.PerformClick()
        f.btnPgtoPar.PerformClick()
        f.txtValRec.Text = "100"
        ' The trailing two spaces make FindString match only the item that begins with this exact
        ' code. With them, code "5" does not select an item starting "51".
        f.cmbForma.SelectedIndex = f.cmbForma.FindString(forma & "  ")
        f.cmbTDoc.SelectedItem = grupo
        ' The account list is searched after the group is picked, and the NotEqual check confirms
        ' the account was found there.
        f.cmbPlanCta.SelectedIndex = f.cmbPlanCta.FindString("R" & Right(u, 5))
        Assert.NotEqual(-1, f.cmbPlanCta.SelectedIndex)
        ' 100 of 250: the difference stays open for the same customer
        Sessao.Responder(DialogResult.Yes)
        f.btnConfirma.PerformClick()

        ' The 250 instalment is marked paid ('P'), and a new open row holds the rest: 250 − 100 =
        ' 150.
        Assert.Equal("P", Consulta("select controle from contasr where codigo = @c and valor = 250", New SqlParameter("@c", cod)).Rows(0)(0).ToString)
        Assert.Equal(150D, CDec(Consulta("select valor from contasr where codigo = @c and controle = 'A'", New SqlParameter("@c", cod)).Rows(0)(0)))
        ' The cash sheet row is found by the customer name as its description. It must credit the
        ' 100 received to the bank linked to the payment form.
        Dim folha = Consulta("select credito, banco from FolhaCaixa where descricao = @d", New SqlParameter("@d", nome))
        Assert.Equal(1, folha.Rows.Count)
        Assert.Equal(100D, CDec(folha.Rows(0)("credito")))
        Assert.Equal(banco, folha.Rows(0)("banco").ToString)

        ' the slip of the open receivable, for the value typed in the InputBox (a plain form without a name)
        Sessao.AoAbrir("", Sub(i)
                               ' The handler types the value into the InputBox's only text box and
                               ' presses its accept button.
                               i.Controls.OfType(Of TextBox).First.Text = "150,00"
                               DirectCast(i.AcceptButton, Button).PerformClick()
                           End Sub)
        Sessao.Responder(DialogResult.Yes)
        Sessao.ConfirmaPagina()
        ' The list taken before the click is passed to Impresso, which compares against it.
        Dim antes = Sessao.PDFs()
        f.btnRecibo.PerformClick()
        Dim recibo = Sessao.Impresso(antes)
        Assert.Contains(nome, recibo)
        Assert.Contains("150,00", recibo)

        ' two instalments ticked, 120 and 80, and 150 received: both are paid from it and 50 stays open
        For Each valor In {"120", "80"}
            With New ClnContas
                .Data = "11/12/2026" : .Codigo = cod : .Valor = valor : .Descricao = "PARCELA " & u : .Controle = "A"
                .DataPg = "11/12/2026" : .Documento = u.Substring(4) : .TipoDoc = ""
                .GravarCr()
            End With
        Next
        ClicaLinha(f.dgv, 0, nome)
        For Each r As DataGridViewRow In f.dgvContasR.Rows
            ' Ticks every row except the open 150, so only the new 120 and 80 instalments are
            ' settled.
            r.Cells(0).Value = CDec(r.Cells(4).Value) <> 150D
        Next
        f.btnPgtoPar.PerformClick()
        f.txtValRec.Text = "150"
        Sessao.Responder(DialogResult.Yes)
        f.btnConfirma.PerformClick()
        Dim pagas = Consulta("select valorpgto from contasr where codigo = @c and controle = 'P' and valor in (120, 80)", New SqlParameter("@c", cod))
        Assert.Equal(2, pagas.Rows.Count)
        ' 150 received against 120 + 80 = 200. The payments on the two rows add up to 150, and 200
        ' − 150 = 50 stays open as a new row.
        Assert.Equal(150D, pagas.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r(0))))
        Assert.Equal(1, Consulta("select valor from contasr where codigo = @c and controle = 'A' and valor = 50", New SqlParameter("@c", cod)).Rows.Count)
    End Sub

    <Fact>
    Public Sub TransportadoraCadastradaComCnpjEmDigitosESemNulos()
        Dim p = Sessao.Entrar()
        Dim nome = "TRANSP " & Unico()
        p.TransportadorasToolStripMenuItem.PerformClick()
        Dim f = Sessao.Forms.Transportadoras
        f.btnNovo.PerformClick()
        f.txtNome.Text = nome
        f.txtEndereco.Text = "RUA DAS CARGAS, 10"
        f.txtCidade.Text = "CAMPINAS"
        ' The last check digit is wrong here, so the save must be refused. The same CNPJ ending in
        ' 81 is accepted next.
        f.mskCNPJ.Text = "11222333000182"
        f.btnGravar.PerformClick()
        Assert.Contains("CNPJ fora da Validação", Sessao.Mensagens)

        f.mskCNPJ.Text = "11222333000181"
        f.btnGravar.PerformClick()
        Dim t = Consulta("select ie, razao, endereco, bairro, cidade, estado, cep, cnpj from transportadoras where razao = @r", New SqlParameter("@r", nome))
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("11222333000181", t.Rows(0)("cnpj").ToString)
        ' Every column read back must be non-null, including bairro and cep, which were never
        ' typed.
        For Each c As DataColumn In t.Columns
            Assert.False(IsDBNull(t.Rows(0)(c)), c.ColumnName)
        Next

        ' Index 1 switches the search mode, so the grid is filtered by the CNPJ prefix typed next.
        f.cmbPesquisa.SelectedIndex = 1
        f.txtNomes.Text = "11222333"
        ClicaLinha(f.dgv, 0, nome)
        f.btnAlterar.PerformClick()
        f.txtBairro.Text = "CENTRO"
        f.txtContato.Text = "JOAO"
        f.btnGravar.PerformClick()
        Assert.Equal("CENTRO", Consulta("select bairro from transportadoras where razao = @r", New SqlParameter("@r", nome)).Rows(0)(0).ToString)
        Assert.Equal("JOAO", Consulta("select contato from transportadoras where razao = @r", New SqlParameter("@r", nome)).Rows(0)(0).ToString)

        Sessao.Responder(DialogResult.Yes)
        f.btnExcluir.PerformClick()
        Assert.Equal(0, Consulta("select cod_tra from transportadoras where razao = @r", New SqlParameter("@r", nome)).Rows.Count)
    End Sub

    <Fact>
    Public Sub FormaDePagamentoComAgendaDeCreditos()
        Dim p = Sessao.Entrar()
        Dim nome = "CARTAO " & Unico()
        ' The steps are registered before the menu click and run on the form once it opens. The
        ' assertions after the click read what those steps saved.
        Sessao.AoAbrir("FormaPgto", Sub(fm)
                                        Dim f = DirectCast(fm, FormaPgto)
                                        f.btnNovo.PerformClick()
                                        f.txtForma.Text = nome
                                        f.txtTaxa.Text = "2,5"
                                        ' The credit agenda is typed as 3-digit day counts
                                        ' separated by spaces. The edit further down appends 120.
                                        f.mskCredito.Text = "030 060 090"
                                        f.btnGravar.PerformClick()
                                        ' In this grid the payment form's name is in column 1.
                                        ClicaLinha(f.dgv, 1, nome)
                                        f.btnAlterar.PerformClick()
                                        f.mskCredito.Text = "030 060 090 120"
                                        f.btnGravar.PerformClick()
                                    End Sub)
        p.FormaDePagamentoToolStripMenuItem.PerformClick()

        Dim t = Consulta("select credito, taxa, tipoforma, estatus from formapgto where forma = @f", New SqlParameter("@f", nome))
        Assert.Equal(1, t.Rows.Count)
        ' Read as FecCaixa reads it: 3-character day counts at offsets 0, 4, 8 …
        Dim credito = t.Rows(0)("credito").ToString & "       "
        Assert.Equal({"030", "060", "090", "120", "   "}, {credito.Substring(0, 3), credito.Substring(4, 3), credito.Substring(8, 3), credito.Substring(12, 3), credito.Substring(36, 3)})
        ' "2,5" was typed with a decimal comma and is stored as 2.5.
        Assert.Equal(2.5D, CDec(t.Rows(0)("taxa")))
        Assert.Equal("V", t.Rows(0)("tipoforma").ToString)
    End Sub

    <Fact>
    Public Sub FranquiaComRoyaltiesEMarketingAlterados()
        Dim p = Sessao.Entrar()
        Dim nome = "FRANQUIA " & Unico()
        ' The franchise is inserted directly with royalties 5 and marketing 2. The screen edit
        ' must change them to 4.5 and 3.
        Call New ClConBanco().ExecutaComando("insert into cadfranquias (nome, cnpj, razao, estatus, roildis, mark, endereco) values (@n, '11222333000181', @n, 'A', 5, 2, '')", New SqlParameter("@n", nome))
        Sessao.AoAbrir("Franquias", Sub(fm)
                                        Dim f = DirectCast(fm, Franquias)
                                        ClicaLinha(f.dgv, 0, nome)
                                        f.btnAlterar.PerformClick()
                                        f.txtRoildis.Text = "4,5"
                                        f.txtMark.Text = "3"
                                        f.btnGravar.PerformClick()
                                    End Sub)
        p.FranquiasToolStripMenuItem.PerformClick()

        Dim t = Consulta("select roildis, mark from cadfranquias where nome = @n", New SqlParameter("@n", nome))
        Assert.Equal(4.5D, CDec(t.Rows(0)("roildis")))
        Assert.Equal(3D, CDec(t.Rows(0)("mark")))
    End Sub

    <Fact>
    Public Sub UsuarioCriadoEntraNoPrograma()
        Dim p = Sessao.Entrar()
        ' Dropping the first three of Unico's 8 characters leaves 5, so the login looks like
        ' "u01234".
        Dim nome = "u" & Unico().Substring(3)
        Sessao.AoAbrir("Usuarios", Sub(fm)
                                       Dim f = DirectCast(fm, Usuarios)
                                       f.TextBox1.Text = nome
                                       f.TextBox3.Text = "abc123"
                                       ' The test expects the access level saved from combo index
                                       ' 3 to appear as wAcesso 3 at login.
                                       f.cmbAcesso.SelectedIndex = 3
                                       f.btnGravar.PerformClick()
                                   End Sub)
        p.UsuáriosToolStripMenuItem.PerformClick()
        ' its unit changed to 12 in the InputBox; a cancelled InputBox then keeps it
        Sessao.AoAbrir("Usuarios", Sub(fm)
                                       Dim f = DirectCast(fm, Usuarios)
                                       For Each resposta In {"12", ""}
                                           ' The user's row is located by login in column 0 and
                                           ' made current before each Button1 click.
                                           f.dgv.CurrentCell = f.dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = nome).Cells(0)
                                           ' The handler keeps its own copy of this round's
                                           ' answer, so the first InputBox receives "12" and the
                                           ' second receives "".
                                           Dim texto = resposta
                                           Sessao.AoAbrir("", Sub(i)
                                                                  i.Controls.OfType(Of TextBox).First.Text = texto
                                                                  ' An empty answer presses Cancel instead of OK. The
                                                                  ' stored unit must then stay "12".
                                                                  DirectCast(If(texto = "", i.CancelButton, i.AcceptButton), Button).PerformClick()
                                                              End Sub)
                                           f.Button1.PerformClick()
                                       Next
                                   End Sub)
        p.UsuáriosToolStripMenuItem.PerformClick()
        Assert.Equal("12", Consulta("select unidade from usuarios where login = @l", New SqlParameter("@l", nome)).Rows(0)(0).ToString)
        Sessao.Sair()

        ' The login uses the new user's own password, so a non-null result means the saved record
        ' can sign in.
        Dim p2 = Sessao.Entrar(nome, "abc123")
        Assert.NotNull(p2)
        Assert.Equal(3, Sessao.Forms.Login.wAcesso)
    End Sub

    <Fact>
    Public Sub UsuarioTrocaSuaSenhaSoComASenhaAtual()
        Dim nome = "s" & Unico().Substring(3)
        Sessao.Entrar()
        With New ClnLogin
            ' The password is stored as Login.Crypt returns it, not as the typed text.
            .Usuario = nome : .Senha = Sessao.Forms.Login.Crypt("velha1") : .Acesso = "2" : .Estatus = "A" : .Unidade = ""
            .Gravar()
        End With
        Sessao.Sair()

        Dim p = Sessao.Entrar(nome, "velha1")
        Sessao.AoAbrir("Senha", Sub(fm)
                                    Dim f = DirectCast(fm, Senha)
                                    ' The first attempt gives a wrong current password and must be
                                    ' refused with the message checked below. The second attempt
                                    ' uses the right one.
                                    f.txtSenhaAtual.Text = "errada"
                                    f.txtNovaSenha.Text = "nova22"
                                    f.txtConfirma.Text = "nova22"
                                    f.btnGravar.PerformClick()
                                    f.txtSenhaAtual.Text = "velha1"
                                    f.txtNovaSenha.Text = "nova22"
                                    f.txtConfirma.Text = "nova22"
                                    f.btnGravar.PerformClick()
                                End Sub)
        p.AlterarSenhaToolStripMenuItem.PerformClick()
        Assert.Contains("Senha atual não confere..", Sessao.Mensagens)
        Sessao.Sair()

        ' After the change, the old password no longer logs in and the new one does.
        Assert.Null(Sessao.Entrar(nome, "velha1"))
        Sessao.Sair()
        Assert.NotNull(Sessao.Entrar(nome, "nova22"))
    End Sub

    <Fact>
    Public Sub VencimentoDeContratosMostraQuandoNegociar()
        Dim p = Sessao.Entrar()
        Dim nome = "LOJA CONTRATO " & Unico()
        ' The contract warning is 30 days before the contract end, and the insurance warning 15
        ' days before the insurance end. The expected Negociar and Renovar dates are the two end
        ' dates minus these days.
        Call New ClConBanco().ExecutaComando("insert into filiais (Pro_Fra, percente, razao, nomefantasia, estatus, DataIniCont, DataTerCont, AvisoCont, DataIniSegu, DataTerSegu, AvisoSegu) " &
            "values ('P', 0, @n, @n, 'A', '01/03/2025', '01/03/2027', 30, '01/06/2026', '01/06/2027', 15)", New SqlParameter("@n", nome))
        p.VencimentoDeContratosDasLojasToolStripMenuItem.PerformClick()
        Dim f = Sessao.Forms.ContraLojas
        ' Both grids are shown because the inserted store's warning dates fall within what the
        ' screen lists.
        Assert.True(f.dgvContratos.Visible)
        Dim contrato = f.dgvContratos.Rows.Cast(Of DataGridViewRow).Single(Function(r) Trim(CStr(r.Cells("razao").Value)) = nome)
        Assert.Equal(New Date(2027, 1, 30), CDate(contrato.Cells("Negociar").Value).Date)
        Assert.True(f.dgvSeguro.Visible)
        ' The Produto cell ends with the store name, so the row is found by suffix rather than by
        ' equality.
        Dim seguro = f.dgvSeguro.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("Produto").Value).EndsWith(nome))
        Assert.Equal(New Date(2027, 5, 17), CDate(seguro.Cells("Renovar").Value).Date)
    End Sub

End Class
