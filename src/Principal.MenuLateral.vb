' Event handlers for the main window's side menu and icon bar, connected to menu item and picture
' box events through Handles clauses. Most clicks only open another form. ShowDialog blocks the
' main window until that form closes, while Show followed by Activate opens a non-modal window or
' brings an open one to the front. Hover handlers write a caption into ToolStripStatusLabel5. A
' few handlers work in place: mailing a chosen file with SMTP settings read from the Login form,
' compacting sales data through ClnVendas, unlocking the transfer or receiving module and logging
' it through ClnAcerto, and switching the window border through the wStilo field.
Imports System.Net.Mail

Partial Public Class Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Border state used only by PicStilo_Click, where 0 means sizable and 1 means borderless. It
    ''' starts at 0, the Integer default, whatever border the designer set, so the first click
    ''' always makes the window borderless.
    ''' </summary>
    Private wStilo As Integer

    ''' <summary>
    ''' These handlers call the form class names directly, so they use Visual Basic default
    ''' instances. Each click reuses the same instance, and ShowDialog keeps the main window blocked
    ''' until the dialog returns.
    ''' </summary>
    Private Sub RelatorioDeCreditosFuturosCartõesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelatorioDeCreditosFuturosCartõesToolStripMenuItem.Click
        PrevFinanceira.ShowDialog()
    End Sub

    Private Sub ExclusãoDeCreditoDeLançamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExclusãoDeCreditoDeLançamentoToolStripMenuItem.Click
        Creditos.ShowDialog()
    End Sub

    Private Sub CancelamentoDeCupomDeVendaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelamentoDeCupomDeVendaToolStripMenuItem.Click
        Cupom.ShowDialog()
    End Sub

    Private Sub CorreçãoDeVendaDeFuncionariosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CorreçãoDeVendaDeFuncionariosToolStripMenuItem.Click
        CorreVendas.ShowDialog()
    End Sub

    Private Sub FolhaCaixaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FolhaCaixaToolStripMenuItem.Click
        FolhaCaixa.ShowDialog()
    End Sub

    Private Sub PlanoDeContasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlanoDeContasToolStripMenuItem.Click
        PlanCta.ShowDialog()
    End Sub

    Private Sub CalendárioDeVendasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CalendárioDeVendasToolStripMenuItem.Click
        CalendarioLoja.ShowDialog()
    End Sub

    Private Sub EmissãoDeEtiquetasDeCódigoDeBarrasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmissãoDeEtiquetasDeCódigoDeBarrasToolStripMenuItem.Click
        Etiquetas.ShowDialog()
    End Sub

    Private Sub MapaDeContasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapaDeContasToolStripMenuItem.Click
        MapaFinance.ShowDialog()
    End Sub

    Private Sub RegistroDeOperaçõesLogsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegistroDeOperaçõesLogsToolStripMenuItem.Click
        RegAtivExc.ShowDialog()
    End Sub

    Private Sub RankingDeFuncionáriosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RankingDeFuncionáriosToolStripMenuItem.Click
        ' Show returns at once and leaves the ranking window open next to the main one. Activate
        ' then gives it focus, which also brings it forward when a later click finds it already
        ' open.
        RankFunc.Show()
        RankFunc.Activate()
    End Sub

    Private Sub PedidoDeComprasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PedidoDeComprasToolStripMenuItem.Click
        Compra.ShowDialog()
    End Sub

    Private Sub PicFec_Click(sender As Object, e As EventArgs) Handles PicFec.Click
        FecCaixa.ShowDialog()
    End Sub

    ''' <summary>
    ''' The caption stays until another hover handler overwrites it, because no handler clears it
    ''' when the pointer leaves the icon.
    ''' </summary>
    Private Sub PicFec_MouseHover(sender As Object, e As EventArgs) Handles PicFec.MouseHover
        ToolStripStatusLabel5.Text = "Fechamento de Caixa"
    End Sub

    ''' <summary>
    ''' Raised when the pointer rests over the form's own surface rather than over a child control,
    ''' and puts the general application title back in the status bar.
    ''' </summary>
    Private Sub Principal_MouseHover(sender As Object, e As EventArgs) Handles MyBase.MouseHover
        ToolStripStatusLabel5.Text = "WeldaVex V 4.0 - Sistema de Gerenciamento Administrativo de Lojas"
    End Sub

    ''' <summary>
    ''' Uses the same label form instance as the barcode label menu item, so either route shows the
    ''' same dialog.
    ''' </summary>
    Private Sub PicBarras_Click(sender As Object, e As EventArgs) Handles PicBarras.Click
        Etiquetas.ShowDialog()
    End Sub

    Private Sub PicBarras_MouseHover(sender As Object, e As EventArgs) Handles PicBarras.MouseHover
        ToolStripStatusLabel5.Text = "Emissão de Código de Barras"
    End Sub

    Private Sub PicSuporte_Click(sender As Object, e As EventArgs) Handles PicSuporte.Click
        Suporte.ShowDialog()
    End Sub

    Private Sub PicSuporte_MouseHover(sender As Object, e As EventArgs) Handles PicSuporte.MouseHover
        ToolStripStatusLabel5.Text = "Registro de Suporte"
    End Sub

    Private Sub PicCtaPgar_Click(sender As Object, e As EventArgs) Handles PicCtaPgar.Click
        ContasP.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the same purchase order dialog instance as the purchase order menu item.
    ''' </summary>
    Private Sub PicCompra_Click(sender As Object, e As EventArgs) Handles PicCompra.Click
        Compra.ShowDialog()
    End Sub

    Private Sub PicCompra_MouseHover(sender As Object, e As EventArgs) Handles PicCompra.MouseHover
        ToolStripStatusLabel5.Text = "Pedido de Compra"
    End Sub

    Private Sub PicEstatisticas_Click(sender As Object, e As EventArgs) Handles PicEstatisticas.Click
        Estatisticas.ShowDialog()
    End Sub

    Private Sub PicEstatisticas_MouseHover(sender As Object, e As EventArgs) Handles PicEstatisticas.MouseHover
        ToolStripStatusLabel5.Text = "Estatísticas de Produtos"
    End Sub

    Private Sub PicRecebimento_Click(sender As Object, e As EventArgs) Handles PicRecebimento.Click
        Recebimento.ShowDialog()
    End Sub

    Private Sub PicRecebimento_MouseHover(sender As Object, e As EventArgs) Handles PicRecebimento.MouseHover
        ToolStripStatusLabel5.Text = "Recebimento de Mercadorias"
    End Sub

    Private Sub PicFuncionarios_Click(sender As Object, e As EventArgs) Handles PicFuncionarios.Click
        ' Non-modal, so the employee window can stay open while the main window is used. A second
        ' click only focuses it.
        Funcionarios.Show()
        Funcionarios.Activate()
    End Sub

    Private Sub PicFuncionarios_MouseHover(sender As Object, e As EventArgs) Handles PicFuncionarios.MouseHover
        ToolStripStatusLabel5.Text = "Cadastro de Funcionários"
    End Sub

    Private Sub PictNfe_MouseHover(sender As Object, e As EventArgs)
        ToolStripStatusLabel5.Text = "Emissão de Nota Fiscal Eletrônica"
    End Sub

    Private Sub MapaDeProjeçãoDeVendasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapaDeProjeçãoDeVendasToolStripMenuItem.Click
        MapProjVendas.ShowDialog()
    End Sub

    Private Sub HistóricoDeProdutosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HistóricoDeProdutosToolStripMenuItem.Click
        HistProd.Show()
        HistProd.Activate()
    End Sub

    Private Sub ExcluirProdutosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExcluirProdutosToolStripMenuItem.Click
        ExcProd.ShowDialog()
    End Sub

    Private Sub ColetarBalançoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ColetarBalançoToolStripMenuItem.Click
        Balanco.ShowDialog()
    End Sub

    Private Sub HistóricoDeBalançoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HistóricoDeBalançoToolStripMenuItem.Click
        GravBalanco.Show()
        GravBalanco.Activate()
    End Sub

    ''' <summary>
    ''' This menu item and PicMensa share one message window instance, so either click focuses the
    ''' open window instead of creating another.
    ''' </summary>
    Private Sub MensagensToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MensagensToolStripMenuItem.Click
        MMensa.Show()
        MMensa.Activate()
    End Sub

    Private Sub PicMensa_Click(sender As Object, e As EventArgs) Handles PicMensa.Click
        MMensa.Show()
        MMensa.Activate()
    End Sub

    Private Sub FornecedoresToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        Fornecedor.Show()
        Fornecedor.Activate()
    End Sub

    Private Sub BcoDeHorasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BcoDeHorasToolStripMenuItem.Click
        ConfBcoHoras.Show()
        ConfBcoHoras.Activate()
    End Sub

    Private Sub ProgramaçãoDeFériasEExâmesMédicosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProgramaçãoDeFériasEExâmesMédicosToolStripMenuItem.Click
        FeriasExames.ShowDialog()
    End Sub

    Private Sub ZerarEstoqueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZerarEstoqueToolStripMenuItem.Click
        ZeraEstoque.ShowDialog()
    End Sub

    Private Sub ValeTransportesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ValeTransportesToolStripMenuItem.Click
        ValeTransporte.Show()
        ValeTransporte.Activate()
    End Sub

    Private Sub VencimentoDeContratosDasLojasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VencimentoDeContratosDasLojasToolStripMenuItem.Click
        ContraLojas.Show()
        ContraLojas.Activate()
    End Sub

    Private Sub SolicitaçõesDeEtiquetasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SolicitaçõesDeEtiquetasToolStripMenuItem.Click
        Solicitacao.Show()
        Solicitacao.Activate()
    End Sub

    Private Sub BaixaDiretaDeProdutosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BaixaDiretaDeProdutosToolStripMenuItem.Click
        BaixaProdutos.ShowDialog()
    End Sub

    Private Sub AtualizaçãoDePreçosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AtualizaçãoDePreçosToolStripMenuItem.Click
        AtuPrecos.ShowDialog()
    End Sub

    Private Sub CorreçãoDeCadastroDeProdutosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CorreçãoDeCadastroDeProdutosToolStripMenuItem.Click
        CorreTabela.ShowDialog()
    End Sub

    Private Sub AlterarSenhaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlterarSenhaToolStripMenuItem.Click
        Senha.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shares the label request window with its menu item, opened non-modally like it.
    ''' </summary>
    Private Sub PicEtique_Click(sender As Object, e As EventArgs) Handles PicEtique.Click
        Solicitacao.Show()
        Solicitacao.Activate()
    End Sub

    Private Sub PicEtique_MouseHover(sender As Object, e As EventArgs) Handles PicEtique.MouseHover
        ToolStripStatusLabel5.Text = "Solicitação de Etiqueta de Código de Barras"
    End Sub

    Private Sub CadastroDeNCMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CadastroDeNCMToolStripMenuItem.Click
        CadNCM.Show()
        CadNCM.Activate()
    End Sub

    Private Sub PicPosLoja_Click(sender As Object, e As EventArgs) Handles PicPosLoja.Click
        Posicao.Show()
        Posicao.Activate()
    End Sub

    Private Sub PicPosLoja_MouseHover(sender As Object, e As EventArgs) Handles PicPosLoja.MouseHover
        ToolStripStatusLabel5.Text = "Posição das Unidades (Global)"
    End Sub

    Private Sub MapaDeVendasGradesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapaDeVendasGradesToolStripMenuItem.Click
        MapaGrade.ShowDialog()
    End Sub

    Private Sub ListaDeProdutosEmEstoqueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListaDeProdutosEmEstoqueToolStripMenuItem.Click
        ListaProdutos.ShowDialog()
    End Sub

    Private Sub RegistroDoSistemaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegistroDoSistemaToolStripMenuItem.Click
        Conf.ShowDialog()
    End Sub

    Private Sub ComandosExternosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ComandosExternosToolStripMenuItem.Click
        ComandoSql.ShowDialog()
    End Sub

    Private Sub PADeVendedoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PADeVendedoresToolStripMenuItem.Click
        MapaPA.ShowDialog()
    End Sub

    Private Sub EnvioDeArquivosPeltebexUpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnvioDeArquivosPeltebexUpToolStripMenuItem.Click
        Dim Mail As New MailMessage()
        Dim SmtpMail As SmtpClient = Nothing
        Dim MsgLogin As String
        ' The header text is built before the file dialog opens, so its time stamp marks the
        ' click, not the moment of sending. The sender name is read from the login form's user
        ' name box as it stands now.
        MsgLogin = "Arquivos enviados em: " & DateTime.Now & vbCrLf & "Transmitidos por: " & Login.UsernameTextBox.Text & vbCrLf & "-----------------------------------------"
        Try
            ' The file dialog opens here, inside the Try, before any mail field is set. On cancel
            ' the path is the literal "Cancelado" and nothing is sent; any other failure in this
            ' block ends in the single connection message below.
            Dim wPath As String = PegarPathArqBackup()
            If wPath = "Cancelado" Then Exit Sub
            Mail.Attachments.Add(New Attachment(wPath))
            ' The configured address is both the sender and the only recipient, added as a blind
            ' copy. No To address is set, so the file reaches only that mailbox.
            Mail.From = New MailAddress(Login.wwwtxtEmail)
            Mail.Bcc.Add(Login.wwwtxtEmail)
            Mail.Subject = "Envio de Arquivos"
            Mail.Body = MsgLogin
            SmtpMail = New SmtpClient(Login.wwwSerSMTP)
            ' The stored mail password passes through Login.Crypt before it becomes the
            ' credential. The account name is the same address used as sender.
            SmtpMail.Credentials = New System.Net.NetworkCredential(Login.wwwtxtEmail, Login.Crypt(Login.wwwSenhaEmail))
            SmtpMail.EnableSsl = True
            ' CInt on the port text throws on an empty or non-numeric setting, which then shows
            ' the same message as a network failure.
            SmtpMail.Port = CInt(Login.wwwtxtPorta)
            ' SmtpClient.Timeout is in milliseconds, so 200000 gives the send up to 200 seconds
            ' before it throws.
            SmtpMail.Timeout = 200000
            SmtpMail.Send((Mail))
            MessageBox.Show("Arquivo Enviado com sucesso")
        Catch ex As Exception
            MessageBox.Show("Email Inválido ou Falha na Conexão com Internet...")
        Finally
            ' Finally also runs after Exit Sub on cancel, so the message and any attachment it
            ' holds are disposed on every path.
            Mail.Dispose()
            ' SmtpMail is still Nothing after a cancel or after a failure before the client is
            ' built, so Dispose is called only when a client exists.
            If SmtpMail IsNot Nothing Then SmtpMail.Dispose()
        End Try
    End Sub

    Private Function PegarPathArqBackup() As String
        ' Shows a modal file picker. It returns the full path of the chosen file, or the marker
        ' text Cancelado when the dialog closes any other way. The mail handler compares against
        ' that exact text.
        Dim NomeArquivo As New OpenFileDialog()
        NomeArquivo.InitialDirectory = ""
        NomeArquivo.Filter = "txt (*.txt)|*.txt| bak (*.bak)|*.bak| zip (*.zip)|*.zip"
        NomeArquivo.Title = "Selecione um Arquivo Bak, Zip ou TXT"
        ' With both checks on, the dialog refuses names that do not exist, so a returned path
        ' pointed at an existing file when it was chosen.
        NomeArquivo.CheckFileExists = True
        NomeArquivo.CheckPathExists = True
        ' FilterIndex is 1-based. With the three entries txt, bak and zip in that order, the value
        ' 2 preselects the bak entry.
        NomeArquivo.FilterIndex = 2
        If NomeArquivo.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return NomeArquivo.FileName
        Else
            Return "Cancelado"
        End If
    End Function

    Private Sub CompactarDadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CompactarDadosToolStripMenuItem.Click
        Dim wCompact As Integer
        Dim ClVend As ClnVendas
        ' Any exception from CompactaVen ends in the Catch, which shows the error message
        ' instead of "..Ok..".
        Try
            ' MessageBox.Show returns a DialogResult. CStr turns the enum into its number text and
            ' CInt turns that back into an Integer, so Yes arrives as 6 and No as 7. The caption
            ' shows the cutoff, 45 days before today, as day/month/year.
            wCompact = CInt(CStr(MessageBox.Show("Confirma Compactação de Dados? ", "* Compactação de Dados Até : " & Trim(Format(DateTime.Now.AddDays(-45), "dd/MM/yyyy")), MessageBoxButtons.YesNo)))
            ' Only Yes compacts; any other answer leaves the data untouched.
            If wCompact = DialogResult.Yes Then
                ClVend = New ClnVendas
                ' The cutoff is recomputed from the clock here, so it differs from the one in the
                ' caption only if midnight passes while the question is on screen. CompactaVen
                ' receives it as dd/MM/yyyy text.
                ClVend.CompactaVen(Trim(Format(DateTime.Now.AddDays(-45), "dd/MM/yyyy")))
                MessageBox.Show("..Ok..", "Concluido..")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "* Compactação de Dados")
        End Try
    End Sub

    Private Sub EstatisticasFinanceiraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EstatisticasFinanceiraToolStripMenuItem.Click
        EstaFinanc.ShowDialog()
    End Sub

    Private Sub VerificaçãoDeVendasCaneladasRemotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerificaçãoDeVendasCaneladasRemotoToolStripMenuItem.Click
        ConsVendaCanceladaRemota.Show()
        ConsVendaCanceladaRemota.Activate()
    End Sub

    Private Sub PedidoDeCompraDeFranquiasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PedidoDeCompraDeFranquiasToolStripMenuItem.Click
        PedFranquias.ShowDialog()
    End Sub

    ''' <summary>
    ''' Minimizes rather than closes, which is useful mainly when the border toggle has hidden the
    ''' title bar buttons.
    ''' </summary>
    Private Sub PicMinimizar_Click(sender As Object, e As EventArgs) Handles PicMinimizar.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub PicMinimizar_MouseHover(sender As Object, e As EventArgs) Handles PicMinimizar.MouseHover
        ToolStripStatusLabel5.Text = "Minimizar Aplicação"
    End Sub

    Private Sub DebloquearTransferenciaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DebloquearTransferenciaToolStripMenuItem.Click
        ' Clears the Estatus property, calls BloqUsuTra with an empty string, then writes a
        ' ClnAcerto record saying the transfer module was unlocked. Nothing here catches
        ' exceptions, so if BloqUsuTra throws, Gravar is not reached and no record is written.
        Dim ClVendas As New ClnVendas
        Dim ClAcerto As ClnAcerto
        With ClVendas
            .Estatus = ""
        End With
        ClVendas.BloqUsuTra("")

        ClAcerto = New ClnAcerto
        With ClAcerto
            .Observacao = "Modulo de Transferência Desbloqueado"
            ' Data holds the current date and time as text in the machine's culture format, and
            ' Qtd holds the text 0.
            .Data = CStr(DateTime.Now)
            .Qtd = CStr(0)
            ' The user written to the record is whatever the login form's user name box holds at
            ' this moment.
            .Usuario = Login.UsernameTextBox.Text
        End With
        ClAcerto.Gravar()
        MessageBox.Show("Modulo Desbloqueado", "Tansferência")
    End Sub

    ''' <summary>
    ''' Follows the same steps as the transfer unlock but calls BloqUsuRec and logs the receiving
    ''' message. The two handlers differ only in that call and in their texts.
    ''' </summary>
    Private Sub DesbloquearRecebimentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesbloquearRecebimentoToolStripMenuItem.Click
        Dim ClVendas As New ClnVendas
        Dim ClAcerto As ClnAcerto
        With ClVendas
            .Estatus = ""
        End With
        ClVendas.BloqUsuRec("")

        ClAcerto = New ClnAcerto
        With ClAcerto
            .Observacao = "Modulo de Recebimento Desbloqueado"
            .Data = CStr(DateTime.Now)
            .Qtd = CStr(0)
            .Usuario = Login.UsernameTextBox.Text
        End With
        ClAcerto.Gravar()
        MessageBox.Show("Modulo Desbloqueado", "Recebimento")
    End Sub

    Private Sub PicStilo_Click(sender As Object, e As EventArgs) Handles PicStilo.Click
        ' Flips wStilo between 0 and 1. Only 0 becomes 1, so any other value would be set back to
        ' 0.
        If wStilo = 0 Then
            wStilo = 1
        Else
            wStilo = 0
        End If
        ' None removes the title bar and frame, so the window can no longer be resized or moved by
        ' its border. Sizable restores both, and clicking again switches back.
        If wStilo = 1 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Else
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If

    End Sub

    Private Sub PicFra_Click(sender As Object, e As EventArgs) Handles PicFra.Click
        ' Non-modal like the store position window opened by PicPosLoja, so both can stay open
        ' beside the main window.
        PosicaoFra.Show()
        PosicaoFra.Activate()
    End Sub

    Private Sub AutorizacoesDePagamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutorizacoesDePagamentoToolStripMenuItem.Click
        AutPagmentos.ShowDialog()
    End Sub

    Private Sub TransportadorasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TransportadorasToolStripMenuItem.Click
        Transportadoras.Show()
        Transportadoras.Activate()
    End Sub

    Private Sub TransmitirCopiasDeNFesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TransmitirCopiasDeNFesToolStripMenuItem.Click
        CompactArq.ShowDialog()
    End Sub

    Private Sub CodigoDeBarrasAuxiliaresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CodigoDeBarrasAuxiliaresToolStripMenuItem.Click
        AuxBarras.Show()
        AuxBarras.Activate()
    End Sub

    Private Sub FechamentoFranquiasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FechamentoFranquiasToolStripMenuItem.Click
        FechaFranq.ShowDialog()
    End Sub

    Private Sub RelatorioDePedidosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelatorioDePedidosToolStripMenuItem.Click
        Pedidos.ShowDialog()
    End Sub

    Private Sub FranquiasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FranquiasToolStripMenuItem.Click
        Franquias.ShowDialog()
    End Sub

End Class
