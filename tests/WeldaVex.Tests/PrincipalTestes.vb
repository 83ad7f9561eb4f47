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
        Assert.NotNull(p)
        Assert.True(p.Visible)
        Assert.Equal("admin", p.ToolStripStatusLabel2.Text)
        Assert.True(p.UsuáriosToolStripMenuItem.Enabled)
        Assert.True(p.FinanceiroToolStripMenuItem.Enabled)
    End Sub

End Class
