Partial Class Principal
    Inherits System.Windows.Forms.Form

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DptoPessoalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinanceiroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OperacionalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtilitariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SairToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FuncionariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValeTransportesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BcoDeHorasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolhaDePagamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CorreçãoDeVendaDeFuncionariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RankingDeFuncionáriosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormaDePagamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlanoDeContasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PicFec As System.Windows.Forms.PictureBox
    Friend WithEvents PicFuncionarios As System.Windows.Forms.PictureBox
    Friend WithEvents PicEstatisticas As System.Windows.Forms.PictureBox
    Friend WithEvents PicSuporte As System.Windows.Forms.PictureBox
    Friend WithEvents PicCompra As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PicCtaPgar As System.Windows.Forms.PictureBox
    Friend WithEvents PicRecebimento As System.Windows.Forms.PictureBox
    Friend WithEvents PicBarras As System.Windows.Forms.PictureBox
    Friend WithEvents LojasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FornecedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FechamentoDeCaixaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolhaCaixaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelamentoDeCupomDeVendaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalendárioDeVendasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapaDeContasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreditoDeFechamentoDeCaixaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatorioDeCreditosFuturosCartõesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GruposDeProdutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FamíliasDeProdutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
