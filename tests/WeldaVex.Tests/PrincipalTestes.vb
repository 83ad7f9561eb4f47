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
        Dim p = Sessao.Entrar()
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
