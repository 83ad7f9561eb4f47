Partial Public Class Principal
    Inherits System.Windows.Forms.Form

    'Formulario Principal WeldaVex

#Region " Windows Form Designer generated code "

    'Descrição das Imagens da Barra de Menu Lateral
    'PicFec (Finanças)
    'PicFuncionarios (Funcionarios)
    'PicPosLoja (Estatisticas)
    'PicEtique (Etiquetas)
    'PicMensa (Mensagens)
    'PicStilo (Organizar Telas)
    'PicSuporte (Suporte Remoto)
    'PicBarras (Codigos de Barras)
    'PicFra (Backup Local)
    'PicLogo (Sair)
    'PicMinimizar (Minimizar)
    'PicCtaPgar (Contas a Pagar)
    'PicCompra (Compras)
    'PicRecebimento(Recebimento de Pedidos)
    ''' <summary>
    ''' Timer1 is created with components as its container, so disposing the container also disposes
    ''' the timer.
    ''' </summary>
    Private WithEvents components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PicFra = New System.Windows.Forms.PictureBox()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.PicPosLoja = New System.Windows.Forms.PictureBox()
        Me.PicEtique = New System.Windows.Forms.PictureBox()
        Me.PicMensa = New System.Windows.Forms.PictureBox()
        Me.PicBarras = New System.Windows.Forms.PictureBox()
        Me.PicCtaPgar = New System.Windows.Forms.PictureBox()
        Me.PicRecebimento = New System.Windows.Forms.PictureBox()
        Me.PicCompra = New System.Windows.Forms.PictureBox()
        Me.PicSuporte = New System.Windows.Forms.PictureBox()
        Me.PicEstatisticas = New System.Windows.Forms.PictureBox()
        Me.PicFuncionarios = New System.Windows.Forms.PictureBox()
        Me.PicFec = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgvContratos = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgvSeguro = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PicStilo = New System.Windows.Forms.PictureBox()
        Me.PicMinimizar = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dgvPedFra = New System.Windows.Forms.DataGridView()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DptoPessoalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FranquiasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LojasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VencimentoDeContratosDasLojasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.FuncionariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValeTransportesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BcoDeHorasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramaçãoDeFériasEExâmesMédicosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.FolhaDePagamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CorreçãoDeVendaDeFuncionariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RankingDeFuncionáriosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinanceiroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormaDePagamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlanoDeContasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.FornecedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContasAPagarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContasAReceberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.FechamentoDeCaixaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FechamentoFranquiasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelamentoDeCupomDeVendaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.EstatisticasFinanceiraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapaDeContasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolhaCaixaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreditoDeFechamentoDeCaixaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExclusãoDeCreditoDeLançamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatorioDeCreditosFuturosCartõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PADeVendedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendárioDeVendasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.AutorizacoesDePagamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OperacionalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GruposDeProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FamíliasDeProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GradeDeProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CadastroDeNCMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransportadorasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EntradaDeProdutosCentralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferênciaDeProdutosCentralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferênciaDeProdutosEntreLojasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecebimentoDeProdutosLojasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LancamentoDeDefeitosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapaDeVendasGradesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapaDeVendasMovimentaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapaDeProjeçãoDeVendasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstatísticasDeVendasProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaDeProdutosEmEstoqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistóricoDeProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BaixaDiretaDeProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AtualizaçãoDePreçosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolicitaçõesDeEtiquetasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmissãoDeEtiquetasDeCódigoDeBarrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BalançoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColetarBalançoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistóricoDeBalançoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExcluirProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerificaçãoDeVendasCaneladasRemotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PedidoDeComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapaDePrevisãoDeComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PedidoDeCompraDeFranquiasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatorioDePedidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.CodigoDeBarrasAuxiliaresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilitariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsuáriosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlterarSenhaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MensagensToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.RegistroDoSistemaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AtivaçãoDeSoftwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.BackupLocalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZerarEstoqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompactarDadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CorreçãoDeCadastroDeProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistroDeOperaçõesLogsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComandosExternosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvioDeArquivosPeltebexUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesbloquearRecebimentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebloquearTransferenciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.TransmitirCopiasDeNFesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PicFra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPosLoja, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEtique, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMensa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBarras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCtaPgar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicRecebimento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCompra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSuporte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEstatisticas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicFuncionarios, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicFec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvContratos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvSeguro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PicStilo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMinimizar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvPedFra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel5})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 726)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1015, 23)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel1.Image = My.Resources.Resources.clock
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 18)
        Me.ToolStripStatusLabel1.Text = "Horário"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.DarkRed
        Me.ToolStripStatusLabel2.Image = My.Resources.Resources.user_gray
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(72, 18)
        Me.ToolStripStatusLabel2.Text = "Usuário"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Image = My.Resources.Resources.computer
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(33, 18)
        Me.ToolStripStatusLabel3.Text = "IP"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.Blue
        Me.ToolStripStatusLabel4.Image = My.Resources.Resources.key
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(60, 18)
        Me.ToolStripStatusLabel4.Text = "Chave"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel6.ForeColor = System.Drawing.Color.DarkGreen
        Me.ToolStripStatusLabel6.Image = My.Resources.Resources.accept
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(270, 18)
        Me.ToolStripStatusLabel6.Text = "Peltebex Up Soluções em Informática Ltda."
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel5.Image = My.Resources.Resources.script
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(35, 18)
        Me.ToolStripStatusLabel5.Text = "..."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.PicFra)
        Me.Panel1.Controls.Add(Me.PicLogo)
        Me.Panel1.Controls.Add(Me.PicPosLoja)
        Me.Panel1.Controls.Add(Me.PicEtique)
        Me.Panel1.Controls.Add(Me.PicMensa)
        Me.Panel1.Controls.Add(Me.PicBarras)
        Me.Panel1.Controls.Add(Me.PicCtaPgar)
        Me.Panel1.Controls.Add(Me.PicRecebimento)
        Me.Panel1.Controls.Add(Me.PicCompra)
        Me.Panel1.Controls.Add(Me.PicSuporte)
        Me.Panel1.Controls.Add(Me.PicEstatisticas)
        Me.Panel1.Controls.Add(Me.PicFuncionarios)
        Me.Panel1.Controls.Add(Me.PicFec)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(62, 702)
        Me.Panel1.TabIndex = 2
        '
        'PicFra
        '
        Me.PicFra.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicFra.Image = My.Resources.Resources.network_folder
        Me.PicFra.Location = New System.Drawing.Point(0, 605)
        Me.PicFra.Name = "PicFra"
        Me.PicFra.Size = New System.Drawing.Size(62, 55)
        Me.PicFra.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicFra.TabIndex = 13
        Me.PicFra.TabStop = False
        '
        'PicLogo
        '
        Me.PicLogo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicLogo.Location = New System.Drawing.Point(0, 647)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(62, 55)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLogo.TabIndex = 12
        Me.PicLogo.TabStop = False
        '
        'PicPosLoja
        '
        Me.PicPosLoja.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicPosLoja.Image = My.Resources.Resources.chart_line
        Me.PicPosLoja.Location = New System.Drawing.Point(0, 550)
        Me.PicPosLoja.Name = "PicPosLoja"
        Me.PicPosLoja.Size = New System.Drawing.Size(62, 55)
        Me.PicPosLoja.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPosLoja.TabIndex = 11
        Me.PicPosLoja.TabStop = False
        '
        'PicEtique
        '
        Me.PicEtique.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicEtique.Image = My.Resources.Resources.barcode_icon
        Me.PicEtique.Location = New System.Drawing.Point(0, 495)
        Me.PicEtique.Name = "PicEtique"
        Me.PicEtique.Size = New System.Drawing.Size(62, 55)
        Me.PicEtique.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEtique.TabIndex = 10
        Me.PicEtique.TabStop = False
        '
        'PicMensa
        '
        Me.PicMensa.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicMensa.Image = My.Resources.Resources.email39
        Me.PicMensa.Location = New System.Drawing.Point(0, 440)
        Me.PicMensa.Name = "PicMensa"
        Me.PicMensa.Size = New System.Drawing.Size(62, 55)
        Me.PicMensa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMensa.TabIndex = 9
        Me.PicMensa.TabStop = False
        '
        'PicBarras
        '
        Me.PicBarras.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicBarras.Image = My.Resources.Resources.bar_code_icon
        Me.PicBarras.Location = New System.Drawing.Point(0, 385)
        Me.PicBarras.Name = "PicBarras"
        Me.PicBarras.Size = New System.Drawing.Size(62, 55)
        Me.PicBarras.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBarras.TabIndex = 8
        Me.PicBarras.TabStop = False
        '
        'PicCtaPgar
        '
        Me.PicCtaPgar.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCtaPgar.Image = My.Resources.Resources.calculator_icon
        Me.PicCtaPgar.Location = New System.Drawing.Point(0, 330)
        Me.PicCtaPgar.Name = "PicCtaPgar"
        Me.PicCtaPgar.Size = New System.Drawing.Size(62, 55)
        Me.PicCtaPgar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCtaPgar.TabIndex = 7
        Me.PicCtaPgar.TabStop = False
        '
        'PicRecebimento
        '
        Me.PicRecebimento.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicRecebimento.Image = My.Resources.Resources.shipping_icon
        Me.PicRecebimento.Location = New System.Drawing.Point(0, 275)
        Me.PicRecebimento.Name = "PicRecebimento"
        Me.PicRecebimento.Size = New System.Drawing.Size(62, 55)
        Me.PicRecebimento.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicRecebimento.TabIndex = 6
        Me.PicRecebimento.TabStop = False
        '
        'PicCompra
        '
        Me.PicCompra.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCompra.Image = My.Resources.Resources.shop_cart_apply_icon
        Me.PicCompra.Location = New System.Drawing.Point(0, 220)
        Me.PicCompra.Name = "PicCompra"
        Me.PicCompra.Size = New System.Drawing.Size(62, 55)
        Me.PicCompra.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCompra.TabIndex = 5
        Me.PicCompra.TabStop = False
        '
        'PicSuporte
        '
        Me.PicSuporte.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicSuporte.Image = My.Resources.Resources.satellite_icon
        Me.PicSuporte.Location = New System.Drawing.Point(0, 165)
        Me.PicSuporte.Name = "PicSuporte"
        Me.PicSuporte.Size = New System.Drawing.Size(62, 55)
        Me.PicSuporte.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSuporte.TabIndex = 4
        Me.PicSuporte.TabStop = False
        '
        'PicEstatisticas
        '
        Me.PicEstatisticas.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicEstatisticas.Image = My.Resources.Resources.Balance_icon
        Me.PicEstatisticas.Location = New System.Drawing.Point(0, 110)
        Me.PicEstatisticas.Name = "PicEstatisticas"
        Me.PicEstatisticas.Size = New System.Drawing.Size(62, 55)
        Me.PicEstatisticas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEstatisticas.TabIndex = 2
        Me.PicEstatisticas.TabStop = False
        '
        'PicFuncionarios
        '
        Me.PicFuncionarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicFuncionarios.Image = My.Resources.Resources.Funcionarios
        Me.PicFuncionarios.Location = New System.Drawing.Point(0, 55)
        Me.PicFuncionarios.Name = "PicFuncionarios"
        Me.PicFuncionarios.Size = New System.Drawing.Size(62, 55)
        Me.PicFuncionarios.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicFuncionarios.TabIndex = 1
        Me.PicFuncionarios.TabStop = False
        '
        'PicFec
        '
        Me.PicFec.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicFec.Image = My.Resources.Resources.Dinheiro_029
        Me.PicFec.Location = New System.Drawing.Point(0, 0)
        Me.PicFec.Name = "PicFec"
        Me.PicFec.Size = New System.Drawing.Size(62, 55)
        Me.PicFec.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicFec.TabIndex = 0
        Me.PicFec.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(62, 701)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 25)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "..."
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.dgvContratos)
        Me.GroupBox1.Location = New System.Drawing.Point(176, 63)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(511, 204)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vencimento dos Contratos das Lojas"
        '
        'dgvContratos
        '
        Me.dgvContratos.AllowUserToAddRows = False
        Me.dgvContratos.AllowUserToDeleteRows = False
        Me.dgvContratos.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvContratos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvContratos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvContratos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvContratos.GridColor = System.Drawing.Color.Silver
        Me.dgvContratos.Location = New System.Drawing.Point(3, 17)
        Me.dgvContratos.Name = "dgvContratos"
        Me.dgvContratos.ReadOnly = True
        Me.dgvContratos.RowHeadersVisible = False
        Me.dgvContratos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvContratos.Size = New System.Drawing.Size(505, 184)
        Me.dgvContratos.TabIndex = 77
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.dgvSeguro)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(176, 279)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(511, 208)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Vencimento Seguro/Certificado"
        '
        'dgvSeguro
        '
        Me.dgvSeguro.AllowUserToAddRows = False
        Me.dgvSeguro.AllowUserToDeleteRows = False
        Me.dgvSeguro.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvSeguro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvSeguro.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSeguro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSeguro.GridColor = System.Drawing.Color.Silver
        Me.dgvSeguro.Location = New System.Drawing.Point(3, 17)
        Me.dgvSeguro.Name = "dgvSeguro"
        Me.dgvSeguro.ReadOnly = True
        Me.dgvSeguro.RowHeadersVisible = False
        Me.dgvSeguro.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSeguro.Size = New System.Drawing.Size(505, 188)
        Me.dgvSeguro.TabIndex = 77
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.PicStilo)
        Me.Panel2.Controls.Add(Me.PicMinimizar)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(965, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(50, 677)
        Me.Panel2.TabIndex = 7
        '
        'PicStilo
        '
        Me.PicStilo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicStilo.Image = My.Resources.Resources.application_cascade
        Me.PicStilo.Location = New System.Drawing.Point(0, 55)
        Me.PicStilo.Name = "PicStilo"
        Me.PicStilo.Size = New System.Drawing.Size(50, 55)
        Me.PicStilo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStilo.TabIndex = 2
        Me.PicStilo.TabStop = False
        '
        'PicMinimizar
        '
        Me.PicMinimizar.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicMinimizar.Image = My.Resources.Resources.Minimi
        Me.PicMinimizar.Location = New System.Drawing.Point(0, 0)
        Me.PicMinimizar.Name = "PicMinimizar"
        Me.PicMinimizar.Size = New System.Drawing.Size(50, 55)
        Me.PicMinimizar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMinimizar.TabIndex = 1
        Me.PicMinimizar.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.dgvPedFra)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(179, 497)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(709, 210)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Pedidos de Franqueados"
        '
        'dgvPedFra
        '
        Me.dgvPedFra.AllowUserToAddRows = False
        Me.dgvPedFra.AllowUserToDeleteRows = False
        Me.dgvPedFra.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgvPedFra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvPedFra.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPedFra.ColumnHeadersVisible = False
        Me.dgvPedFra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPedFra.GridColor = System.Drawing.Color.Silver
        Me.dgvPedFra.Location = New System.Drawing.Point(3, 18)
        Me.dgvPedFra.Name = "dgvPedFra"
        Me.dgvPedFra.ReadOnly = True
        Me.dgvPedFra.RowHeadersVisible = False
        Me.dgvPedFra.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPedFra.Size = New System.Drawing.Size(703, 189)
        Me.dgvPedFra.TabIndex = 78
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.LightGray
        Me.MenuStrip1.BackgroundImage = My.Resources.Resources.rain_icon
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DptoPessoalToolStripMenuItem, Me.FinanceiroToolStripMenuItem, Me.OperacionalToolStripMenuItem, Me.ComprasToolStripMenuItem, Me.UtilitariosToolStripMenuItem, Me.SairToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1015, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DptoPessoalToolStripMenuItem
        '
        Me.DptoPessoalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FranquiasToolStripMenuItem, Me.LojasToolStripMenuItem, Me.VencimentoDeContratosDasLojasToolStripMenuItem, Me.ToolStripSeparator5, Me.FuncionariosToolStripMenuItem, Me.ValeTransportesToolStripMenuItem, Me.BcoDeHorasToolStripMenuItem, Me.ProgramaçãoDeFériasEExâmesMédicosToolStripMenuItem, Me.ToolStripSeparator6, Me.FolhaDePagamentoToolStripMenuItem, Me.CorreçãoDeVendaDeFuncionariosToolStripMenuItem, Me.RankingDeFuncionáriosToolStripMenuItem})
        Me.DptoPessoalToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DptoPessoalToolStripMenuItem.Image = My.Resources.Resources.group
        Me.DptoPessoalToolStripMenuItem.Name = "DptoPessoalToolStripMenuItem"
        Me.DptoPessoalToolStripMenuItem.Size = New System.Drawing.Size(109, 20)
        Me.DptoPessoalToolStripMenuItem.Text = "&Dpto Pessoal"
        '
        'FranquiasToolStripMenuItem
        '
        Me.FranquiasToolStripMenuItem.ForeColor = System.Drawing.Color.Green
        Me.FranquiasToolStripMenuItem.Name = "FranquiasToolStripMenuItem"
        Me.FranquiasToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.FranquiasToolStripMenuItem.Text = "Fran&quias"
        '
        'LojasToolStripMenuItem
        '
        Me.LojasToolStripMenuItem.Name = "LojasToolStripMenuItem"
        Me.LojasToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.LojasToolStripMenuItem.Text = "&Lojas"
        '
        'VencimentoDeContratosDasLojasToolStripMenuItem
        '
        Me.VencimentoDeContratosDasLojasToolStripMenuItem.Image = My.Resources.Resources.report
        Me.VencimentoDeContratosDasLojasToolStripMenuItem.Name = "VencimentoDeContratosDasLojasToolStripMenuItem"
        Me.VencimentoDeContratosDasLojasToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.VencimentoDeContratosDasLojasToolStripMenuItem.Text = "Vencimento de Contratos das Lojas"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(315, 6)
        '
        'FuncionariosToolStripMenuItem
        '
        Me.FuncionariosToolStripMenuItem.Image = My.Resources.Resources.user_gray
        Me.FuncionariosToolStripMenuItem.Name = "FuncionariosToolStripMenuItem"
        Me.FuncionariosToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.FuncionariosToolStripMenuItem.Text = "&Funcionarios"
        '
        'ValeTransportesToolStripMenuItem
        '
        Me.ValeTransportesToolStripMenuItem.Image = My.Resources.Resources.car
        Me.ValeTransportesToolStripMenuItem.Name = "ValeTransportesToolStripMenuItem"
        Me.ValeTransportesToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.ValeTransportesToolStripMenuItem.Text = "&Vale Transportes"
        '
        'BcoDeHorasToolStripMenuItem
        '
        Me.BcoDeHorasToolStripMenuItem.Image = My.Resources.Resources.clock
        Me.BcoDeHorasToolStripMenuItem.Name = "BcoDeHorasToolStripMenuItem"
        Me.BcoDeHorasToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.BcoDeHorasToolStripMenuItem.Text = "&Bco de Horas"
        '
        'ProgramaçãoDeFériasEExâmesMédicosToolStripMenuItem
        '
        Me.ProgramaçãoDeFériasEExâmesMédicosToolStripMenuItem.Image = My.Resources.Resources.report
        Me.ProgramaçãoDeFériasEExâmesMédicosToolStripMenuItem.Name = "ProgramaçãoDeFériasEExâmesMédicosToolStripMenuItem"
        Me.ProgramaçãoDeFériasEExâmesMédicosToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.ProgramaçãoDeFériasEExâmesMédicosToolStripMenuItem.Text = "&Programação de Férias e Exâmes Médicos"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(315, 6)
        '
        'FolhaDePagamentoToolStripMenuItem
        '
        Me.FolhaDePagamentoToolStripMenuItem.Image = My.Resources.Resources.money
        Me.FolhaDePagamentoToolStripMenuItem.Name = "FolhaDePagamentoToolStripMenuItem"
        Me.FolhaDePagamentoToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.FolhaDePagamentoToolStripMenuItem.Text = "Folha de &Pagamento"
        '
        'CorreçãoDeVendaDeFuncionariosToolStripMenuItem
        '
        Me.CorreçãoDeVendaDeFuncionariosToolStripMenuItem.Image = My.Resources.Resources.attach
        Me.CorreçãoDeVendaDeFuncionariosToolStripMenuItem.Name = "CorreçãoDeVendaDeFuncionariosToolStripMenuItem"
        Me.CorreçãoDeVendaDeFuncionariosToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.CorreçãoDeVendaDeFuncionariosToolStripMenuItem.Text = "&Correção de Venda de Funcionarios"
        '
        'RankingDeFuncionáriosToolStripMenuItem
        '
        Me.RankingDeFuncionáriosToolStripMenuItem.Image = My.Resources.Resources.chart_line
        Me.RankingDeFuncionáriosToolStripMenuItem.Name = "RankingDeFuncionáriosToolStripMenuItem"
        Me.RankingDeFuncionáriosToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.RankingDeFuncionáriosToolStripMenuItem.Text = "&Ranking de Funcionários"
        '
        'FinanceiroToolStripMenuItem
        '
        Me.FinanceiroToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FormaDePagamentoToolStripMenuItem, Me.PlanoDeContasToolStripMenuItem, Me.ToolStripSeparator11, Me.FornecedoresToolStripMenuItem, Me.ContasAPagarToolStripMenuItem, Me.ToolStripSeparator10, Me.ClientesToolStripMenuItem, Me.ContasAReceberToolStripMenuItem, Me.ToolStripSeparator9, Me.FechamentoDeCaixaToolStripMenuItem, Me.FechamentoFranquiasToolStripMenuItem, Me.CancelamentoDeCupomDeVendaToolStripMenuItem, Me.ToolStripSeparator8, Me.EstatisticasFinanceiraToolStripMenuItem, Me.MapaDeContasToolStripMenuItem, Me.FolhaCaixaToolStripMenuItem, Me.CreditoDeFechamentoDeCaixaToolStripMenuItem, Me.ExclusãoDeCreditoDeLançamentoToolStripMenuItem, Me.RelatorioDeCreditosFuturosCartõesToolStripMenuItem, Me.PADeVendedoresToolStripMenuItem, Me.CalendárioDeVendasToolStripMenuItem, Me.ToolStripSeparator7, Me.AutorizacoesDePagamentoToolStripMenuItem})
        Me.FinanceiroToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FinanceiroToolStripMenuItem.Image = My.Resources.Resources.calculator_edit
        Me.FinanceiroToolStripMenuItem.Name = "FinanceiroToolStripMenuItem"
        Me.FinanceiroToolStripMenuItem.Size = New System.Drawing.Size(95, 20)
        Me.FinanceiroToolStripMenuItem.Text = "&Financeiro"
        '
        'FormaDePagamentoToolStripMenuItem
        '
        Me.FormaDePagamentoToolStripMenuItem.Image = My.Resources.Resources.money
        Me.FormaDePagamentoToolStripMenuItem.Name = "FormaDePagamentoToolStripMenuItem"
        Me.FormaDePagamentoToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.FormaDePagamentoToolStripMenuItem.Text = "&Forma de Pagamento"
        '
        'PlanoDeContasToolStripMenuItem
        '
        Me.PlanoDeContasToolStripMenuItem.Image = My.Resources.Resources.calculator_edit
        Me.PlanoDeContasToolStripMenuItem.Name = "PlanoDeContasToolStripMenuItem"
        Me.PlanoDeContasToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.PlanoDeContasToolStripMenuItem.Text = "&Plano de Contas"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(294, 6)
        '
        'FornecedoresToolStripMenuItem
        '
        Me.FornecedoresToolStripMenuItem.Image = My.Resources.Resources.user_gray
        Me.FornecedoresToolStripMenuItem.Name = "FornecedoresToolStripMenuItem"
        Me.FornecedoresToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.FornecedoresToolStripMenuItem.Text = "F&ornecedores"
        '
        'ContasAPagarToolStripMenuItem
        '
        Me.ContasAPagarToolStripMenuItem.Image = My.Resources.Resources.money
        Me.ContasAPagarToolStripMenuItem.Name = "ContasAPagarToolStripMenuItem"
        Me.ContasAPagarToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ContasAPagarToolStripMenuItem.Text = "&Contas a Pagar"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(294, 6)
        '
        'ClientesToolStripMenuItem
        '
        Me.ClientesToolStripMenuItem.Image = My.Resources.Resources.user_gray
        Me.ClientesToolStripMenuItem.Name = "ClientesToolStripMenuItem"
        Me.ClientesToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ClientesToolStripMenuItem.Text = "&Clientes"
        '
        'ContasAReceberToolStripMenuItem
        '
        Me.ContasAReceberToolStripMenuItem.Image = My.Resources.Resources.money
        Me.ContasAReceberToolStripMenuItem.Name = "ContasAReceberToolStripMenuItem"
        Me.ContasAReceberToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ContasAReceberToolStripMenuItem.Text = "Contas a &Receber"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(294, 6)
        '
        'FechamentoDeCaixaToolStripMenuItem
        '
        Me.FechamentoDeCaixaToolStripMenuItem.Image = My.Resources.Resources.money
        Me.FechamentoDeCaixaToolStripMenuItem.Name = "FechamentoDeCaixaToolStripMenuItem"
        Me.FechamentoDeCaixaToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.FechamentoDeCaixaToolStripMenuItem.Text = "Fechamento de Cai&xa"
        '
        'FechamentoFranquiasToolStripMenuItem
        '
        Me.FechamentoFranquiasToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechamentoFranquiasToolStripMenuItem.ForeColor = System.Drawing.Color.Blue
        Me.FechamentoFranquiasToolStripMenuItem.Name = "FechamentoFranquiasToolStripMenuItem"
        Me.FechamentoFranquiasToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.FechamentoFranquiasToolStripMenuItem.Text = "Fechamento Franquias"
        '
        'CancelamentoDeCupomDeVendaToolStripMenuItem
        '
        Me.CancelamentoDeCupomDeVendaToolStripMenuItem.Image = My.Resources.Resources.cross
        Me.CancelamentoDeCupomDeVendaToolStripMenuItem.Name = "CancelamentoDeCupomDeVendaToolStripMenuItem"
        Me.CancelamentoDeCupomDeVendaToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.CancelamentoDeCupomDeVendaToolStripMenuItem.Text = "Cancelamento de Cupom de &Venda"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(294, 6)
        '
        'EstatisticasFinanceiraToolStripMenuItem
        '
        Me.EstatisticasFinanceiraToolStripMenuItem.Image = My.Resources.Resources.chart_line
        Me.EstatisticasFinanceiraToolStripMenuItem.Name = "EstatisticasFinanceiraToolStripMenuItem"
        Me.EstatisticasFinanceiraToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.EstatisticasFinanceiraToolStripMenuItem.Text = "&Estatisticas Financeira"
        '
        'MapaDeContasToolStripMenuItem
        '
        Me.MapaDeContasToolStripMenuItem.Image = My.Resources.Resources.chart_bar
        Me.MapaDeContasToolStripMenuItem.Name = "MapaDeContasToolStripMenuItem"
        Me.MapaDeContasToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.MapaDeContasToolStripMenuItem.Text = "&Mapa de Contas"
        '
        'FolhaCaixaToolStripMenuItem
        '
        Me.FolhaCaixaToolStripMenuItem.Image = My.Resources.Resources.report
        Me.FolhaCaixaToolStripMenuItem.Name = "FolhaCaixaToolStripMenuItem"
        Me.FolhaCaixaToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.FolhaCaixaToolStripMenuItem.Text = "Folha Caixa"
        '
        'CreditoDeFechamentoDeCaixaToolStripMenuItem
        '
        Me.CreditoDeFechamentoDeCaixaToolStripMenuItem.Image = My.Resources.Resources.money
        Me.CreditoDeFechamentoDeCaixaToolStripMenuItem.Name = "CreditoDeFechamentoDeCaixaToolStripMenuItem"
        Me.CreditoDeFechamentoDeCaixaToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.CreditoDeFechamentoDeCaixaToolStripMenuItem.Text = "Credito de Fechamento de Caixa"
        '
        'ExclusãoDeCreditoDeLançamentoToolStripMenuItem
        '
        Me.ExclusãoDeCreditoDeLançamentoToolStripMenuItem.Image = My.Resources.Resources.cross
        Me.ExclusãoDeCreditoDeLançamentoToolStripMenuItem.Name = "ExclusãoDeCreditoDeLançamentoToolStripMenuItem"
        Me.ExclusãoDeCreditoDeLançamentoToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ExclusãoDeCreditoDeLançamentoToolStripMenuItem.Text = "Exclusão de Credito de Lançamento"
        '
        'RelatorioDeCreditosFuturosCartõesToolStripMenuItem
        '
        Me.RelatorioDeCreditosFuturosCartõesToolStripMenuItem.Image = My.Resources.Resources.money
        Me.RelatorioDeCreditosFuturosCartõesToolStripMenuItem.Name = "RelatorioDeCreditosFuturosCartõesToolStripMenuItem"
        Me.RelatorioDeCreditosFuturosCartõesToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.RelatorioDeCreditosFuturosCartõesToolStripMenuItem.Text = "Relatorio de Creditos Futuros(Cartões)"
        '
        'PADeVendedoresToolStripMenuItem
        '
        Me.PADeVendedoresToolStripMenuItem.ForeColor = System.Drawing.Color.Green
        Me.PADeVendedoresToolStripMenuItem.Image = My.Resources.Resources.chart_line
        Me.PADeVendedoresToolStripMenuItem.Name = "PADeVendedoresToolStripMenuItem"
        Me.PADeVendedoresToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.PADeVendedoresToolStripMenuItem.Text = "PA de Vendedores"
        '
        'CalendárioDeVendasToolStripMenuItem
        '
        Me.CalendárioDeVendasToolStripMenuItem.Image = My.Resources.Resources.calendar
        Me.CalendárioDeVendasToolStripMenuItem.Name = "CalendárioDeVendasToolStripMenuItem"
        Me.CalendárioDeVendasToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.CalendárioDeVendasToolStripMenuItem.Text = "Calendário de Vendas"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(294, 6)
        '
        'AutorizacoesDePagamentoToolStripMenuItem
        '
        Me.AutorizacoesDePagamentoToolStripMenuItem.Name = "AutorizacoesDePagamentoToolStripMenuItem"
        Me.AutorizacoesDePagamentoToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.AutorizacoesDePagamentoToolStripMenuItem.Text = "Autorizações de Pagamento"
        '
        'OperacionalToolStripMenuItem
        '
        Me.OperacionalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GruposDeProdutosToolStripMenuItem, Me.FamíliasDeProdutosToolStripMenuItem, Me.CoresToolStripMenuItem, Me.GradeDeProdutosToolStripMenuItem, Me.ProdutosToolStripMenuItem, Me.CadastroDeNCMToolStripMenuItem, Me.TransportadorasToolStripMenuItem, Me.ToolStripSeparator1, Me.EntradaDeProdutosCentralToolStripMenuItem, Me.TransferênciaDeProdutosCentralToolStripMenuItem, Me.TransferênciaDeProdutosEntreLojasToolStripMenuItem, Me.RecebimentoDeProdutosLojasToolStripMenuItem, Me.LancamentoDeDefeitosToolStripMenuItem, Me.MapaDeVendasGradesToolStripMenuItem, Me.MapaDeVendasMovimentaçãoToolStripMenuItem, Me.MapaDeProjeçãoDeVendasToolStripMenuItem, Me.EstatísticasDeVendasProdutosToolStripMenuItem, Me.ToolStripSeparator2, Me.ListaDeProdutosEmEstoqueToolStripMenuItem, Me.HistóricoDeProdutosToolStripMenuItem, Me.BaixaDiretaDeProdutosToolStripMenuItem, Me.AtualizaçãoDePreçosToolStripMenuItem, Me.SolicitaçõesDeEtiquetasToolStripMenuItem, Me.EmissãoDeEtiquetasDeCódigoDeBarrasToolStripMenuItem, Me.ToolStripSeparator4, Me.BalançoToolStripMenuItem, Me.ToolStripSeparator3, Me.ExcluirProdutosToolStripMenuItem, Me.ToolStripSeparator14, Me.VerificaçãoDeVendasCaneladasRemotoToolStripMenuItem})
        Me.OperacionalToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OperacionalToolStripMenuItem.Image = My.Resources.Resources.wrench_orange
        Me.OperacionalToolStripMenuItem.Name = "OperacionalToolStripMenuItem"
        Me.OperacionalToolStripMenuItem.Size = New System.Drawing.Size(104, 20)
        Me.OperacionalToolStripMenuItem.Text = "&Operacional"
        '
        'GruposDeProdutosToolStripMenuItem
        '
        Me.GruposDeProdutosToolStripMenuItem.Image = My.Resources.Resources.application_cascade
        Me.GruposDeProdutosToolStripMenuItem.Name = "GruposDeProdutosToolStripMenuItem"
        Me.GruposDeProdutosToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.GruposDeProdutosToolStripMenuItem.Text = "&Grupos de Produtos"
        '
        'FamíliasDeProdutosToolStripMenuItem
        '
        Me.FamíliasDeProdutosToolStripMenuItem.Image = My.Resources.Resources.application_cascade
        Me.FamíliasDeProdutosToolStripMenuItem.Name = "FamíliasDeProdutosToolStripMenuItem"
        Me.FamíliasDeProdutosToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.FamíliasDeProdutosToolStripMenuItem.Text = "&Famílias de Produtos"
        '
        'CoresToolStripMenuItem
        '
        Me.CoresToolStripMenuItem.Image = My.Resources.Resources.paintbrush
        Me.CoresToolStripMenuItem.Name = "CoresToolStripMenuItem"
        Me.CoresToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.CoresToolStripMenuItem.Text = "&Cores"
        '
        'GradeDeProdutosToolStripMenuItem
        '
        Me.GradeDeProdutosToolStripMenuItem.Name = "GradeDeProdutosToolStripMenuItem"
        Me.GradeDeProdutosToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.GradeDeProdutosToolStripMenuItem.Text = "Grade de Produtos"
        '
        'ProdutosToolStripMenuItem
        '
        Me.ProdutosToolStripMenuItem.Image = My.Resources.Resources.tag_blue
        Me.ProdutosToolStripMenuItem.Name = "ProdutosToolStripMenuItem"
        Me.ProdutosToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.ProdutosToolStripMenuItem.Text = "&Produtos"
        '
        'CadastroDeNCMToolStripMenuItem
        '
        Me.CadastroDeNCMToolStripMenuItem.Name = "CadastroDeNCMToolStripMenuItem"
        Me.CadastroDeNCMToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.CadastroDeNCMToolStripMenuItem.Text = "Cadastro de &NCM e CEST"
        '
        'TransportadorasToolStripMenuItem
        '
        Me.TransportadorasToolStripMenuItem.Image = My.Resources.Resources.car
        Me.TransportadorasToolStripMenuItem.Name = "TransportadorasToolStripMenuItem"
        Me.TransportadorasToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.TransportadorasToolStripMenuItem.Text = "Transportadoras"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(402, 6)
        '
        'EntradaDeProdutosCentralToolStripMenuItem
        '
        Me.EntradaDeProdutosCentralToolStripMenuItem.Image = My.Resources.Resources.page_edit
        Me.EntradaDeProdutosCentralToolStripMenuItem.Name = "EntradaDeProdutosCentralToolStripMenuItem"
        Me.EntradaDeProdutosCentralToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.EntradaDeProdutosCentralToolStripMenuItem.Text = "&Entrada de Produtos (Central)"
        '
        'TransferênciaDeProdutosCentralToolStripMenuItem
        '
        Me.TransferênciaDeProdutosCentralToolStripMenuItem.Image = My.Resources.Resources.cart
        Me.TransferênciaDeProdutosCentralToolStripMenuItem.Name = "TransferênciaDeProdutosCentralToolStripMenuItem"
        Me.TransferênciaDeProdutosCentralToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.TransferênciaDeProdutosCentralToolStripMenuItem.Text = "Transferência de Produtos (Central)"
        '
        'TransferênciaDeProdutosEntreLojasToolStripMenuItem
        '
        Me.TransferênciaDeProdutosEntreLojasToolStripMenuItem.Image = My.Resources.Resources.cart
        Me.TransferênciaDeProdutosEntreLojasToolStripMenuItem.Name = "TransferênciaDeProdutosEntreLojasToolStripMenuItem"
        Me.TransferênciaDeProdutosEntreLojasToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.TransferênciaDeProdutosEntreLojasToolStripMenuItem.Text = "&Transferência de Produtos (Entre Lojas)"
        '
        'RecebimentoDeProdutosLojasToolStripMenuItem
        '
        Me.RecebimentoDeProdutosLojasToolStripMenuItem.Image = My.Resources.Resources.calculator_edit
        Me.RecebimentoDeProdutosLojasToolStripMenuItem.Name = "RecebimentoDeProdutosLojasToolStripMenuItem"
        Me.RecebimentoDeProdutosLojasToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.RecebimentoDeProdutosLojasToolStripMenuItem.Text = "&Recebimento de Produtos (Lojas)"
        '
        'LancamentoDeDefeitosToolStripMenuItem
        '
        Me.LancamentoDeDefeitosToolStripMenuItem.Image = My.Resources.Resources.cart
        Me.LancamentoDeDefeitosToolStripMenuItem.Name = "LancamentoDeDefeitosToolStripMenuItem"
        Me.LancamentoDeDefeitosToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.LancamentoDeDefeitosToolStripMenuItem.Text = "&Lancamento de Defeitos"
        '
        'MapaDeVendasGradesToolStripMenuItem
        '
        Me.MapaDeVendasGradesToolStripMenuItem.Name = "MapaDeVendasGradesToolStripMenuItem"
        Me.MapaDeVendasGradesToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.MapaDeVendasGradesToolStripMenuItem.Text = "Mapa de Vendas (Grades)"
        Me.MapaDeVendasGradesToolStripMenuItem.Visible = False
        '
        'MapaDeVendasMovimentaçãoToolStripMenuItem
        '
        Me.MapaDeVendasMovimentaçãoToolStripMenuItem.Image = My.Resources.Resources.chart_bar
        Me.MapaDeVendasMovimentaçãoToolStripMenuItem.Name = "MapaDeVendasMovimentaçãoToolStripMenuItem"
        Me.MapaDeVendasMovimentaçãoToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.MapaDeVendasMovimentaçãoToolStripMenuItem.Text = "&Mapa de Vendas (Movimentação)"
        '
        'MapaDeProjeçãoDeVendasToolStripMenuItem
        '
        Me.MapaDeProjeçãoDeVendasToolStripMenuItem.Image = My.Resources.Resources.chart_bar
        Me.MapaDeProjeçãoDeVendasToolStripMenuItem.Name = "MapaDeProjeçãoDeVendasToolStripMenuItem"
        Me.MapaDeProjeçãoDeVendasToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.MapaDeProjeçãoDeVendasToolStripMenuItem.Text = "Mapa de Projeção de Vendas"
        '
        'EstatísticasDeVendasProdutosToolStripMenuItem
        '
        Me.EstatísticasDeVendasProdutosToolStripMenuItem.Image = My.Resources.Resources.chart_bar
        Me.EstatísticasDeVendasProdutosToolStripMenuItem.Name = "EstatísticasDeVendasProdutosToolStripMenuItem"
        Me.EstatísticasDeVendasProdutosToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.EstatísticasDeVendasProdutosToolStripMenuItem.Text = "Estatísticas de Vendas/Produtos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(402, 6)
        '
        'ListaDeProdutosEmEstoqueToolStripMenuItem
        '
        Me.ListaDeProdutosEmEstoqueToolStripMenuItem.Image = My.Resources.Resources.report
        Me.ListaDeProdutosEmEstoqueToolStripMenuItem.Name = "ListaDeProdutosEmEstoqueToolStripMenuItem"
        Me.ListaDeProdutosEmEstoqueToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.ListaDeProdutosEmEstoqueToolStripMenuItem.Text = "Lista de Produtos em Estoque"
        '
        'HistóricoDeProdutosToolStripMenuItem
        '
        Me.HistóricoDeProdutosToolStripMenuItem.Image = My.Resources.Resources.report
        Me.HistóricoDeProdutosToolStripMenuItem.Name = "HistóricoDeProdutosToolStripMenuItem"
        Me.HistóricoDeProdutosToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.HistóricoDeProdutosToolStripMenuItem.Text = "&Histórico de Produtos"
        '
        'BaixaDiretaDeProdutosToolStripMenuItem
        '
        Me.BaixaDiretaDeProdutosToolStripMenuItem.Image = My.Resources.Resources.bar_code_icon
        Me.BaixaDiretaDeProdutosToolStripMenuItem.Name = "BaixaDiretaDeProdutosToolStripMenuItem"
        Me.BaixaDiretaDeProdutosToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.BaixaDiretaDeProdutosToolStripMenuItem.Text = "&Baixa Direta de Produtos"
        '
        'AtualizaçãoDePreçosToolStripMenuItem
        '
        Me.AtualizaçãoDePreçosToolStripMenuItem.Image = My.Resources.Resources.tick
        Me.AtualizaçãoDePreçosToolStripMenuItem.Name = "AtualizaçãoDePreçosToolStripMenuItem"
        Me.AtualizaçãoDePreçosToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.AtualizaçãoDePreçosToolStripMenuItem.Text = "&Atualização de Preços"
        '
        'SolicitaçõesDeEtiquetasToolStripMenuItem
        '
        Me.SolicitaçõesDeEtiquetasToolStripMenuItem.Image = My.Resources.Resources.bar_code_icon
        Me.SolicitaçõesDeEtiquetasToolStripMenuItem.Name = "SolicitaçõesDeEtiquetasToolStripMenuItem"
        Me.SolicitaçõesDeEtiquetasToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.SolicitaçõesDeEtiquetasToolStripMenuItem.Text = "&Solicitações de Etiquetas"
        '
        'EmissãoDeEtiquetasDeCódigoDeBarrasToolStripMenuItem
        '
        Me.EmissãoDeEtiquetasDeCódigoDeBarrasToolStripMenuItem.Image = My.Resources.Resources.barcode_icon
        Me.EmissãoDeEtiquetasDeCódigoDeBarrasToolStripMenuItem.Name = "EmissãoDeEtiquetasDeCódigoDeBarrasToolStripMenuItem"
        Me.EmissãoDeEtiquetasDeCódigoDeBarrasToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.EmissãoDeEtiquetasDeCódigoDeBarrasToolStripMenuItem.Text = "&Emissão de Etiquetas de Código de Barras"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(402, 6)
        '
        'BalançoToolStripMenuItem
        '
        Me.BalançoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColetarBalançoToolStripMenuItem, Me.HistóricoDeBalançoToolStripMenuItem})
        Me.BalançoToolStripMenuItem.Name = "BalançoToolStripMenuItem"
        Me.BalançoToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.BalançoToolStripMenuItem.Text = "&Balanço"
        '
        'ColetarBalançoToolStripMenuItem
        '
        Me.ColetarBalançoToolStripMenuItem.Name = "ColetarBalançoToolStripMenuItem"
        Me.ColetarBalançoToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ColetarBalançoToolStripMenuItem.Text = "&Coletar Balanço"
        '
        'HistóricoDeBalançoToolStripMenuItem
        '
        Me.HistóricoDeBalançoToolStripMenuItem.Name = "HistóricoDeBalançoToolStripMenuItem"
        Me.HistóricoDeBalançoToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.HistóricoDeBalançoToolStripMenuItem.Text = "&Histórico de Balanço"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(402, 6)
        '
        'ExcluirProdutosToolStripMenuItem
        '
        Me.ExcluirProdutosToolStripMenuItem.Image = My.Resources.Resources.cross
        Me.ExcluirProdutosToolStripMenuItem.Name = "ExcluirProdutosToolStripMenuItem"
        Me.ExcluirProdutosToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.ExcluirProdutosToolStripMenuItem.Text = "&Excluir Produtos"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(402, 6)
        '
        'VerificaçãoDeVendasCaneladasRemotoToolStripMenuItem
        '
        Me.VerificaçãoDeVendasCaneladasRemotoToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VerificaçãoDeVendasCaneladasRemotoToolStripMenuItem.ForeColor = System.Drawing.Color.Blue
        Me.VerificaçãoDeVendasCaneladasRemotoToolStripMenuItem.Image = My.Resources.Resources.satellite_icon
        Me.VerificaçãoDeVendasCaneladasRemotoToolStripMenuItem.Name = "VerificaçãoDeVendasCaneladasRemotoToolStripMenuItem"
        Me.VerificaçãoDeVendasCaneladasRemotoToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.VerificaçãoDeVendasCaneladasRemotoToolStripMenuItem.Text = "&Verificação de Vendas Canceladas (Remoto)"
        '
        'ComprasToolStripMenuItem
        '
        Me.ComprasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PedidoDeComprasToolStripMenuItem, Me.MapaDePrevisãoDeComprasToolStripMenuItem, Me.PedidoDeCompraDeFranquiasToolStripMenuItem, Me.RelatorioDePedidosToolStripMenuItem, Me.ToolStripSeparator17, Me.CodigoDeBarrasAuxiliaresToolStripMenuItem})
        Me.ComprasToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComprasToolStripMenuItem.Image = My.Resources.Resources.cart
        Me.ComprasToolStripMenuItem.Name = "ComprasToolStripMenuItem"
        Me.ComprasToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.ComprasToolStripMenuItem.Text = "&Compras"
        '
        'PedidoDeComprasToolStripMenuItem
        '
        Me.PedidoDeComprasToolStripMenuItem.Image = My.Resources.Resources.calculator_edit
        Me.PedidoDeComprasToolStripMenuItem.Name = "PedidoDeComprasToolStripMenuItem"
        Me.PedidoDeComprasToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.PedidoDeComprasToolStripMenuItem.Text = "&Pedido de Compras"
        '
        'MapaDePrevisãoDeComprasToolStripMenuItem
        '
        Me.MapaDePrevisãoDeComprasToolStripMenuItem.Image = My.Resources.Resources.chart_bar
        Me.MapaDePrevisãoDeComprasToolStripMenuItem.Name = "MapaDePrevisãoDeComprasToolStripMenuItem"
        Me.MapaDePrevisãoDeComprasToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.MapaDePrevisãoDeComprasToolStripMenuItem.Text = "&Mapa de Previsão de Compras"
        '
        'PedidoDeCompraDeFranquiasToolStripMenuItem
        '
        Me.PedidoDeCompraDeFranquiasToolStripMenuItem.ForeColor = System.Drawing.Color.SeaGreen
        Me.PedidoDeCompraDeFranquiasToolStripMenuItem.Image = My.Resources.Resources.nfe
        Me.PedidoDeCompraDeFranquiasToolStripMenuItem.Name = "PedidoDeCompraDeFranquiasToolStripMenuItem"
        Me.PedidoDeCompraDeFranquiasToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.PedidoDeCompraDeFranquiasToolStripMenuItem.Text = "Pedidos/NFe"
        '
        'RelatorioDePedidosToolStripMenuItem
        '
        Me.RelatorioDePedidosToolStripMenuItem.Image = My.Resources.Resources.report
        Me.RelatorioDePedidosToolStripMenuItem.Name = "RelatorioDePedidosToolStripMenuItem"
        Me.RelatorioDePedidosToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.RelatorioDePedidosToolStripMenuItem.Text = "&Relatorio de Pedidos"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(247, 6)
        '
        'CodigoDeBarrasAuxiliaresToolStripMenuItem
        '
        Me.CodigoDeBarrasAuxiliaresToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodigoDeBarrasAuxiliaresToolStripMenuItem.Image = My.Resources.Resources.barcode_icon
        Me.CodigoDeBarrasAuxiliaresToolStripMenuItem.Name = "CodigoDeBarrasAuxiliaresToolStripMenuItem"
        Me.CodigoDeBarrasAuxiliaresToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.CodigoDeBarrasAuxiliaresToolStripMenuItem.Text = "&Código de Barras Auxiliares"
        '
        'UtilitariosToolStripMenuItem
        '
        Me.UtilitariosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UsuáriosToolStripMenuItem, Me.AlterarSenhaToolStripMenuItem, Me.MensagensToolStripMenuItem, Me.ToolStripSeparator12, Me.RegistroDoSistemaToolStripMenuItem, Me.AtivaçãoDeSoftwareToolStripMenuItem, Me.ToolStripSeparator13, Me.BackupLocalToolStripMenuItem, Me.ZerarEstoqueToolStripMenuItem, Me.CompactarDadosToolStripMenuItem, Me.CorreçãoDeCadastroDeProdutosToolStripMenuItem, Me.RegistroDeOperaçõesLogsToolStripMenuItem, Me.ComandosExternosToolStripMenuItem, Me.EnvioDeArquivosPeltebexUpToolStripMenuItem, Me.DesbloquearRecebimentoToolStripMenuItem, Me.DebloquearTransferenciaToolStripMenuItem, Me.ToolStripSeparator16, Me.TransmitirCopiasDeNFesToolStripMenuItem})
        Me.UtilitariosToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UtilitariosToolStripMenuItem.Image = My.Resources.Resources.cog
        Me.UtilitariosToolStripMenuItem.Name = "UtilitariosToolStripMenuItem"
        Me.UtilitariosToolStripMenuItem.Size = New System.Drawing.Size(89, 20)
        Me.UtilitariosToolStripMenuItem.Text = "&Utilitarios"
        '
        'UsuáriosToolStripMenuItem
        '
        Me.UsuáriosToolStripMenuItem.Image = My.Resources.Resources.group
        Me.UsuáriosToolStripMenuItem.Name = "UsuáriosToolStripMenuItem"
        Me.UsuáriosToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.UsuáriosToolStripMenuItem.Text = "&Usuários"
        '
        'AlterarSenhaToolStripMenuItem
        '
        Me.AlterarSenhaToolStripMenuItem.Image = My.Resources.Resources.key
        Me.AlterarSenhaToolStripMenuItem.Name = "AlterarSenhaToolStripMenuItem"
        Me.AlterarSenhaToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.AlterarSenhaToolStripMenuItem.Text = "&Alterar Senha"
        '
        'MensagensToolStripMenuItem
        '
        Me.MensagensToolStripMenuItem.Image = My.Resources.Resources.user_comment
        Me.MensagensToolStripMenuItem.Name = "MensagensToolStripMenuItem"
        Me.MensagensToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.MensagensToolStripMenuItem.Text = "&Mensagens"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(270, 6)
        '
        'RegistroDoSistemaToolStripMenuItem
        '
        Me.RegistroDoSistemaToolStripMenuItem.Image = My.Resources.Resources.script
        Me.RegistroDoSistemaToolStripMenuItem.Name = "RegistroDoSistemaToolStripMenuItem"
        Me.RegistroDoSistemaToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.RegistroDoSistemaToolStripMenuItem.Text = "Registro do &Sistema"
        '
        'AtivaçãoDeSoftwareToolStripMenuItem
        '
        Me.AtivaçãoDeSoftwareToolStripMenuItem.Image = My.Resources.Resources.tick
        Me.AtivaçãoDeSoftwareToolStripMenuItem.Name = "AtivaçãoDeSoftwareToolStripMenuItem"
        Me.AtivaçãoDeSoftwareToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.AtivaçãoDeSoftwareToolStripMenuItem.Text = "&Ativação de Software"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(270, 6)
        '
        'BackupLocalToolStripMenuItem
        '
        Me.BackupLocalToolStripMenuItem.Image = My.Resources.Resources.computer
        Me.BackupLocalToolStripMenuItem.Name = "BackupLocalToolStripMenuItem"
        Me.BackupLocalToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.BackupLocalToolStripMenuItem.Text = "&Backup Local"
        '
        'ZerarEstoqueToolStripMenuItem
        '
        Me.ZerarEstoqueToolStripMenuItem.Image = My.Resources.Resources.cross
        Me.ZerarEstoqueToolStripMenuItem.Name = "ZerarEstoqueToolStripMenuItem"
        Me.ZerarEstoqueToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.ZerarEstoqueToolStripMenuItem.Text = "&Zerar Estoque"
        '
        'CompactarDadosToolStripMenuItem
        '
        Me.CompactarDadosToolStripMenuItem.Image = My.Resources.Resources.disk_multiple
        Me.CompactarDadosToolStripMenuItem.Name = "CompactarDadosToolStripMenuItem"
        Me.CompactarDadosToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.CompactarDadosToolStripMenuItem.Text = "Compactar &Dados"
        '
        'CorreçãoDeCadastroDeProdutosToolStripMenuItem
        '
        Me.CorreçãoDeCadastroDeProdutosToolStripMenuItem.Image = My.Resources.Resources.page_edit
        Me.CorreçãoDeCadastroDeProdutosToolStripMenuItem.Name = "CorreçãoDeCadastroDeProdutosToolStripMenuItem"
        Me.CorreçãoDeCadastroDeProdutosToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.CorreçãoDeCadastroDeProdutosToolStripMenuItem.Text = "&Correção de Cadastro de Produtos"
        '
        'RegistroDeOperaçõesLogsToolStripMenuItem
        '
        Me.RegistroDeOperaçõesLogsToolStripMenuItem.Image = My.Resources.Resources.report
        Me.RegistroDeOperaçõesLogsToolStripMenuItem.Name = "RegistroDeOperaçõesLogsToolStripMenuItem"
        Me.RegistroDeOperaçõesLogsToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.RegistroDeOperaçõesLogsToolStripMenuItem.Text = "&Registro de Operações (Logs)"
        '
        'ComandosExternosToolStripMenuItem
        '
        Me.ComandosExternosToolStripMenuItem.ForeColor = System.Drawing.Color.Maroon
        Me.ComandosExternosToolStripMenuItem.Image = My.Resources.Resources.cog
        Me.ComandosExternosToolStripMenuItem.Name = "ComandosExternosToolStripMenuItem"
        Me.ComandosExternosToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.ComandosExternosToolStripMenuItem.Text = "&Comandos Externos"
        '
        'EnvioDeArquivosPeltebexUpToolStripMenuItem
        '
        Me.EnvioDeArquivosPeltebexUpToolStripMenuItem.ForeColor = System.Drawing.Color.Green
        Me.EnvioDeArquivosPeltebexUpToolStripMenuItem.Image = My.Resources.Resources.wrench_orange
        Me.EnvioDeArquivosPeltebexUpToolStripMenuItem.Name = "EnvioDeArquivosPeltebexUpToolStripMenuItem"
        Me.EnvioDeArquivosPeltebexUpToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.EnvioDeArquivosPeltebexUpToolStripMenuItem.Text = "&Envio de Arquivos (Peltebex Up)"
        '
        'DesbloquearRecebimentoToolStripMenuItem
        '
        Me.DesbloquearRecebimentoToolStripMenuItem.Image = My.Resources.Resources.key
        Me.DesbloquearRecebimentoToolStripMenuItem.Name = "DesbloquearRecebimentoToolStripMenuItem"
        Me.DesbloquearRecebimentoToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.DesbloquearRecebimentoToolStripMenuItem.Text = "Desbloquear Recebimento"
        '
        'DebloquearTransferenciaToolStripMenuItem
        '
        Me.DebloquearTransferenciaToolStripMenuItem.Image = My.Resources.Resources.key
        Me.DebloquearTransferenciaToolStripMenuItem.Name = "DebloquearTransferenciaToolStripMenuItem"
        Me.DebloquearTransferenciaToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.DebloquearTransferenciaToolStripMenuItem.Text = "Desbloquear Transferência"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(270, 6)
        '
        'TransmitirCopiasDeNFesToolStripMenuItem
        '
        Me.TransmitirCopiasDeNFesToolStripMenuItem.Image = My.Resources.Resources.attach
        Me.TransmitirCopiasDeNFesToolStripMenuItem.Name = "TransmitirCopiasDeNFesToolStripMenuItem"
        Me.TransmitirCopiasDeNFesToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.TransmitirCopiasDeNFesToolStripMenuItem.Text = "&Transmitir Copias de NF-es"
        '
        'SairToolStripMenuItem
        '
        Me.SairToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SairToolStripMenuItem.Image = My.Resources.Resources.door_in
        Me.SairToolStripMenuItem.Name = "SairToolStripMenuItem"
        Me.SairToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.SairToolStripMenuItem.Text = "&Sair"
        '
        'Principal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.BackgroundImage = My.Resources.Resources.FundoEscuro
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1015, 749)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Principal"
        Me.Text = "WeldaVex V 4.0 - Sistema de Gerenciamento Administrativo de Lojas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PicFra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPosLoja, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEtique, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMensa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBarras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCtaPgar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicRecebimento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCompra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSuporte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEstatisticas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicFuncionarios, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicFec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvContratos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvSeguro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PicStilo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMinimizar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgvPedFra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region

End Class
