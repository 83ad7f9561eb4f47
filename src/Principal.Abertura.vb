' Main window of the application, built from a form's load handler, a timer handler, three grid
' loaders and menu handlers. Principal_Load starts two external helper programs if they are not
' running and hides or disables menus and shortcut pictures according to Login.wAcesso. It also
' stores the decrypted activation key in wAtiv, sets Login.wModulo and fills the alert grids and
' counters. Timer1_Tick reads wAtiv, Login.wModulo and the counters wTtotMensa and wTtotEtiq, so
' it depends on the load handler having run first. Menu handlers open other forms, either modally
' with ShowDialog or modelessly with Show followed by Activate.
Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports System.Data.Common
Imports System.Data.Odbc
Imports SGPlantas_II

Partial Public Class Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds dgvContratos to the first table that ClnFiliais.ListaVencCont returns for today's
    ''' date, then sizes columns by name and centres columns 0, 2 and 3 by position. Position-based
    ''' alignment depends on the column order of the returned table. Any exception stops the styling
    ''' where it failed and leaves the grid visible.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim sql As New ClnFiliais
            ' Format with "dd/MM/yyyy" gives day, month and year in that order whatever the
            ' culture's usual order is, but the "/" becomes the current culture's date separator.
            dgvContratos.DataSource = sql.ListaVencCont(Trim(Format(Date.Now, "dd/MM/yyyy"))).Tables(0)
            dgvContratos.DefaultCellStyle.BackColor = Color.Gainsboro
            dgvContratos.Columns("Contrato").Width = 80
            dgvContratos.Columns("razao").Width = 260
            dgvContratos.Columns("Vencimento").Width = 80
            dgvContratos.Columns("Negociar").Width = 80
            dgvContratos.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvContratos.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvContratos.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as CarregaGrid, for insurance renewals. The grid is shown first and hidden
    ''' again in the catch, so it stays visible only when binding and every column lookup succeed.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try
            dgvSeguro.Visible = True
            Dim sql As New ClnFiliais
            dgvSeguro.DataSource = sql.ListaVencSegu(Trim(Format(Date.Now, "dd/MM/yyyy"))).Tables(0)
            dgvSeguro.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGreen
            dgvSeguro.Columns("Data").Width = 80
            dgvSeguro.Columns("Produto").Width = 260
            dgvSeguro.Columns("Vencimento").Width = 80
            dgvSeguro.Columns("Renovar").Width = 80
            dgvSeguro.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvSeguro.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvSeguro.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Catch ex As Exception
            dgvSeguro.Visible = False
        End Try


    End Sub

  
    ''' <summary>
    ''' Loads the franchise-order grid from ClnProduto.LstPedFraq. It is called from Principal_Load
    ''' and on every 20th timer tick, so the grid is rebound each time and hidden whenever a load or
    ''' column lookup fails.
    ''' </summary>
    Private Sub CarregaGrid3()
        Try
            dgvPedFra.Visible = True
            Dim sql As New ClnProduto
            ' The argument is the date ten days before now, not today, unlike the two other grid
            ' loaders.
            dgvPedFra.DataSource = sql.LstPedFraq(Trim(Format(Date.Now.AddDays(-10), "dd/MM/yyyy"))).Tables(0)
            dgvPedFra.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSkyBlue

            dgvPedFra.Columns("Data").Width = 110
            dgvPedFra.Columns("Pedido").Width = 80
            dgvPedFra.Columns("Empresa").Width = 140
            dgvPedFra.Columns("Qtd").Width = 70
            dgvPedFra.Columns("Ent").Width = 70
            dgvPedFra.Columns("Total").Width = 90
            ' "C2" shows Total as currency with two decimals in the current culture.
            dgvPedFra.Columns("Total").DefaultCellStyle.Format = "C2"
            dgvPedFra.Columns("Fornecedor").Width = 180
            dgvPedFra.Columns("St").Width = 20
            dgvPedFra.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvPedFra.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            ' Columns 3 to 5 are right-aligned and the others centred, by position, so a change in
            ' the query's column order moves these alignments.
            dgvPedFra.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgvPedFra.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgvPedFra.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgvPedFra.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Catch ex As Exception
            dgvPedFra.Visible = False
        End Try

    End Sub

    ''' <summary>
    ''' Each tick shows the current date and time, but activation, message and label checks run only
    ''' when the wApre counter reaches 20. The counter is then reset, so those checks run once every
    ''' 20 ticks.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' A Date assigned to Text is converted implicitly to a string in the current culture's
        ' format.
        ToolStripStatusLabel1.Text = Date.Now

        'Verifica se a chave de ativação é a mesma da gerada para o computador
        wApre += 1
        If wApre = 20 Then
            ' wAtiv is the Login.Crypt result stored by Principal_Load. Calling Close does not
            ' leave this handler, so the rest of this block still runs in the same tick after the
            ' message.
            If Login.wChv_Key.ToString <> wAtiv.ToUpper Then
                MessageBox.Show("Esta versão não foi ativada..", "Opa...")
                Login.Close()
                Me.Close()
            End If
            ' The reset comes before the queries, so the next check happens 20 ticks later even
            ' when the queries below fail.
            wApre = 0
            Dim sql As ClnMensa
            Dim wResultMens As SqlDataReader
            'VERIFICA MENSAGEMS
            Try
                sql = New ClnMensa
                ' Counts messages for Login.wModulo, which Principal_Load set from the access
                ' level. When no row comes back or the query throws, wTtotMensa keeps its previous
                ' value, so the icon keeps its last state.
                wResultMens = sql.PesqMReceb3(Trim(Login.wModulo))
                If wResultMens.Read Then
                    wTtotMensa = CStr(wResultMens("Tot"))
                Else
                End If
            Catch ex As Exception
            End Try
            ' wTtotMensa holds the string from CStr, and the comparison with 0 converts it back to
            ' a number implicitly.
            If wTtotMensa <= 0 Then
                PicMensa.Visible = False
            Else
                PicMensa.Visible = True
            End If

            'VERIFICA ETIQUETAS
            Try
                sql = New ClnMensa
                ' Label count is queried for today's date. It follows the same keep-last-value
                ' rule as the message count when nothing is read.
                wResultMens = sql.PesqMReceb4(Trim(Format(Date.Now, "dd/MM/yyyy")))
                If wResultMens.Read Then
                    wTtotEtiq = CStr(wResultMens("Tot"))
                Else
                End If
            Catch ex As Exception
            End Try
            If wTtotEtiq <= 0 Then
                PicEtique.Visible = False
            Else
                PicEtique.Visible = True
            End If

            ' Refreshes the franchise grid at the same 20-tick interval.
            CarregaGrid3()
        Else
        End If

    End Sub

    ''' <summary>
    ''' Closes Login as well as this form. Login holds the key, access level and connection string
    ''' this form reads.
    ''' </summary>
    Private Sub SairToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SairToolStripMenuItem.Click
        Login.Close()
        Me.Close()
    End Sub

    Private Sub BackupLocalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupLocalToolStripMenuItem.Click
        Dim scxBakLocal As New SqlConnection

        Dim comando2 As New SqlCommand
        Dim wArquivo As String = "C:\Backup\WeldaVex.bak"
        ' The backup uses the same connection string as the rest of the session, from
        ' Login.wcxbanco.
        scxBakLocal.ConnectionString = Login.wcxbanco.ToString
        Try

            scxBakLocal.Open()

            comando2.Connection = scxBakLocal

            ' BACKUP DATABASE writes the path on the machine running SQL Server, not on this
            ' client. WITH INIT overwrites the backup sets already in WeldaVex.bak, so only the last
            ' backup is kept.
            Dim sql As String = "BACKUP DATABASE [DB_Adm] to disk = " & "'" & wArquivo & "'" & " WITH INIT"

            comando2.CommandText = sql
            ' Runs with SqlCommand's default 30-second timeout. A backup that takes longer raises
            ' an exception, which reaches the catch message below.
            comando2.ExecuteNonQuery()
            scxBakLocal.Close()
            MsgBox("BackUp realizado.")

        Catch ex As Exception
            MsgBox("Erro ao efetuar cópia de segurança" & vbCrLf & ex.Message)
        Finally
            ' Calling Close on an already closed SqlConnection raises no error, so the close in
            ' the try and this one can both run.
            scxBakLocal.Close()
        End Try
    End Sub

    Private Sub Principal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'VERIFICA SERVIÇOS DE NFE
        Dim wRodando() As Process = Process.GetProcessesByName("uninfe")
        ' GetProcessesByName matches the process name without ".exe". If any instance is running,
        ' nothing is started, and a failed Start is ignored so loading continues.
        If wRodando.Length > 0 Then
        Else
            Try
                Process.Start("C:\Unimake\UniNFe\uninfe.exe")
            Catch ex As Exception
            End Try

        End If
        'VERIFICA SERVIÇOS DE ACBRMONITOR
        wRodando = Process.GetProcessesByName("ACBrMonitor")
        If wRodando.Length > 0 Then
        Else
            Try
                Process.Start("C:\ACBrMonitorPLUS\ACBrMonitor.exe")
            Catch ex As Exception
            End Try

        End If

        ' Only the value "N" hides the franchise menus. GroupBox3 further down is shown only for
        ' "S", so any other value leaves the menus visible but the box hidden.
        If Login.wFranquias = "N" Then
            PedidoDeCompraDeFranquiasToolStripMenuItem.Visible = False
            PicFra.Visible = False
            FechamentoFranquiasToolStripMenuItem.Visible = False
        End If

        'Pedido Franquias
        CarregaGrid3()


        ToolStripStatusLabel3.Text = System.Net.Dns.GetHostName()
        ' Shows the character codes from Asc of key characters at positions 5 to 8, for example
        ' "A" shows as 65. Codes 6 and 7 are joined with no dash, and the key must be at least 9
        ' characters long or Substring throws.
        ToolStripStatusLabel4.Text = "Chave: {" & Asc(Trim(Login.wChv_Key.ToString.Substring(5, 1))) & "-" & Asc(Trim(Login.wChv_Key.ToString.Substring(6, 1))) & Asc(Trim(Login.wChv_Key.ToString.Substring(7, 1))) & "-" & Asc(Trim(Login.wChv_Key.ToString.Substring(8, 1))) & "}"
        ToolStripStatusLabel2.Text = Login.UsernameTextBox.Text
        Label1.Text = Login.wEmpreNome

        Try
            Dim sqlpcU As New ClnVendas
            Dim tabpc As SqlDataReader
            ' Reads chave_key from the first row of VerifiEmp(""), encrypts it with Login.Crypt
            ' and keeps it in wAtiv for the timer's comparison. If no row is read, wAtiv is left
            ' as it was.
            tabpc = sqlpcU.VerifiEmp("")
            If tabpc.Read Then
                wAtiv = Login.Crypt(Trim(tabpc("chave_key")))
            End If
        Catch ex As Exception
            MessageBox.Show("Acesso negado..")
        End Try

        ' Verifica nivel de acesso ao sistema e fornece acesso por modulo
        Login.wModulo = "Dpto Pessoal"
        ' The blocks below overlap and run in order, so the last matching one decides
        ' Login.wModulo. Level 4 passes <8, <7 and <6, then =4 sets "Estoque" and <5 hides
        ' pictures. Level 3 ends as "Dpto Financeiro". Level 7 and above keep "Dpto Pessoal".
        If Login.wAcesso < 8 Then
            CorreçãoDeCadastroDeProdutosToolStripMenuItem.Visible = False
            ComandosExternosToolStripMenuItem.Visible = False
            CompactarDadosToolStripMenuItem.Visible = False
        End If
        If Login.wAcesso < 7 Then
            ZerarEstoqueToolStripMenuItem.Visible = False
            UsuáriosToolStripMenuItem.Enabled = False
            RegistroDeOperaçõesLogsToolStripMenuItem.Enabled = False
            AtivaçãoDeSoftwareToolStripMenuItem.Enabled = False
            FolhaCaixaToolStripMenuItem.Enabled = False
            FolhaDePagamentoToolStripMenuItem.Enabled = False
            ExcluirProdutosToolStripMenuItem.Enabled = False
            BackupLocalToolStripMenuItem.Enabled = False
            PADeVendedoresToolStripMenuItem.Enabled = False
            DebloquearTransferenciaToolStripMenuItem.Enabled = False
            DesbloquearRecebimentoToolStripMenuItem.Enabled = False
            ZerarEstoqueToolStripMenuItem.Enabled = False
            Login.wModulo = "Dpto Financeiro"
        End If
        If Login.wAcesso < 6 Then
            ' Financeiro
            FinanceiroToolStripMenuItem.Enabled = False
            Login.wModulo = "Dpto Financeiro"
        End If
        If Login.wAcesso = 4 Then
            DptoPessoalToolStripMenuItem.Enabled = False
            FinanceiroToolStripMenuItem.Enabled = False
            Login.wModulo = "Estoque"
        End If
        ' Level 5 also passes the <6 block, so this block must stay after it to turn Financeiro
        ' back on.
        If Login.wAcesso = 5 Then
            FinanceiroToolStripMenuItem.Enabled = True
            DptoPessoalToolStripMenuItem.Enabled = False
            OperacionalToolStripMenuItem.Enabled = False
            ComprasToolStripMenuItem.Enabled = False
            PicFuncionarios.Visible = False
            PicCompra.Visible = False
            PicRecebimento.Visible = False
            PicEstatisticas.Visible = False
            Login.wModulo = "Dpto Financeiro"
        End If
        If Login.wAcesso < 5 Then
            PicFec.Visible = False
            PicFuncionarios.Visible = False
            PicCtaPgar.Visible = False
            PicPosLoja.Visible = False
            VerificaçãoDeVendasCaneladasRemotoToolStripMenuItem.Enabled = False

        End If

        ' Below 4, the four main menus are disabled. Level 4 keeps Operacional and Compras
        ' enabled.
        If Login.wAcesso < 4 Then
            DptoPessoalToolStripMenuItem.Enabled = False
            FinanceiroToolStripMenuItem.Enabled = False
            OperacionalToolStripMenuItem.Enabled = False
            ComprasToolStripMenuItem.Enabled = False

        End If

        'VERIFICA MENSAGEMS
        Dim sql As ClnMensa
        Dim wResultMens As SqlDataReader

        Try
            sql = New ClnMensa
            ' This query must follow the access blocks because it reads the Login.wModulo they
            ' set. The same check is then repeated by the timer every 20 ticks.
            wResultMens = sql.PesqMReceb3(Trim(Login.wModulo))
            If wResultMens.Read Then
                wTtotMensa = CStr(wResultMens("Tot"))
            Else
            End If
        Catch ex As Exception
        End Try
        If wTtotMensa <= 0 Then
            PicMensa.Visible = False
        Else
            PicMensa.Visible = True
        End If
        'VERIFICA ETIQUETAS
        Try
            sql = New ClnMensa
            wResultMens = sql.PesqMReceb4(Trim(Format(Date.Now, "dd/MM/yyyy")))
            If wResultMens.Read Then
                wTtotEtiq = CStr(wResultMens("Tot"))
            Else
            End If
        Catch ex As Exception
        End Try
        If wTtotEtiq <= 0 Then
            PicEtique.Visible = False
        Else
            PicEtique.Visible = True
        End If

        ' Only "S" shows the contract and insurance boxes. CarregaGrid2 can still hide dgvSeguro
        ' inside a visible GroupBox2 when its load fails.
        If Login.wMostraContr = "S" Then
            GroupBox1.Visible = True
            CarregaGrid()
            GroupBox2.Visible = True
            CarregaGrid2()
        Else
            GroupBox1.Visible = False
            GroupBox2.Visible = False
        End If

        If Login.wFranquias = "S" Then
            GroupBox3.Visible = True
        Else
            GroupBox3.Visible = False

        End If


        'VERIFICA ATUALIZAÇÂO DO PROGRAMA
        If CDate(Trim(Format(DataAtualizacaoPrograma, "dd/MM/yyyy"))) < CDate(Trim(Format(Date.Now.AddMonths(-3), "dd/MM/yyyy"))) Or CDate(Format(Login.wVerSistema, "dd/MM/yyyy")) < CDate(Trim(Format(Date.Now.AddMonths(-3), "dd/MM/yyyy"))) Then
            ToolStripStatusLabel6.Text = "Sistema Pendente de várias Atualizações "
        ElseIf CDate(Trim(Format(DataAtualizacaoPrograma, "dd/MM/yyyy"))) < Login.wVerSistema Then
            ToolStripStatusLabel6.ForeColor = Color.Indigo
            ToolStripStatusLabel6.Text = "Esta versão Não esta Atualizada.."
        Else
            ToolStripStatusLabel6.ForeColor = Color.Green
            ToolStripStatusLabel6.Text = "Ult. Atualização Disponibilizada.. " & Login.wVerSistema
        End If
        Try
            ' The logo file is looked up in the startup folder. A missing or unreadable file
            ' leaves PicLogo unchanged.
            PicLogo.Image = Image.FromFile(Application.StartupPath & "\logo.jpg")
        Catch ex As Exception
        End Try

    End Sub
    Private Sub LojasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LojasToolStripMenuItem.Click
        ' Show uses the form's default instance without waiting. Calling it again on an open form
        ' leaves only one copy.
        Filiais.Show()

    End Sub

    Private Sub FolhaDePagamentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FolhaDePagamentoToolStripMenuItem.Click
        ' ShowDialog blocks this handler until the payroll form is closed, and the menu stays
        ' unusable meanwhile.
        FolhaPgto.ShowDialog()

    End Sub

    Private Sub FuncionariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuncionariosToolStripMenuItem.Click
        ' Show followed by Activate opens the default instance or brings an already open one to
        ' the front. The same pair is used for the other catalogue forms below.
        Funcionarios.Show()
        Funcionarios.Activate()

    End Sub

    Private Sub FormaDePagamentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormaDePagamentoToolStripMenuItem.Click
        FormaPgto.ShowDialog()

    End Sub

    Private Sub AtivaçãoDeSoftwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AtivaçãoDeSoftwareToolStripMenuItem.Click
        ' Activation is modal. Whatever it changes is checked only on the next 20th tick, against
        ' the wAtiv value captured at load.
        AtivSoft.ShowDialog()

    End Sub

    Private Sub UsuáriosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsuáriosToolStripMenuItem.Click
        Usuarios.ShowDialog()

    End Sub

    Private Sub EstatísticasDeVendasProdutosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstatísticasDeVendasProdutosToolStripMenuItem.Click
        Estatisticas.ShowDialog()

    End Sub

    Private Sub EntradaDeProdutosCentralToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntradaDeProdutosCentralToolStripMenuItem.Click
        EntMercadoria.ShowDialog()

    End Sub

    Private Sub TransferênciaDeProdutosCentralToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferênciaDeProdutosCentralToolStripMenuItem.Click
        Transferencia.ShowDialog()

    End Sub

    Private Sub TransferênciaDeProdutosEntreLojasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferênciaDeProdutosEntreLojasToolStripMenuItem.Click
        TransfLoja.ShowDialog()

    End Sub

    Private Sub RecebimentoDeProdutosLojasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecebimentoDeProdutosLojasToolStripMenuItem.Click
        Recebimento.ShowDialog()

    End Sub

    Private Sub LancamentoDeDefeitosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LancamentoDeDefeitosToolStripMenuItem.Click
        Defeitos.ShowDialog()

    End Sub

    Private Sub ProdutosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProdutosToolStripMenuItem.Click
        Produto.Show()
        Produto.Activate()

    End Sub

    Private Sub CoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoresToolStripMenuItem.Click
        Cores.Show()
        Cores.Activate()

    End Sub

    Private Sub GradeDeProdutosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GradeDeProdutosToolStripMenuItem.Click
        Grades.Show()
        Grades.Activate()

    End Sub

    Private Sub FamíliasDeProdutosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FamíliasDeProdutosToolStripMenuItem.Click
        Familias.Show()
        Familias.Activate()

    End Sub

    Private Sub GruposDeProdutosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GruposDeProdutosToolStripMenuItem.Click
        Grupos.Show()
        Grupos.Activate()

    End Sub

    Private Sub FornecedoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FornecedoresToolStripMenuItem.Click
        Fornecedor.Show()

        Fornecedor.Activate()
    End Sub

    Private Sub ClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientesToolStripMenuItem.Click
        Clientes.Show()
        Clientes.Activate()

    End Sub

    Private Sub ContasAPagarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContasAPagarToolStripMenuItem.Click
        ' Payables and receivables open modally, so only one of them can be in use at a time from
        ' this window.
        ContasP.ShowDialog()

    End Sub

    Private Sub ContasAReceberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContasAReceberToolStripMenuItem.Click
        ContasR.ShowDialog()

    End Sub

    Private Sub MapaDeVendasMovimentaçãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MapaDeVendasMovimentaçãoToolStripMenuItem.Click
        MapaVendas.ShowDialog()

    End Sub

    Private Sub FechamentoDeCaixaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FechamentoDeCaixaToolStripMenuItem.Click
        ' Cash closing and its credits form open one at a time as modal dialogs.
        FecCaixa.ShowDialog()

    End Sub

    Private Sub CreditoDeFechamentoDeCaixaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreditoDeFechamentoDeCaixaToolStripMenuItem.Click
        LancCreditos.ShowDialog()

    End Sub

End Class
