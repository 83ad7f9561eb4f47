Imports WeldaVex

<Collection("Programa")>
Public Class PrincipalTestes
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Sessao.Sair()
    End Sub

    <Fact>
    Public Sub SenhaErradaERecusada()
        Assert.Null(Sessao.Entrar("admin", "errada"))
        Assert.Contains("Usuário ou senha inválidos..", Sessao.Mensagens)
        Assert.True(Sessao.Forms.Login.Visible)
    End Sub

    <Fact>
    Public Sub AdministradorAbrePrincipalComTodosOsMenus()
        ' with the units' contracts shown on the main window
        Sessao.Entrar()
        Call New ClConBanco().ExecutaComando("update Empresa set mostracontr = 'S'")
        Sessao.Sair()
        Dim p = Sessao.Entrar()
        Call New ClConBanco().ExecutaComando("update Empresa set mostracontr = 'N'")
        Assert.True(p.GroupBox1.Visible)
        Assert.Equal(DataGridViewContentAlignment.BottomCenter, p.dgvContratos.Columns(0).DefaultCellStyle.Alignment)
        Assert.True(p.Visible)
        Assert.False(Sessao.Forms.Login.Visible)
        Assert.Equal("admin", p.ToolStripStatusLabel2.Text)
        Assert.Equal(System.Net.Dns.GetHostName(), p.ToolStripStatusLabel3.Text)
        Assert.StartsWith("Chave: {", p.ToolStripStatusLabel4.Text)
        Assert.Equal("EMPRESA MATRIZ LTDA", p.Label1.Text)
        Assert.True(p.UsuáriosToolStripMenuItem.Enabled)
        Assert.True(p.FinanceiroToolStripMenuItem.Enabled)
        Assert.True(p.ComandosExternosToolStripMenuItem.Available)
    End Sub

    <Fact>
    Public Sub NivelDeAcessoEscondeMenus()
        Sessao.Entrar()
        With New ClnLogin
            .Usuario = "estoquista" : .Senha = Sessao.Forms.Login.Crypt("123") : .Acesso = "4" : .Unidade = "" : .Estatus = "A"
            .Gravar()
        End With
        Sessao.Sair()
        Dim p = Sessao.Entrar("estoquista", "123")
        Assert.Equal("Estoque", Sessao.Forms.Login.wModulo)
        Assert.False(p.FinanceiroToolStripMenuItem.Enabled)
        Assert.False(p.DptoPessoalToolStripMenuItem.Enabled)
        Assert.True(p.OperacionalToolStripMenuItem.Enabled)
        Assert.False(p.UsuáriosToolStripMenuItem.Enabled)
        Assert.False(p.DesbloquearRecebimentoToolStripMenuItem.Enabled)
        Assert.False(p.ZerarEstoqueToolStripMenuItem.Enabled)
        Sessao.Sair()
        ' level 5, the financial operator: the Financeiro menu and not the staff one
        Sessao.Entrar()
        With New ClnLogin
            .Usuario = "financeiro" : .Senha = Sessao.Forms.Login.Crypt("123") : .Acesso = "5" : .Unidade = "" : .Estatus = "A"
            .Gravar()
        End With
        Sessao.Sair()
        p = Sessao.Entrar("financeiro", "123")
        Assert.Equal("Dpto Financeiro", Sessao.Forms.Login.wModulo)
        Assert.True(p.FinanceiroToolStripMenuItem.Enabled)
        Assert.False(p.DptoPessoalToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub AvisoDeAtualizacaoSegueAsDatas()
        ' the program's folder holds WeldaVex.exe, built today
        Dim exe = IO.Path.Combine(Application.StartupPath, "WeldaVex.exe")
        IO.File.Copy(GetType(Principal).Assembly.Location, exe, True)
        IO.File.SetLastWriteTime(exe, Date.Now)
        Dim recente = New Date(Date.Today.AddMonths(-1).Year, Date.Today.AddMonths(-1).Month, 1)
        Dim antiga = Date.Today.AddMonths(-4).AddDays(28 - Date.Today.AddMonths(-4).Day)
        For Each caso In {New With {.Data = Date.Now, .Aviso = "Ult. Atualização Disponibilizada.. " & Date.Today},
                          New With {.Data = recente, .Aviso = "Ult. Atualização Disponibilizada.. " & recente},
                          New With {.Data = antiga, .Aviso = "Sistema Pendente de várias Atualizações "}}
            Sessao.Entrar()
            Call New ClConBanco().ExecutaComando("update Empresa set atualizacao = @d", New SqlClient.SqlParameter("@d", caso.Data))
            Sessao.Sair()
            Assert.Equal(caso.Aviso, Sessao.Entrar().ToolStripStatusLabel6.Text)
            Sessao.Sair()
        Next
    End Sub

    <Fact>
    Public Sub PedidosDeFranquiasDosUltimosDezDiasNaTela()
        Sessao.Entrar()
        With New ClnProduto
            .NumPedido = "FR901" : .Data = Format(Date.Today.AddDays(-2), "dd/MM/yyyy") : .Filial = "11222333000181" : .Nome = "FRANQUIA SUL"
            .CodigoBar = "00000901" : .Codigo = "1" : .Descricao = "CAMISA" : .Qtd = "3" : .Custo = "10" : .Comissao = "1" : .Fornecedor = "1"
            .estatus = "A" : .Usuario = "admin" : .Observacao = "" : .referencia = "REF901"
            .GravCopiaPedido()
        End With
        Sessao.Sair()
        Dim p = Sessao.Entrar()
        Dim linha = p.dgvPedFra.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("Pedido").Value = "FR901")
        Assert.Equal("FRANQUIA SUL", linha.Cells("Empresa").Value)
        Assert.Equal(30D, CDec(linha.Cells("Total").Value))
    End Sub

    <Fact>
    Public Sub IconeDeEstiloTiraEPoeABorda()
        Dim p = Sessao.Entrar()
        Sessao.Clicar(p.PicStilo)
        Assert.Equal(FormBorderStyle.None, p.FormBorderStyle)
        Sessao.Clicar(p.PicStilo)
        Assert.Equal(FormBorderStyle.Sizable, p.FormBorderStyle)
    End Sub

End Class
