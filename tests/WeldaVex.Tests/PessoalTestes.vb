Imports System.Data.SqlClient
Imports System.Reflection
Imports WeldaVex

''' <summary>
''' Dpto Pessoal: employees, transport vouchers, payroll, vacation/exam schedule and the hour
''' bank, each opened from Principal's menu.
''' </summary>
<Collection("Programa")>
Public Class PessoalTestes
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Leaves the session after each test so that forms opened by one test do not reach the
        ' next.
        Sessao.Sair()
    End Sub

    ''' <summary>
    ''' The value is computed once per test run. It gives each test's names a suffix of up to six
    ''' digits, so reruns against the same database do not find earlier rows with the same name.
    ''' </summary>
    Private Shared ReadOnly Unico As String = (DateTime.Now.Ticks Mod 1000000).ToString

    ''' <summary>Makes the row whose column holds the value the current row; Nothing when absent.</summary>
    Private Shared Function Linha(ByVal dgv As DataGridView, ByVal coluna As String, ByVal valor As String) As DataGridViewRow
        ' Only the first matching row is used. Cell values are trimmed before the comparison, and
        ' a cell with no value makes ToString throw.
        For Each r As DataGridViewRow In dgv.Rows
            If Trim(r.Cells(coluna).Value.ToString) = valor Then
                dgv.CurrentCell = r.Cells(0)
                Return r
            End If
        Next
        Return Nothing
    End Function

    Private Shared Function Consulta(ByVal sql As String, ByVal ParamArray p() As SqlParameter) As DataTable
        ' Only the first table is returned. A command that returns no table would throw here.
        Return New ClConBanco().RetornaDataSet(sql, p).Tables(0)
    End Function

    ''' <summary>A registered active employee of unit 1 (or the unit given), written by the program's data class.</summary>
    Private Shared Function NovoFuncionario(ByVal nome As String, ByVal registro As Date, ByVal ferias As Date, ByVal exame As Date, Optional ByVal tipovt As String = "", Optional ByVal empresa As String = "1") As String
        Dim f As New clnFuncionarios
        With f
            .Nome = nome : .Empresa = empresa : .Estatus = "A" : .Controle = "R" : .Cargo = "VENDEDOR" : .Salario = "1500.00"
            .Registro = Format(registro, "dd/MM/yyyy") : .Ferias = Format(ferias, "dd/MM/yyyy") : .Exame = Format(exame, "dd/MM/yyyy")
            ' Transport vouchers are set to "S" only when a voucher code is given, and "N"
            ' otherwise.
            .ValeTransp = If(tipovt = "", "N", "S") : .TipoVt = tipovt
            .Gravar()
        End With
        ' The code is found by name, which works because every caller's name carries the Unico
        ' suffix.
        Return Consulta("select cod_fun from Funcionario where nome = @n", New SqlParameter("@n", nome)).Rows(0)(0).ToString
    End Function

    Private Shared Function NovoVale(ByVal nome As String) As String
        Dim f As New clnFuncionarios With {.Nome = nome, .Valor = "4.40"}
        f.GravarVt()
        ' As in NovoFuncionario, the code is read back by the unique name.
        Return Consulta("select cod_vt from ValeTransp where nome = @n", New SqlParameter("@n", nome)).Rows(0)(0).ToString
    End Function

    <Fact>
    Public Sub FuncionarioCadastradoAlteradoEExcluido()
        Dim p = Sessao.Entrar()
        Dim vt = NovoVale("VT FUNC " & Unico)
        Dim nome = "ANA CADASTRO " & Unico
        p.FuncionariosToolStripMenuItem.PerformClick()
        Dim f = Sessao.Forms.Funcionarios
        f.btnNovo.PerformClick()
        f.txtNome.Text = nome
        f.txtCpf.Text = "123.456.789-09"
        f.txtCargo.Text = "Vendedor"
        f.txtRegistro.Text = "01/02/2026"
        f.txtSalario.Text = "1.234,56"
        f.cmbValeTransp.Text = "S"
        ' The voucher item begins with its code followed by a space, so a code such as 1 does not
        ' match an item for 12.
        f.cmbTipoVt.SelectedIndex = f.cmbTipoVt.Items.Cast(Of String).ToList.FindIndex(Function(i) i.StartsWith(vt & " "))
        f.btnGravar.PerformClick()
        Dim r = Consulta("select * from Funcionario where nome = @n", New SqlParameter("@n", nome)).Rows(0)
        Assert.Equal(1234.56D, CDec(r("salario")))
        Assert.Equal(vt, r("tipovt").ToString)
        Assert.Equal("1", r("empresa").ToString)
        ' The typed date is read as day/month/year, so "01/02/2026" is 1 February.
        Assert.Equal(New Date(2026, 2, 1), CDate(r("registro")))

        ' Edit: the grid click loads the whole record, so Alterar keeps the fields not touched.
        f.txtNomes.Text = nome
        Assert.NotNull(Linha(f.dgv, "Nome", nome))
        Sessao.Clicar(f.dgv)
        f.btnAlterar.PerformClick()
        f.txtCargo.Text = "Gerente"
        f.btnGravar.PerformClick()
        r = Consulta("select * from Funcionario where nome = @n", New SqlParameter("@n", nome)).Rows(0)
        ' The cargo typed as "Gerente" is stored in upper case.
        Assert.Equal("GERENTE", r("cargo").ToString)
        Assert.Equal("123.456.789-09", r("cpf").ToString)
        Assert.Equal(1234.56D, CDec(r("salario")))
        Assert.Equal(vt, r("tipovt").ToString)

        ' The confirmation is answered with its first button, Yes.
        f.btnExcluir.PerformClick()
        Assert.Equal(0, Consulta("select * from Funcionario where nome = @n", New SqlParameter("@n", nome)).Rows.Count)
        Assert.Contains("Registro excluído com sucesso", Sessao.Mensagens)
    End Sub

    <Fact>
    Public Sub FuncionarioSemNomeOuSemAdmissaoERecusado()
        Dim p = Sessao.Entrar()
        p.FuncionariosToolStripMenuItem.PerformClick()
        Dim f = Sessao.Forms.Funcionarios
        f.btnNovo.PerformClick()
        ' Saving an empty form must be refused with the name message before anything is written.
        f.btnGravar.PerformClick()
        Assert.Contains("Digite o Nome do Funcionário", Sessao.Mensagens)
        f.txtNome.Text = "SEM ADMISSAO " & Unico
        f.txtRegistro.Text = "31/02/2026"
        f.btnGravar.PerformClick()
        Assert.Contains("Data de Admissão inválida", Sessao.Mensagens)
        Assert.Equal(0, Consulta("select * from Funcionario where nome like @n", New SqlParameter("@n", "SEM ADMISSAO%")).Rows.Count)
    End Sub

    <Fact>
    Public Sub ValeTransporteCriadoMostraQuemUsaEExcluido()
        Dim p = Sessao.Entrar()
        Dim nome = "VT ONIBUS " & Unico
        p.ValeTransportesToolStripMenuItem.PerformClick()
        Dim f = Sessao.Forms.ValeTransporte
        f.btnNovo.PerformClick()
        f.txtNome.Text = nome
        ' "4,25" uses a comma as the decimal mark and is stored as 4.25.
        f.txtValor.Text = "4,25"
        f.btnGravar.PerformClick()
        Dim vale = Consulta("select cod_vt, valor from ValeTransp where nome = @n", New SqlParameter("@n", nome)).Rows(0)
        Assert.Equal(4.25D, CDec(vale("valor")))

        Dim func = "BETO VALE " & Unico
        ' The employee is linked to the new voucher by its code, so the voucher's list of users
        ' shows this employee.
        NovoFuncionario(func, Today, Today, Today, vale("cod_vt").ToString)
        Assert.NotNull(Linha(f.dgv, "Nome", nome))
        Sessao.Clicar(f.dgv)
        Assert.Equal(nome, f.txtNome.Text)
        Assert.Equal(func, f.dgvFunc.Rows(0).Cells("Nome").Value.ToString)

        f.btnAlterar.PerformClick()
        f.txtValor.Text = "5,10"
        f.btnGravar.PerformClick()
        Assert.Equal(5.1D, CDec(Consulta("select valor from ValeTransp where nome = @n", New SqlParameter("@n", nome)).Rows(0)(0)))

        f.btnExcluir.PerformClick()
        Assert.Contains(Sessao.Mensagens, Function(m) m.Contains(nome) AndAlso m.Contains("(1 funcionário(s) utilizam)"))
        Assert.Equal(0, Consulta("select * from ValeTransp where nome = @n", New SqlParameter("@n", nome)).Rows.Count)
    End Sub

    ''' <summary>Pays one ContasFun line, as the stores' import writes them, through ClnContas.</summary>
    Private Shared Sub Lancamento(ByVal cod As String, ByVal data As Date, ByVal descricao As String, ByVal tipo As String, ByVal valor As String)
        Dim c As New ClnContas
        With c
            ' Payment date and amount equal the entry's own, so each line is recorded as fully
            ' paid on its day.
            .Data = Format(data, "dd/MM/yyyy") : .DataPg = .Data : .Codigo = cod : .Valor = valor : .ValorPg = valor
            .Descricao = descricao : .Tipo = tipo : .Controle = "P" : .Comissao = "0" : .Empresa = "1"
            .banco = "0" : .Documento = "0" : .TipoDoc = "" : .Sequencia = "0"
            .GravarFun()
        End With
    End Sub

    <Fact>
    Public Sub FolhaMostraLancamentosESomasDoFuncionario()
        Dim p = Sessao.Entrar()
        Dim nome = "CARLA FOLHA " & Unico
        ' The admission, vacation and exam dates are all a year before the March entries, so only
        ' the payroll matters here.
        Dim cod = NovoFuncionario(nome, New Date(2025, 1, 10), New Date(2025, 1, 10), New Date(2025, 1, 10))
        Dim dia = New Date(2026, 3, 10)
        Lancamento(cod, dia, "SALÁRIO", "C", "1500.00")
        Lancamento(cod, dia, "VENDAS", "C", "300.00")
        Lancamento(cod, dia, "INSS", "D", "120.00")
        Lancamento(cod, dia, "1A PARCELA 13O SAL", "C", "750.00")
        ' This April entry lies outside the March period set in the handler, so it must not appear
        ' in the March list.
        Lancamento(cod, New Date(2026, 4, 10), "SALÁRIO", "C", "1600.00")

        Dim linhas As New List(Of String), liquido = "", salario = "", vendas = "", geral = False
        Dim parcela = "", linhas13 As New List(Of String)
        Sessao.AoAbrir("FolhaPgto", Sub(x)
                                        Dim f = DirectCast(x, FolhaPgto)
                                        f.cmbEmpresa.SelectedIndex = 0
                                        f.dtpIni.Value = New Date(2026, 3, 1)
                                        f.dtpFin.Value = New Date(2026, 3, 31)
                                        Linha(f.dgvFunc, "Nome", nome)
                                        Sessao.Clicar(f.dgvFunc)
                                        For Each r As DataGridViewRow In f.dgvCalc.Rows
                                            ' Cells 0, 1 and 3 give description, type and value.
                                            ' Values come back formatted with a comma, as in
                                            ' "120,00".
                                            linhas.Add(r.Cells(0).Value & "|" & r.Cells(1).Value & "|" & r.Cells(3).Value)
                                        Next
                                        liquido = f.lblLiquido.Text : salario = f.lblSalario.Text : vendas = f.lblVendas.Text
                                        geral = f.dgvGeral.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Cells("Nome").Value.ToString = nome)
                                        ' Checking the 13th option reloads the calculation grid
                                        ' with the 13th view, so the next loop reads a different
                                        ' list.
                                        f.rdb13.Checked = True
                                        For Each r As DataGridViewRow In f.dgvCalc.Rows
                                            linhas13.Add(r.Cells(0).Value.ToString)
                                        Next
                                        parcela = f.lblParcela.Text
                                        f.Close()
                                    End Sub)
        p.FolhaDePagamentoToolStripMenuItem.PerformClick()
        ' March only: the April salary stays out; the 13th line is left to the 13th lists.
        Assert.Equal({"INSS|D|120,00", "SALÁRIO|C|1500,00", "VENDAS|C|300,00"}, linhas.OrderBy(Function(l) l).ToArray)
        ' The net is 1500 + 300 − 120 = 1680. The 13th installment and the April salary are not
        ' included.
        Assert.Equal(FormatCurrency(1680), liquido)
        Assert.Equal(FormatCurrency(1500), salario)
        Assert.Equal(FormatCurrency(300), vendas)
        Assert.True(geral)
        ' The 13th view lists the installment and VENDAS, but not SALÁRIO or INSS.
        Assert.Equal({"1A PARCELA 13O SAL", "VENDAS"}, linhas13.OrderBy(Function(l) l).ToArray)
        Assert.Equal(FormatCurrency(750), parcela)
    End Sub

    <Fact>
    Public Sub FeriasEExamesListamOQueVence()
        Dim p = Sessao.Entrar()
        Dim nome = "DORA AGENDA " & Unico
        ' Admission was 30 days ago, last vacation 360 days ago and last exam 350 days ago. The
        ' expected dates below follow from these.
        NovoFuncionario(nome, Today.AddDays(-30), Today.AddDays(-360), Today.AddDays(-350))
        Dim exp As DataGridViewRow = Nothing, fer As DataGridViewRow = Nothing, exa As DataGridViewRow = Nothing, bienal = -1, codigo = ""
        Sessao.AoAbrir("FeriasExames", Sub(x)
                                           Dim f = DirectCast(x, FeriasExames)
                                           f.txtNome.Text = nome
                                           exp = Linha(f.dgvExp, "Nome", nome)
                                           fer = Linha(f.dgvFerias, "Nome", nome)
                                           exa = Linha(f.dgvExame, "Nome", nome)
                                           bienal = f.dgvExame2.Rows.Count
                                           ' FormattedValue is read inside the handler, while the
                                           ' form is still open, so it can be compared with the
                                           ' raw Value afterwards.
                                           codigo = CStr(fer.Cells("Codigo").FormattedValue)
                                           f.Close()
                                       End Sub)
        p.ProgramaçãoDeFériasEExâmesMédicosToolStripMenuItem.PerformClick()
        ' −30 + 44 = 14 days from today, so the first period ends 44 days after admission. The
        ' second ends 89 days after admission: −30 + 89 = 59.
        Assert.Equal(Today.AddDays(14), CDate(exp.Cells("_1_Exp").Value))
        Assert.Equal(Today.AddDays(59), CDate(exp.Cells("_2_Exp").Value))
        ' −360 + 365 = 5, so the vacation is due one year after the last one.
        Assert.Equal(Today.AddDays(5), CDate(fer.Cells("Ferias").Value))
        ' the employee's code shows as the code
        Assert.Equal(CStr(fer.Cells("Codigo").Value), codigo)
        ' −350 + 365 = 15, so the exam is due one year after the last one.
        Assert.Equal(Today.AddDays(15), CDate(exa.Cells("Prox").Value))
        ' The two-yearly exam is not due yet.
        Assert.Equal(0, bienal)
    End Sub

    Private Shared Function NovoPonto(ByVal cod As String, ByVal dia As Date) As String
        ' The stores' program writes the punches; here they are written directly.
        Call New ClConBanco().ExecutaComando("insert into BcoHoras (Data, Codigo, horent, minent, horient, minient, HorISai, MinISai, horsai, minsai, Classificacao, estatus) values (@d, @c, 8, 0, 12, 0, 13, 0, 17, 30, 'NORMAL', '')",
            New SqlParameter("@d", dia), New SqlParameter("@c", CInt(cod)))
        ' The punch just inserted is taken to be the one with the highest Sequencia for the
        ' employee.
        Return Consulta("select max(Sequencia) from BcoHoras where Codigo = @c", New SqlParameter("@c", CInt(cod))).Rows(0)(0).ToString
    End Function

    <Fact>
    Public Sub BancoDeHorasValidaLancamento()
        Dim p = Sessao.Entrar()
        Dim cod = NovoFuncionario("EDU PONTO " & Unico, Today, Today, Today)
        Dim dia = Today.AddDays(-40)
        Dim seq = NovoPonto(cod, dia)
        ' the same day's punch of an employee of another unit
        Dim outro = NovoPonto(NovoFuncionario("GIL PONTO " & Unico, Today, Today, Today, empresa:="2"), dia)
        p.BcoDeHorasToolStripMenuItem.PerformClick()
        Dim f = Sessao.Forms.ConfBcoHoras
        ' The list starts today: the punches show once their day is picked as the start.
        Assert.Null(Linha(f.dgvBcoH, "Seq", seq))
        f.dtpDatIni.Value = dia
        Assert.NotNull(Linha(f.dgvBcoH, "Seq", outro))
        ' Unit 1 picked: the other unit's punch leaves the list.
        f.cmbEmpresa.SelectedIndex = f.cmbEmpresa.FindString("1   ")
        Assert.Null(Linha(f.dgvBcoH, "Seq", outro))
        Dim r = Linha(f.dgvBcoH, "Seq", seq)
        Assert.Equal("08:00", r.Cells("Entrada").Value.ToString)
        Assert.Equal("12:00 as 13:00", r.Cells("Intervalo").Value.ToString)
        ' After this click the punch has status A and the logged-in user "admin" recorded on it.
        Sessao.Clicar(f.dgvBcoH, True)
        Dim b = Consulta("select estatus, usuario from BcoHoras where Sequencia = @s", New SqlParameter("@s", CInt(seq))).Rows(0)
        Assert.Equal("A", b("estatus").ToString)
        Assert.Equal("admin", b("usuario").ToString)
    End Sub

    <Fact>
    Public Sub BancoDeHorasCorrigeHorarios()
        Dim p = Sessao.Entrar()
        Dim cod = NovoFuncionario("FABIO PONTO " & Unico, Today, Today, Today)
        Dim seq = NovoPonto(cod, Today.AddDays(-2))
        Dim seguinte = NovoPonto(cod, Today.AddDays(-1))
        p.BcoDeHorasToolStripMenuItem.PerformClick()
        Dim f = Sessao.Forms.ConfBcoHoras
        ' the period narrowed to the one day: the next day's punch leaves the list
        f.dtpDatIni.Value = Today.AddDays(-2)
        ' With start and end on the same day, only that day's punch stays listed.
        f.dtpDatFin.Value = Today.AddDays(-2)
        Assert.Null(Linha(f.dgvBcoH, "Seq", seguinte))
        Assert.NotNull(Linha(f.dgvBcoH, "Seq", seq))
        Sessao.Clicar(f.dgvBcoH)
        ' The click fills the edit fields from the punch, so the exit hour shows 17 before it is
        ' changed.
        Assert.Equal("17", f.txtHSai.Text)
        f.txtHSai.Text = "18"
        f.txtMotivo.Text = "HORA EXTRA"
        f.btnAtualizar.PerformClick()
        Dim b = Consulta("select horsai, minsai, classificacao from BcoHoras where Sequencia = @s", New SqlParameter("@s", CInt(seq))).Rows(0)
        Assert.Equal(18, CInt(b("horsai")))
        ' Only the hour was changed, so the minutes stay at the 30 written by NovoPonto.
        Assert.Equal(30, CInt(b("minsai")))
        Assert.Equal("HORA EXTRA", b("classificacao").ToString)

        ' one punch clicked, then the current row moved to the next one: the clicked punch is changed
        f.dtpDatFin.Value = Today.AddDays(-1)
        ' The list is widened to both days before the clicked row and the current row are set
        ' apart.
        Linha(f.dgvBcoH, "Seq", seq)
        Sessao.Clicar(f.dgvBcoH)
        Linha(f.dgvBcoH, "Seq", seguinte)
        f.txtHSai.Text = "19"
        f.txtMotivo.Text = "HORA EXTRA"
        f.btnAtualizar.PerformClick()
        Dim saida = Function(s As String) CInt(Consulta("select horsai from BcoHoras where Sequencia = @s", New SqlParameter("@s", CInt(s))).Rows(0)(0))
        Assert.Equal(19, saida(seq))
        ' The punch that was only made current keeps its 17 exit hour.
        Assert.Equal(17, saida(seguinte))
    End Sub

End Class
