Imports System.Data.SqlClient
Imports System.Reflection
Imports WeldaVex

''' <summary>
''' Finance jobs from Principal's Financeiro menu: payables, receivables, cash closing and its
''' credits, the cash sheet, the credit forecast and the yearly map. Payment forms and the stores'
''' cash lines (written by FormaPgto and the point-of-sale program) are inserted with SQL here.
''' </summary>
<Collection("Programa")>
Public Class FinanceiroTestes
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so Sessao.Sair runs
    ''' after every test whether its asserts pass or fail. The Collection attribute keeps these
    ''' tests from running in parallel with the other "Programa" tests.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Sessao.Sair()
    End Sub

    ''' <summary>
    ''' One generator is shared by the whole class, and Unico draws from it so that each test gets
    ''' its own names and documents.
    ''' </summary>
    Private Shared ReadOnly Sorteio As New Random

    Private Shared Function Unico() As String
        ' Next excludes its upper bound, so the result always has six digits, from 100000 to
        ' 999998. Tests add 1 to it for a second document and take its first digits for plan
        ' references: 482913 gives "9.482" and doc "482914".
        Return CStr(Sorteio.Next(100000, 999999))
    End Function



    ''' <summary>
    ''' Runs a parameterised query through ClConBanco and returns only the first table of the
    ''' DataSet. Callers then read Rows(0), which throws when the query found nothing.
    ''' </summary>
    Private Shared Function Consulta(ByVal sql As String, ByVal ParamArray ps() As SqlParameter) As DataTable
        Return New ClConBanco().RetornaDataSet(sql, ps).Tables(0)
    End Function

    Private Shared Function Linha(ByVal g As DataGridView, ByVal coluna As String, ByVal valor As String) As DataGridViewRow
        ' Returns the first row whose cell in the named column, once trimmed, equals the value, or
        ' Nothing when no row does. Trimming lets padded text columns match, and asserting Null on
        ' the result shows that a line is not listed.
        Return g.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) CStr(r.Cells(coluna).Value).Trim = valor)
    End Function

    Private Shared Sub Escolher(ByVal cmb As ComboBox, ByVal texto As String)
        ' Selects the first item whose text contains the given piece. When nothing matches,
        ' FindIndex gives -1 and the combo is left with no selection. Callers add a space after
        ' plan references (ref & " "), so a reference matches only where a space follows it and
        ' not inside a longer reference.
        cmb.SelectedIndex = cmb.Items.Cast(Of Object).ToList.FindIndex(Function(i) CStr(i).Contains(texto))
    End Sub

    ''' <summary>A bank through ClnBancos (no form keeps table Bancos); returns its code.</summary>
    Private Shared Function NovoBanco(ByVal nome As String) As String
        ' The per-name account keeps banks apart, and the balance starts at 1000. The payable and
        ' receivable tests rely on that balance: 1000 - 150 = 850 and 1000 + 80 = 1080.
        Dim b As New ClnBancos With {.Banco = nome, .Agencia = "0001", .Conta = "C" & nome, .Contato = "", .Saldo = "1000"}
        b.Gravar()
        ' The code is looked up by name after saving, so the name must be unique for Rows(0) to be
        ' this bank; the Unico suffix provides that.
        Return CStr(Consulta("select codigo from bancos where banco = @b", New SqlParameter("@b", nome)).Rows(0)(0))
    End Function

    ''' <summary>A sales payment form, as FormaPgto would write it (credit days in a 39-character mask); returns its code.</summary>
    Private Shared Function NovaForma(ByVal nome As String, ByVal banco As String, ByVal credito As String) As String
        ' Apart from the name, schedule and bank, every column is fixed. Fee 2 is why 100 becomes
        ' 98 in the closing tests, and the bank is the one whose sheet and forecast the tests
        ' read. The schedule is padded to 39 characters, so "030 060" is stored with trailing
        ' spaces.
        Call New ClConBanco().ExecutaComando("insert into formapgto (forma, descricao, tipoforma, estatus, credito, taxa, banco, disporc, somafec, gercred, opccupom) values (@f, 'CARTAO', 'V', 'A', @c, 2, @b, 'S', 'S', 'N', '03')",
            New SqlParameter("@f", nome), New SqlParameter("@c", credito.PadRight(39)), New SqlParameter("@b", banco))
        ' The code is read back by the unique name, as in NovoBanco.
        Return CStr(Consulta("select codigo from formapgto where forma = @f", New SqlParameter("@f", nome)).Rows(0)(0))
    End Function

    ''' <summary>A cash line of unit 1, as the stores' point-of-sale program writes it.</summary>
    Private Shared Sub NovoCaixa(ByVal forma As String, ByVal valor As Decimal, ByVal dia As Date, ByVal doc As String)
        ' Only the form, day, value and document vary. Unit is 1 and valorsaida and troco are 0,
        ' so the value inserted is the one the closing, map and statistics tests expect back, such
        ' as 300 in March 2021.
        Call New ClConBanco().ExecutaComando("insert into caixa (formapgt, dataoper, valor, valorsaida, troco, documento, controle, usuario, descricao, tiplan, lanc, codigo, unidade, seqven, Imp) values (@f, @d, @v, 0, 0, @doc, 'P', 'loja', 'VENDA', 'V', 'V', 0, 1, 0, 'S')",
            New SqlParameter("@f", forma), New SqlParameter("@d", dia), New SqlParameter("@v", valor), New SqlParameter("@doc", doc))
    End Sub

    ''' <summary>
    ''' Saves a plan account through ClnContas with classification "CLASSE " plus the reference. The
    ''' tests below pass condicao "D" for the expense plan and "C" for the receipt plan.
    ''' </summary>
    Private Shared Sub NovoPlano(ByVal grupo As String, ByVal referencia As String, ByVal condicao As String)
        Dim c As New ClnContas With {.Grupo = grupo, .Nome = grupo, .Classifica = "CLASSE " & referencia, .Referencia = referencia, .Tipo = "F", .Condicao = condicao, .Modelo = "1"}
        c.GravarPlanCta()
    End Sub

    <Fact>
    Public Sub ContaAPagarLancadaPagaEListada()
        ' Sessao.Entrar returns the object whose menu items and side icon each test clicks to
        ' start a job.
        Dim p = Sessao.Entrar()
        ' The bank name carries u, so NovoBanco's lookup by name finds this test's bank.
        Dim u = Unico(), banco = NovoBanco("BANCO P" & u)
        ' a reference shorter than the plan's 6 characters
        Dim ref = "9." & u.Substring(0, 3), doc = CStr(CLng(u) + 1)
        NovoPlano("DESPESAS " & u, ref, "D")
        ' The supplier is saved first, so that typing its name in ContasP lists it in
        ' dgvFornecedor to be clicked.
        Dim forn As New clnFornecedor With {.nome = "FORNEC " & u, .nomefantasia = "F" & u, .data = Date.Today}
        forn.Gravar()
        Dim pago As Object = Nothing, impresso = ""
        ' These steps run on the ContasP form opened by the click on p.PicCtaPgar further down.
        ' The values they capture (pago, impresso) are asserted only after that click returns.
        Sessao.AoAbrir("ContasP", Sub(f)
                                      Dim c = CType(f, ContasP)
                                      c.txtNome.Text = "FORNEC " & u
                                      Sessao.Clicar(c.dgvFornecedor, True)
                                      c.txtDescricao.Text = "ALUGUEL " & u
                                      c.txtValor.Text = "150,00"
                                      c.txtDocumento.Text = doc
                                      ' a bill of 40 days back: listed once the period starting 60 days back is picked
                                      c.dtpData.Value = Date.Today.AddDays(-40)
                                      c.btnGravar.PerformClick()
                                      ' Right after saving, the bill dated 40 days back is not in
                                      ' the grid, because the period shown does not yet reach its
                                      ' date.
                                      Assert.Null(Linha(c.dgvCp, "Descricao", "ALUGUEL " & u))
                                      c.dtpDataIni.Value = Date.Today.AddDays(-60)
                                      ' The line must be current before the grid click, so that
                                      ' Receber acts on this bill.
                                      c.dgvCp.CurrentCell = Linha(c.dgvCp, "Descricao", "ALUGUEL " & u).Cells(0)
                                      Sessao.Clicar(c.dgvCp, True)
                                      c.btnReceber.PerformClick()
                                      ' The bill is paid on its own day, which is why the cash
                                      ' sheet and PlanCta below place the payment 40 days back.
                                      c.dtpRecebe.Value = Date.Today.AddDays(-40)
                                      Escolher(c.cmbBanco, "BANCO P" & u)
                                      ' The group is set as an exact item, while the account is
                                      ' found by Escolher with the reference followed by a space.
                                      c.cmbTDoc.SelectedItem = "DESPESAS " & u
                                      Escolher(c.cmbPlanCta, ref & " ")
                                      c.txtValRec.Text = "150,00"
                                      c.btnGravar.PerformClick()
                                      ' Checking ChkBaixada makes the grid list paid bills, and
                                      ' the row's Recebido cell is read from that list.
                                      c.ChkBaixada.Checked = True
                                      pago = Linha(c.dgvCp, "Descricao", "ALUGUEL " & u).Cells("Recebido").Value
                                      ' the paid list printed on the graphic printer
                                      Sessao.Responder(DialogResult.Yes) : Sessao.Responder(DialogResult.No)
                                      ' The PDF list is taken before the click and passed to
                                      ' Impresso, so the text read belongs to this report.
                                      Dim antes = Sessao.PDFs()
                                      c.btnRelatorio.PerformClick()
                                      impresso = Sessao.Impresso(antes)
                                      ' a period ending before the bill leaves it out
                                      c.dtpDataFin.Value = Date.Today.AddDays(-50)
                                      Assert.Null(Linha(c.dgvCp, "Descricao", "ALUGUEL " & u))
                                  End Sub)
        ' opened by its side icon
        Sessao.Clicar(p.PicCtaPgar)
        Assert.Equal(150D, CDec(pago))
        Assert.Matches("ALUGUEL " & u, impresso)
        Assert.Contains(doc, impresso)
        ' The payment reaches the cash sheet of the bank (installation "01"), and leaves the bank.
        Dim folha = Consulta("select debito, banco from FolhaCaixa where descricao like @d", New SqlParameter("@d", "%" & doc))
        Assert.Equal(150D, CDec(folha.Rows(0)("debito")))
        Assert.Equal(banco, CStr(folha.Rows(0)("banco")))
        ' The 1000 from NovoBanco less the 150 paid gives 850.
        Assert.Equal(850D, CDec(Consulta("select saldo from bancos where codigo = @c", New SqlParameter("@c", banco)).Rows(0)(0)))
        ' The plan keeps the group as typed, and its results sheet has the payment at unit 1.
        Assert.Equal("DESPESAS " & u, CStr(Consulta("select grupo from CentrodeCusto where referencia = @r", New SqlParameter("@r", ref)).Rows(0)(0)))
        ' paid 40 days back: not in today's sheet, in the one from 60 days back, out again when it ends 50 days back
        Dim planilha As New List(Of Decimal)
        ' These hold the header text of column "1" before and after the period changes.
        Dim unidade = "", unidadeDepois = ""
        ' a VENDAS account takes each unit's sales of the period, and its total adds them up
        Dim refVendas = "8." & u.Substring(0, 3), vendas As DataGridViewRow = Nothing, totalVendas = 0D, somaVendas = 0D
        ' Condicao "C" and classification "VENDAS" mark the account whose per-unit columns are
        ' expected to add up to "Total Cta".
        Dim contaVendas As New ClnContas With {.Grupo = "RECEITAS " & u, .Nome = "RECEITAS " & u, .Classifica = "VENDAS", .Referencia = refVendas, .Tipo = "F", .Condicao = "C", .Modelo = "1"}
        contaVendas.GravarPlanCta()
        ' A sale of 70 is made today at unit 1 with the immediate schedule "000". somaVendas only
        ' has to reach 70, since other tests may also have sold today.
        NovoCaixa(NovaForma("VND " & u, banco, "000"), 70, Date.Today, "V" & u)
        Sessao.AoAbrir("PlanCta", Sub(f)
                                      Dim c = CType(f, PlanCta)
                                      vendas = Linha(c.dgv, "Referencia", refVendas)
                                      totalVendas = CDec(vendas.Cells("Total Cta").Value)
                                      ' Sums the cells of the columns named "1" to "9", the unit
                                      ' columns, for comparison with "Total Cta".
                                      somaVendas = Enumerable.Range(1, 9).Sum(Function(i) CDec(vendas.Cells(CStr(i)).Value))
                                      ' This first read uses the default period, which does not
                                      ' include the payment made 40 days back, so 0 is expected.
                                      planilha.Add(CDec(Linha(c.dgv, "Referencia", ref).Cells("1").Value))
                                      unidade = c.dgv.Columns("1").HeaderText
                                      ' Moving the start to 60 days back takes in the payment, and
                                      ' the row read right after shows 150.
                                      c.dtpDataIn.Value = Date.Today.AddDays(-60)
                                      planilha.Add(CDec(Linha(c.dgv, "Referencia", ref).Cells("1").Value))
                                      unidadeDepois = c.dgv.Columns("1").HeaderText
                                      ' Ending the period 50 days back leaves the payment of 40
                                      ' days back out again, so the value is 0.
                                      c.dtpDataFi.Value = Date.Today.AddDays(-50)
                                      planilha.Add(CDec(Linha(c.dgv, "Referencia", ref).Cells("1").Value))
                                  End Sub)
        p.PlanoDeContasToolStripMenuItem.PerformClick()
        ' The expected order follows the three reads: 0 for the default period, 150 from 60 days
        ' back, and 0 when the period ends 50 days back.
        Assert.Equal({0D, 150D, 0D}, planilha.ToArray)
        ' Column "1" is headed by something other than the plain number, and the header is the
        ' same after the period changes.
        Assert.NotEqual("1", unidade)
        Assert.Equal(unidade, unidadeDepois)
        Assert.True(somaVendas >= 70D)
        Assert.Equal(somaVendas, totalVendas)
    End Sub

    <Fact>
    Public Sub ContaAReceberLancadaRecebidaChegaNaFolhaCaixa()
        Dim p = Sessao.Entrar()
        Dim u = Unico(), banco = NovoBanco("BANCO R" & u)
        ' Same scheme as the payable test: a receipt plan under "8." and a document one above u.
        Dim ref = "8." & u.Substring(0, 3), doc = CStr(CLng(u) + 1)
        NovoPlano("RECEITAS " & u, ref, "C")
        ' The client is saved first, so that typing its name in ContasR lists it in dgvClientes.
        Dim cli As New clnClientes With {.nome = "CLIENTE " & u, .data = Date.Today}
        cli.Gravar()
        Dim recebidos As DataGridViewRow = Nothing, impresso = "", boleto = ""
        Sessao.AoAbrir("ContasR", Sub(f)
                                      Dim c = CType(f, ContasR)
                                      c.txtNome.Text = "CLIENTE " & u
                                      Sessao.Clicar(c.dgvClientes, True)
                                      c.txtDescricao.Text = "MENSALIDADE " & u
                                      c.txtValor.Text = "80,00"
                                      c.txtDocumento.Text = doc
                                      ' No date is set here, unlike the payable test, and the line
                                      ' is looked up straight after saving.
                                      c.btnGravar.PerformClick()
                                      c.dgvCr.CurrentCell = Linha(c.dgvCr, "Descricao", "MENSALIDADE " & u).Cells(0)
                                      Sessao.Clicar(c.dgvCr, True)
                                      c.btnReceber.PerformClick()
                                      Escolher(c.cmbBanco, "BANCO R" & u)
                                      c.cmbTDoc.SelectedItem = "RECEITAS " & u
                                      Escolher(c.cmbPlanCta, ref & " ")
                                      c.txtValRec.Text = "80,00"
                                      c.btnGravar.PerformClick()
                                      ' With ChkBaixada checked, the row found is the received
                                      ' line whose Recebido cell is asserted below.
                                      c.ChkBaixada.Checked = True
                                      recebidos = Linha(c.dgvCr, "Descricao", "MENSALIDADE " & u)
                                      ' the received list printed on the graphic printer
                                      Sessao.Responder(DialogResult.Yes) : Sessao.Responder(DialogResult.No)
                                      Dim antes = Sessao.PDFs()
                                      c.btnRecibo.PerformClick()
                                      impresso = Sessao.Impresso(antes)
                                      ' The slip text is taken through Sessao.Boleto with the
                                      ' form's btnGerarBoleto, after the receipt print.
                                      boleto = Sessao.Boleto(c.btnGerarBoleto)
                                  End Sub)
        ' The steps above run when this menu item opens ContasR, and everything they captured is
        ' asserted afterwards.
        p.ContasAReceberToolStripMenuItem.PerformClick()
        Assert.NotNull(recebidos)
        Assert.Equal(80D, CDec(recebidos.Cells("Recebido").Value))
        Assert.Matches("MENSALIDADE " & u, impresso)
        Assert.Contains(doc, impresso)
        Dim folha = Consulta("select credito, banco from FolhaCaixa where descricao like @d", New SqlParameter("@d", "%" & doc))
        Assert.Equal(80D, CDec(folha.Rows(0)("credito")))
        Assert.Equal(banco, CStr(folha.Rows(0)("banco")))
        ' The 1000 from NovoBanco plus the 80 received gives 1080.
        Assert.Equal(1080D, CDec(Consulta("select saldo from bancos where codigo = @c", New SqlParameter("@c", banco)).Rows(0)(0)))
        ' the slip printed from the issuing company, its account and the title of the ini files
        Dim cedente = IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "cedente.ini"))
        Dim titulos = IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "titulos.ini"))
        For Each campo In {"Nome", "Conta", "NumeroDocumento", "Sacado.NomeSacado", "ValorDocumento"}
            ' The multiline pattern needs the key at the start of a line, and the dot in
            ' "Sacado.NomeSacado" is escaped to match literally. The lazy value stops before an
            ' optional carriage return, so "Nome=X" gives X. Because the two files are joined, the
            ' first line holding the key wins.
            Dim valor = Text.RegularExpressions.Regex.Match(cedente & titulos, "(?m)^" & campo.Replace(".", "\.") & "=(.+?)\r?$").Groups(1).Value
            Assert.Contains(valor, boleto)
        Next
    End Sub

    <Fact>
    Public Sub ContasFiltramAsTeclasDoValor()
        Dim p = Sessao.Entrar()
        ' Collects each key char after the form's handler has run, three per form and six in all.
        Dim teclas As New List(Of Char)
        For Each nome In {"ContasP", "ContasR"}
            ' Both forms' steps are registered before any click. ContasP's steps run first because
            ' its menu item is clicked first.
            Sessao.AoAbrir(nome, Sub(f)
                            ' Controls.Find with true searches nested containers, so txtValor is
                            ' found wherever it sits on the form.
                            Dim valor = CType(f.Controls.Find("txtValor", True)(0), TextBox)
                            For Each t In {"."c, "a"c, "5"c}
                                Dim ev As New KeyPressEventArgs(t)
                                ' OnKeyPress is protected, so it is called by reflection. It
                                ' raises KeyPress, whose handler on the form may rewrite
                                ' ev.KeyChar, and the char is read back next.
                                GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(valor, {ev})
                                teclas.Add(ev.KeyChar)
                            Next
                        End Sub)
        Next
        p.ContasAPagarToolStripMenuItem.PerformClick()
        p.ContasAReceberToolStripMenuItem.PerformClick()
        ' A dot becomes the decimal comma, a letter is dropped, a digit passes.
        Assert.Equal({","c, ChrW(0), "5"c, ","c, ChrW(0), "5"c}, teclas.ToArray)
    End Sub

    <Fact>
    Public Sub FechamentoDeCaixaGeraOsCreditosDoDia()
        Dim p = Sessao.Entrar()
        ' Each closing test uses a day of its own, because the closing refuses a date that already
        ' has credits (see FechamentoRecusaCreditosJaGerados).
        Dim u = Unico(), dia = New Date(2025, 3, 11)
        ' Schedule "030 060" means two instalments, one 30 and one 60 days after the sale.
        Dim forma = NovaForma("CRED FEC " & u, NovoBanco("BANCO F" & u), "030 060")
        NovoCaixa(forma, 100D, dia, u)
        ' a schedule stored unpadded, as typed: one instalment in 30 days
        Dim curta = NovaForma("CRED CURTA " & u, NovoBanco("BANCO C" & u), "030")
        ' Replaces the padded schedule stored by NovaForma with the bare "030", so the closing is
        ' also checked against an unpadded string.
        Call New ClConBanco().ExecutaComando("update formapgto set credito = '030' where codigo = @f", New SqlParameter("@f", curta))
        ' Its document is u + 1, so the two cash lines differ.
        NovoCaixa(curta, 50D, dia, CStr(CLng(u) + 1))
        Dim total As String = ""
        Sessao.AoAbrir("FecCaixa", Sub(f)
                                       Dim c = CType(f, FecCaixa)
                                       ' Setting both ends of the period to the same day selects
                                       ' only that day's cash.
                                       c.dtpIni.Value = dia
                                       c.dtpData2.Value = dia
                                       total = c.lblTotCxF.Text
                                       ' btnCredito generates the day's credits, and its
                                       ' completion message is checked below.
                                       Sessao.Clicar(c.btnCredito)
                                   End Sub)
        p.FechamentoDeCaixaToolStripMenuItem.PerformClick()
        Assert.Contains("Processo Finalizado", Sessao.Mensagens)
        ' 100 less the 2 % fee, in two instalments.
        Dim cred = Consulta("select valor from creditos where formapgt = @f", New SqlParameter("@f", forma))
        Assert.Equal(2, cred.Rows.Count)
        ' 100 less the 2 % fee is 98, split into the two rows of "030 060".
        Assert.Equal(98D, cred.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("valor"))))
        ' The unpadded one-instalment schedule gives 50 less 2 %, which is 49.
        Assert.Equal(49D, CDec(Consulta("select sum(valor) from creditos where formapgt = @f", New SqlParameter("@f", curta)).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub FechamentoRecusaCreditosJaGerados()
        Dim p = Sessao.Entrar()
        Dim u = Unico(), dia = New Date(2025, 3, 12)
        Dim forma = NovaForma("CRED DUP " & u, NovoBanco("BANCO D" & u), "030")
        NovoCaixa(forma, 50D, dia, u)
        Sessao.AoAbrir("FecCaixa", Sub(f)
                                       Dim c = CType(f, FecCaixa)
                                       c.dtpIni.Value = dia
                                       c.dtpData2.Value = dia
                                       ' The second click on the same day is the one that gets
                                       ' refused.
                                       Sessao.Clicar(c.btnCredito)
                                       Sessao.Clicar(c.btnCredito)
                                   End Sub)
        p.FechamentoDeCaixaToolStripMenuItem.PerformClick()
        Assert.Contains("Não é possivel Realizar o Procedimento, pois ja existem Registros desta Data", Sessao.Mensagens)
        ' One credit remains, from the first click; the refused second click added none.
        Assert.Equal(1, Consulta("select valor from creditos where formapgt = @f", New SqlParameter("@f", forma)).Rows.Count)
    End Sub

    <Fact>
    Public Sub AcertoIncluiFormaDePagamentoNoCaixaDoDia()
        Dim p = Sessao.Entrar()
        Dim u = Unico(), dia = New Date(2025, 3, 13)
        Dim forma = NovaForma("ACERTO " & u, NovoBanco("BANCO A" & u), "030")
        Dim detalhe As DataGridViewRow = Nothing
        Sessao.AoAbrir("FecCaixa", Sub(f)
                                       Dim c = CType(f, FecCaixa)
                                       c.dtpIni.Value = dia
                                       c.dtpData2.Value = dia
                                       ' AcerCaixa's steps are registered inside FecCaixa's,
                                       ' before btnIncVal opens it. They pick the form, type 25,50
                                       ' and document u, and save.
                                       Sessao.AoAbrir("AcerCaixa", Sub(a)
                                                                       Dim x = CType(a, AcerCaixa)
                                                                       Escolher(x.cmbForma, "ACERTO " & u)
                                                                       x.txtValor.Text = "25,50"
                                                                       x.txtDocumento.Text = u
                                                                       x.btnGravar.PerformClick()
                                                                   End Sub)
                                       Sessao.Clicar(c.btnIncVal)
                                       ' The grid is read right after btnIncVal returns, and it
                                       ' already holds the new line.
                                       detalhe = Linha(c.dgv6, "Doc", u)
                                   End Sub)
        p.FechamentoDeCaixaToolStripMenuItem.PerformClick()
        ' FecCaixa shows the new line as soon as AcerCaixa closes.
        Assert.NotNull(detalhe)
        Assert.Equal(forma, CStr(detalhe.Cells("Cod").Value))
        ' The "25,50" typed comes back as 25.5.
        Assert.Equal(25.5D, CDec(detalhe.Cells("Valor").Value))
    End Sub

    <Fact>
    Public Sub AtuFPgtoTrocaAFormaDaLinhaDoCaixa()
        Dim p = Sessao.Entrar()
        Dim u = Unico(), dia = New Date(2025, 3, 14), banco = NovoBanco("BANCO T" & u)
        ' Both forms share one bank and schedule, so only the form code differs between them.
        Dim antiga = NovaForma("ANTIGA " & u, banco, "030"), nova = NovaForma("NOVA " & u, banco, "030")
        NovoCaixa(antiga, 40D, dia, u)
        Dim detalhe As DataGridViewRow = Nothing, foraDoPeriodo As New List(Of Boolean)
        Sessao.AoAbrir("FecCaixa", Sub(f)
                                       Dim c = CType(f, FecCaixa)
                                       c.dtpIni.Value = dia
                                       c.dtpData2.Value = dia
                                       ' a start after the day, or an end before it, leaves its line out
                                       c.dtpIni.Value = dia.AddDays(1) : foraDoPeriodo.Add(Linha(c.dgv6, "Doc", u) Is Nothing)
                                       ' Each end is set back to the day before the next check, so
                                       ' the line is in the grid again for the change below.
                                       c.dtpIni.Value = dia
                                       c.dtpData2.Value = dia.AddDays(-1) : foraDoPeriodo.Add(Linha(c.dgv6, "Doc", u) Is Nothing)
                                       c.dtpData2.Value = dia
                                       ' dgv6 is on TabPage2, which is selected before the line is
                                       ' made current.
                                       c.TabControl1.SelectedTab = c.TabPage2
                                       c.dgv6.CurrentCell = Linha(c.dgv6, "Doc", u).Cells(0)
                                       ' AtuFPgto's steps are registered before the grid click
                                       ' that opens it.
                                       Sessao.AoAbrir("AtuFPgto", Sub(a)
                                                                      Dim x = CType(a, AtuFPgto)
                                                                      Escolher(x.cmbForma, "NOVA " & u)
                                                                      x.btnGravar.PerformClick()
                                                                  End Sub)
                                       ' The grid click acts on the current line, and after
                                       ' AtuFPgto closes the line is read again with its new code.
                                       Sessao.Clicar(c.dgv6, True)
                                       detalhe = Linha(c.dgv6, "Doc", u)
                                   End Sub)
        p.FechamentoDeCaixaToolStripMenuItem.PerformClick()
        Assert.Equal({True, True}, foraDoPeriodo.ToArray)
        Assert.Equal(nova, CStr(detalhe.Cells("Cod").Value))
        Dim cx = Consulta("select formapgt, valor from caixa where documento = @d", New SqlParameter("@d", u))
        Assert.Equal(nova, CStr(cx.Rows(0)("formapgt")))
        ' Only formapgt changes; the value stays 40.
        Assert.Equal(40D, CDec(cx.Rows(0)("valor")))
    End Sub

    <Fact>
    Public Sub LancCreditosGeraOsCreditosDoPeriodo()
        Dim p = Sessao.Entrar()
        ' Another day of its own, 8 April 2025, as in the other closing tests.
        Dim u = Unico(), dia = New Date(2025, 4, 8)
        Dim forma = NovaForma("LANC " & u, NovoBanco("BANCO L" & u), "030")
        ' one cash line; generating again for the period, which now has its credit, is refused
        NovoCaixa(forma, 100D, dia, u)
        ' the cash line is listed from its day on, and not in a period ending the day before
        Dim listado As New List(Of Boolean)
        Sessao.AoAbrir("LancCreditos", Sub(f)
                                           Dim c = CType(f, LancCreditos)
                                           c.dtpInicio.Value = dia
                                           listado.Add(Linha(c.dgv, "Doc", u) IsNot Nothing)
                                           ' An end before the day drops the line, and the end is
                                           ' put back before generating.
                                           c.dtpFinal.Value = dia.AddDays(-1)
                                           listado.Add(Linha(c.dgv, "Doc", u) IsNot Nothing)
                                           c.dtpFinal.Value = dia
                                           ' The first Gerar makes the credit. The second, on the
                                           ' same period, meets that credit and is refused.
                                           c.btnGerar.PerformClick()
                                           c.btnGerar.PerformClick()
                                       End Sub)
        p.CreditoDeFechamentoDeCaixaToolStripMenuItem.PerformClick()
        Assert.Equal({True, False}, listado.ToArray)
        Assert.Contains("Processo Finalizado", Sessao.Mensagens)
        Assert.Contains("Ja existem Créditos para este período", Sessao.Mensagens)
        Dim cred = Consulta("select valor from creditos where formapgt = @f", New SqlParameter("@f", forma))
        ' One instalment of 100 less 2 % gives 98.
        Assert.Equal(98D, cred.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("valor"))))
    End Sub

    <Fact>
    Public Sub CreditosExcluiUmCreditoDoDia()
        Dim p = Sessao.Entrar()
        Dim u = Unico(), dia = New Date(2025, 4, 9)
        Dim forma = NovaForma("EXC " & u, NovoBanco("BANCO E" & u), "030")
        ' the day's credit of unit 1 (listed first), and the one to delete, of another store
        Dim loja = Sessao.Loja("LOJA C" & u)
        ' The unit 1 credit gets document u + 1 and the store's gets u, so the two are told apart
        ' by Documento.
        Dim matriz = CStr(CLng(u) + 1), naMatriz = False
        For Each unidade In {"1", loja}
            ' Both credits are for the sale day 09/04/2025, the day set below, and credit 33 on
            ' 09/05/2025.
            Dim v As New ClnVendas With {.Data = "09/04/2025", .DataCred = "09/05/2025", .ValorCred = "33", .NumPedido = If(unidade = "1", matriz, u), .formapgto = forma, .valor = "33", .Empresa = unidade}
            v.GravarCredito()
        Next
        Sessao.AoAbrir("Creditos", Sub(f)
                                       Dim c = CType(f, Creditos)
                                       c.dtpData.Value = dia
                                       ' This is read before a store is picked, when the grid
                                       ' lists unit 1's credit.
                                       naMatriz = Linha(c.dgv, "Documento", matriz) IsNot Nothing
                                       ' Picking the store changes the grid to its credit, which
                                       ' is made current and deleted.
                                       Escolher(c.cmbEmpresa, "LOJA C" & u)
                                       c.dgv.CurrentCell = Linha(c.dgv, "Documento", u).Cells(0)
                                       c.btnExcluir.PerformClick()
                                   End Sub)
        p.ExclusãoDeCreditoDeLançamentoToolStripMenuItem.PerformClick()
        Assert.True(naMatriz)
        Assert.Contains("Registro excluído com sucesso", Sessao.Mensagens)
        ' No credit with document u remains; the unit 1 credit plays no part in this check.
        Assert.Equal(0, Consulta("select sequencia from creditos where documento = @d", New SqlParameter("@d", u)).Rows.Count)
    End Sub

    <Fact>
    Public Sub PrevFinanceiraMostraOsCreditosFuturosDoBanco()
        Dim p = Sessao.Entrar()
        Dim u = Unico(), banco = "BANCO V" & u
        Dim forma = NovaForma("PREV " & u, NovoBanco(banco), "030")
        ' Two credits of 70 and 30 from the same sale, both on 10/07/2025, adding up to 100.
        For Each v In {"70", "30"}
            Dim c As New ClnVendas With {.Data = "10/06/2025", .DataCred = "10/07/2025", .ValorCred = v, .NumPedido = u, .formapgto = forma, .valor = v, .Empresa = "1"}
            c.GravarCredito()
        Next
        Dim futuro As String = "", mes As String = ""
        Sessao.AoAbrir("PrevFinanceira", Sub(f)
                                             Dim c = CType(f, PrevFinanceira)
                                             Escolher(c.cmbBanco, banco)
                                             ' From 30 June, both July credits of this bank are
                                             ' ahead, so lblTotal1 must show 100,00.
                                             c.dtpData.Value = New Date(2025, 6, 30)
                                             futuro = c.lblTotal1.Text
                                             ' With the month and year set, cmbTipo at index 1 and
                                             ' this form picked, lblTotal2 must also reach 100,00.
                                             c.cmbMes.SelectedIndex = 6 : Escolher(c.cmbAno, "2025")
                                             c.cmbTipo.SelectedIndex = 1
                                             Escolher(c.cmbForma, "PREV " & u)
                                             mes = c.lblTotal2.Text
                                         End Sub)
        p.RelatorioDeCreditosFuturosCartõesToolStripMenuItem.PerformClick()
        Assert.Equal("100,00", futuro)
        Assert.Equal("100,00", mes)
    End Sub

    <Fact>
    Public Sub FolhaCaixaAbreOMesLancaECalculaOSaldo()
        Dim p = Sessao.Entrar()
        Dim u = Unico(), banco = "BANCO S" & u
        NovoBanco(banco)
        Dim saldos As New List(Of Decimal), saldo As String = ""
        Sessao.AoAbrir("FolhaCaixa", Sub(f)
                                         Dim c = CType(f, FolhaCaixa)
                                         Escolher(c.cmbBanco, banco)
                                         ' Opening the month adds a first row whose Saldo is 0, as
                                         ' the first expected value shows; the bank's stored 1000
                                         ' is not carried into it.
                                         c.btnAbrir.PerformClick()
                                         c.txtDescricao.Text = "DEPOSITO" : c.txtCredito.Text = "100,00"
                                         c.btnLancar.PerformClick()
                                         c.txtDescricao.Text = "TARIFA" : c.txtDebito.Text = "30,00"
                                         ' Saldo runs row by row: 0, then 0 + 100 = 100, then 100
                                         ' - 30 = 70. lblSaldo shows the last of these.
                                         c.btnLancar.PerformClick()
                                         saldos.AddRange(c.dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CDec(r.Cells("Saldo").Value)))
                                         saldo = c.lblSaldo.Text
                                     End Sub)
        p.FolhaCaixaToolStripMenuItem.PerformClick()
        Assert.Equal({0D, 100D, 70D}, saldos.ToArray)
        Assert.Equal("70,00", saldo)
    End Sub

    <Fact>
    Public Sub FolhaCaixaAlteraEExcluiLancamento()
        Dim p = Sessao.Entrar()
        Dim u = Unico(), banco = "BANCO X" & u
        NovoBanco(banco)
        Dim depois As String = "", fim As String = "", linhas As Integer
        Sessao.AoAbrir("FolhaCaixa", Sub(f)
                                         Dim c = CType(f, FolhaCaixa)
                                         Escolher(c.cmbBanco, banco)
                                         ' No month is opened here, so the two entries alone make
                                         ' up the sheet: 100 in and 10 out, a balance of 90.
                                         c.txtDescricao.Text = "DEPOSITO" : c.txtCredito.Text = "100,00"
                                         c.btnLancar.PerformClick()
                                         c.txtDescricao.Text = "SAQUE" : c.txtDebito.Text = "10,00"
                                         c.btnLancar.PerformClick()
                                         c.dgv.CurrentCell = Linha(c.dgv, "Descricao", "DEPOSITO").Cells(0)
                                         Sessao.Clicar(c.dgv, True)
                                         c.txtCredito.Text = "120,00"
                                         ' Changing the deposit to 120 gives 120 - 10 = 110.
                                         c.btnAlterar.PerformClick()
                                         depois = c.lblSaldo.Text
                                         c.dgv.CurrentCell = Linha(c.dgv, "Descricao", "SAQUE").Cells(0)
                                         Sessao.Clicar(c.dgv, True)
                                         ' Deleting the withdrawal leaves only the deposit, so the
                                         ' balance is 120 with one row.
                                         c.btnExcluir.PerformClick()
                                         fim = c.lblSaldo.Text
                                         linhas = c.dgv.RowCount
                                     End Sub)
        p.FolhaCaixaToolStripMenuItem.PerformClick()
        Assert.Equal("110,00", depois)
        Assert.Equal("120,00", fim)
        Assert.Equal(1, linhas)
    End Sub

    <Fact>
    Public Sub FolhaCaixaTrazOsTotaisDoDia()
        Dim p = Sessao.Entrar()
        Dim u = Unico(), banco = "BANCO Y" & u
        ' With schedule "002", a sale made two days back is credited today.
        Dim forma = NovaForma("TOT " & u, NovoBanco(banco), "002")
        ' Dates go to ClnVendas as dd/MM/yyyy text, with the credit falling today, the day
        ' btnTotDia totals.
        Dim v As New ClnVendas With {.Data = Format(Date.Today.AddDays(-2), "dd/MM/yyyy"), .DataCred = Format(Date.Today, "dd/MM/yyyy"), .ValorCred = "45", .NumPedido = u, .formapgto = forma, .valor = "45", .Empresa = "1"}
        v.GravarCredito()
        Dim credito As String = ""
        Sessao.AoAbrir("FolhaCaixa", Sub(f)
                                         Dim c = CType(f, FolhaCaixa)
                                         Escolher(c.cmbBanco, banco)
                                         ' btnTotDia puts the day's credits for the picked bank
                                         ' into txtCredito, here the 45 above shown as "45,00".
                                         c.btnTotDia.PerformClick()
                                         credito = c.txtCredito.Text
                                     End Sub)
        p.FolhaCaixaToolStripMenuItem.PerformClick()
        Assert.Equal("45,00", credito)
    End Sub

    <Fact>
    Public Sub MapaFinanceMostraOMesDoAno()
        Dim p = Sessao.Entrar()
        ' The year 2021 keeps this month apart from the other tests' days.
        Dim u = Unico(), dia = New Date(2021, 3, 10)
        Dim forma = NovaForma("MAPA " & u, NovoBanco("BANCO M" & u), "030")
        ' Cash of 300 on 10 March 2021, expected in the first column.
        NovoCaixa(forma, 300D, dia, u)
        Dim v As New ClnVendas With {.Data = "10/03/2021", .DataCred = "15/03/2021", .ValorCred = "120", .NumPedido = u, .formapgto = forma, .valor = "120", .Empresa = "1"}
        ' A credit of 120 on 15 March, expected in the second column.
        v.GravarCredito()
        ' Two payables, 80 dated 5 March and 50 dated 1 March, both saved open with controle "A".
        For Each cp In {New ClnContas With {.Data = "05/03/2021", .Valor = "80", .Controle = "A", .ValorPg = "0", .DataPg = "05/03/2021"},
                       New ClnContas With {.Data = "01/03/2021", .Valor = "50", .Controle = "A", .ValorPg = "0", .DataPg = "01/03/2021"}}
            cp.Sequencia = "0" : cp.Descricao = "MAPA " & u : cp.Codigo = "0" : cp.Obs = "" : cp.Documento = u : cp.TipoDoc = "NF" : cp.Empresa = "1" : cp.Referencia = ""
            cp.GravarPg()
        Next
        ' The second one paid, as ContasP's Pagar saves it.
        Dim pago As New ClnContas With {.Data = "01/03/2021", .Valor = "50", .Controle = "P", .ValorPg = "50", .DataPg = "20/03/2021", .Descricao = "MAPA " & u, .Obs = "", .Documento = u, .TipoDoc = "NF", .Empresa = "1", .Referencia = ""}
        ' The 50 bill's sequence is found by description and value, and AlterarPg then rewrites
        ' that bill as paid on 20 March.
        pago.Sequencia = CStr(Consulta("select sequencia from contasp where descricao = @d and valor = 50", New SqlParameter("@d", "MAPA " & u)).Rows(0)(0))
        pago.AlterarPg()
        Dim marco As DataGridViewRow = Nothing
        Sessao.AoAbrir("MapaFinance", Sub(f)
                                          Dim c = CType(f, MapaFinance)
                                          Escolher(c.cmbAno, "2021")
                                          Escolher(c.cmbEmpresa, "MATRIZ")
                                          ' The rows run from January, so index 2 is March, which
                                          ' the first cell confirms.
                                          marco = c.dgv.Rows(2)
                                      End Sub)
        p.MapaDeContasToolStripMenuItem.PerformClick()
        Assert.Equal("Março", CStr(marco.Cells(0).Value))
        ' Columns 1 to 4 hold the cash of 300, the credit of 120, the open payable of 80 and the
        ' paid bill of 50.
        Assert.Equal({300D, 120D, 80D, 50D}, Enumerable.Range(1, 4).Select(Function(i) CDec(marco.Cells(i).Value)).ToArray)
    End Sub

    <Fact>
    Public Sub PlanoDeContasIncluiUmaConta()
        Dim p = Sessao.Entrar()
        Dim u = Unico()
        ' a new account in a group the plan already has (the list offers only those)
        NovoPlano("GRUPO " & u, "6." & u.Substring(0, 4), "D")
        Dim conta As DataGridViewRow = Nothing, grupoLivre = False
        Sessao.AoAbrir("PlanCta", Sub(f)
                                      Dim c = CType(f, PlanCta)
                                      c.btnIncluir.PerformClick()
                                      ' saved on the blank first group, it is refused and the group can be picked
                                      c.cmbTDoc.SelectedIndex = 0
                                      c.txtClassifica.Text = "CONTA " & u
                                      c.btnGravar.PerformClick()
                                      ' After the refusal both combos stay enabled, so the entry
                                      ' can be completed.
                                      grupoLivre = c.cmbTDoc.Enabled AndAlso c.cmbTImp2.Enabled
                                      ' FindStringExact picks the group by its full text.
                                      c.cmbTDoc.SelectedIndex = c.cmbTDoc.FindStringExact("GRUPO " & u)
                                      ' The new account gets its own reference, "7." plus the same
                                      ' four digits.
                                      c.txtReferencia.Text = "7." & u.Substring(0, 4)
                                      c.txtClassifica.Text = "CONTA " & u
                                      c.cmbTImp2.SelectedIndex = 0
                                      c.btnGravar.PerformClick()
                                      ' The row is found by the formatted value of any cell, since
                                      ' no column of dgv2 is addressed by name here.
                                      conta = c.dgv2.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) r.Cells.Cast(Of DataGridViewCell).Any(Function(x) CStr(x.FormattedValue) = "CONTA " & u))
                                  End Sub)
        p.PlanoDeContasToolStripMenuItem.PerformClick()
        Assert.Contains("Existem Campos em Branco", Sessao.Mensagens)
        Assert.True(grupoLivre)
        Assert.NotNull(conta)
        ' Exactly one row is expected, because the refused first save wrote nothing.
        Assert.Equal(1, Consulta("select sequencia from CentrodeCusto where classificacao = @c", New SqlParameter("@c", "CONTA " & u)).Rows.Count)
    End Sub

    <Fact>
    Public Sub EstatisticaFinanceiraProjetaOMes()
        Dim p = Sessao.Entrar()
        Dim u = Unico()
        Dim forma = NovaForma("ESTA " & u, NovoBanco("BANCO Z" & u), "030")
        ' The 500 is dated the first of this month, so it falls in the month even when the test
        ' runs on day 1.
        NovoCaixa(forma, 500D, New Date(Date.Today.Year, Date.Today.Month, 1), u)
        Dim valor, previsao, dias, total As Double, formatado = ""
        Sessao.AoAbrir("EstaFinanc", Sub(f)
                                         Dim c = CType(f, EstaFinanc)
                                         c.btnAtualizar.PerformClick()
                                         Dim r = Linha(c.dgv, "Loja", "MATRIZ")
                                         ' Column 2 holds the month's value and column 3 its
                                         ' projection.
                                         valor = CDbl(r.Cells(2).Value) : previsao = CDbl(r.Cells(3).Value)
                                         formatado = CStr(r.Cells(2).FormattedValue)
                                         ' The effective days and the total days come from the two
                                         ' labels.
                                         dias = CDbl(c.lblDiasEfet.Text) : total = CDbl(c.lblTotDias.Text)
                                     End Sub)
        p.EstatisticasFinanceiraToolStripMenuItem.PerformClick()
        Assert.True(valor >= 500)
        ' The value cell is formatted as currency with two decimals.
        Assert.Equal(FormatCurrency(valor, 2), formatado)
        ' The projection is the average per effective day times the total days: 600 over 10 of 30
        ' days gives 600 / 10 * 30 = 1800. The comparison uses 2 decimal places.
        Assert.Equal(valor / dias * total, previsao, 2)
    End Sub

    <Fact>
    Public Sub AutorizacaoDePagamentoRegistradaEDesfeita()
        Dim p = Sessao.Entrar()
        ' A document registered by the stores' program, on a day later than any other test uses.
        Dim u = Unico(), dia = New Date(2031, 1, 2)
        ' The document has value 300, calculated value 310 and two instalments of 155.5, with no
        ' authorising user or number yet.
        Call New ClConBanco().ExecutaComando("insert into Documentos (Nome, registro, documento, proposta, valororig, valorcalc, parcela, qtdpar, usuarioreg, usuarioaut, numautorizacao) values (@n, @d, @u, @u, 300, 310, 155.5, 2, 'loja', '', '')",
            New SqlParameter("@n", "CLIENTE " & u), New SqlParameter("@d", dia), New SqlParameter("@u", u))
        ' The sequence is read back by document number and used to find the authorisation and the
        ' TabExc row.
        Dim seq = CStr(Consulta("select sequencia from Documentos where documento = @u", New SqlParameter("@u", u)).Rows(0)(0))
        Dim parcela = "", autorizacao = "", depois = 0, diaSeguinte = -1
        Sessao.AoAbrir("AutPagmentos", Sub(f)
                                           Dim c = CType(f, AutPagmentos)
                                           c.dtpData.Value = dia
                                           c.dgvProposta.CurrentCell = Linha(c.dgvProposta, "Nome", "CLIENTE " & u).Cells(0)
                                           ' Clicking the line fills lblParcela from the document,
                                           ' giving 2 instalments of 155,50.
                                           Sessao.Clicar(c.dgvProposta)
                                           parcela = c.lblParcela.Text
                                           ' The same line is authorised here and the
                                           ' authorisation is undone two steps later.
                                           c.btnAutoriza.PerformClick()
                                           ' The label holds "Autorização.." followed by the
                                           ' sequence and the unpadded day, month and year.
                                           ' Sequence 42 on 5 March 2025 gives
                                           ' "Autorização..42532025", followed by the time.
                                           autorizacao = c.lblNAut.Text
                                           c.btnDesautorizar.PerformClick()
                                           ' The document is still listed after the undo.
                                           depois = c.dgvProposta.RowCount
                                           ' the list starts at the picked day
                                           c.dtpData.Value = dia.AddDays(1)
                                           diaSeguinte = c.dgvProposta.RowCount
                                       End Sub)
        p.AutorizacoesDePagamentoToolStripMenuItem.PerformClick()
        Assert.Equal("Num Parcelas.. 2 no Valor de 155,50", parcela)
        ' The number starts with the document's sequence and ends with today's date and time.
        Assert.StartsWith("Autorização.." & seq & Date.Now.Day & Date.Now.Month & Date.Now.Year, autorizacao)
        Assert.Equal(1, depois)
        Assert.Equal(0, diaSeguinte)
        Dim d = Consulta("select numautorizacao, usuarioaut from Documentos where sequencia = @s", New SqlParameter("@s", seq)).Rows(0)
        Assert.Equal("", CStr(d("numautorizacao")))
        ' After the undo, numautorizacao is empty while usuarioaut holds "admin".
        Assert.Equal("admin", CStr(d("usuarioaut")))
        ' The undo leaves exactly one TabExc row whose observation names the sequence.
        Assert.Equal(1, Consulta("select data from TabExc where observacao = @o", New SqlParameter("@o", "Cancelado Autorização de Pgto " & seq)).Rows.Count)
    End Sub

End Class
