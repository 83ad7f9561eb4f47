' Handlers on the franchise order form that look up an order by number, register its collection,
' and mark or unmark it as prepared. The search loads both grids through CarregaGrid and
' CarregaGrid2 and selects the matching row. It then fills the totals, product list, supplier and
' franchise-address labels from that selected row. The double-click and prepare handlers act on
' the selected row and its column values, and reload both grids afterwards so the display shows
' the change.
Imports System.Data.SqlClient

Partial Public Class PedFranquias
    Inherits System.Windows.Forms.Form

    Private Sub btnPesqPed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesqPed.Click

        Dim wtitulo, wprompt, wvalmen, wcmen As String, wvalid As Object, xdvp As SqlDataReader
        wtitulo = "Pesquisa de Pedido de Compra"
        wcmen = 0
        wprompt = "Informe o Numero do Pedido: "
        wvalid = InputBox(wprompt, wtitulo, wcmen, 200, 200)
        '''tratamento para valor numerico no code da database 
        Try
            ' The input goes through CDbl and back into a string, so "0012" becomes "12" and
            ' compares equal to the grid's column 0 later. Any non-numeric or empty answer falls
            ' back to 0.
            wcmen = CDbl(wvalid)
        Catch ex As Exception
            wcmen = 0
        End Try
        Dim wdfabric As New ClnVendas
        xdvp = wdfabric.BuscaPedido(wcmen)
        If xdvp.Read Then
            ' Both date pickers take the order's date so the grid reload below is narrowed to that
            ' day.
            dtpDatFin.Text = xdvp!data
            dtpDatIni.Text = xdvp!data
            cmbFranquia.SelectedIndex = 0

            CarregaGrid()

            wdados = 0
            ' Finds the row whose column 0 equals the searched number and makes it current.
            ' Setting the counter to RowCount ends the loop after the first match. Later steps
            ' read the current row, so without a match they use whatever row the grid left
            ' current.
            Do While wdados <= dgv.RowCount - 1

                If CStr(dgv.Rows(wdados).Cells(0).Value) = wcmen Then
                    dgv.CurrentCell = dgv.Item(0, wdados)
                    wdados = dgv.RowCount
                End If
                wdados = wdados + 1
            Loop
            CarregaGrid2()
            wdados = 0
            lblTPedido.Text = dgv.RowCount
            lblTPrev.Text = 0.0#
            lblTReceb.Text = 0.0#
            lblTDif.Text = 0.0#
            lblTPComi.Text = 0.0#
            lblTRComi.Text = 0.0#
            lblTDComi.Text = 0.0#
            ' Running totals are kept in the label texts: column 5 is summed into lblTPrev and
            ' column 4 into lblTReceb, with their difference in lblTDif. For example, 100 and 80
            ' give 20. Columns 6 and 7 are summed and differenced the same way into the commission
            ' labels.
            Do While wdados <= dgv.RowCount - 1
                lblTPrev.Text += dgv.Rows(wdados).Cells(5).Value
                lblTReceb.Text += dgv.Rows(wdados).Cells(4).Value
                lblTDif.Text = lblTPrev.Text - lblTReceb.Text
                lblTPComi.Text += dgv.Rows(wdados).Cells(6).Value
                lblTRComi.Text += dgv.Rows(wdados).Cells(7).Value
                lblTDComi.Text = lblTPComi.Text - lblTRComi.Text
                wdados = wdados + 1
            Loop
            ' Currency formatting is applied once, after every row has been summed.
            lblTPrev.Text = FormatCurrency(lblTPrev.Text, 2)
            lblTReceb.Text = FormatCurrency(lblTReceb.Text, 2)
            lblTDif.Text = FormatCurrency(lblTDif.Text, 2)
            lblTPComi.Text = FormatCurrency(lblTPComi.Text, 2)
            lblTRComi.Text = FormatCurrency(lblTRComi.Text, 2)
            lblTDComi.Text = FormatCurrency(lblTDComi.Text, 2)
            '''''''Carrega os Produtos Deste Pedido no ComboBox Produtos
            cmbProdutos.Items.Clear()
            Try
                Dim wdfabric4 As New ClnProduto
                Dim xdvp4 As SqlDataReader

                xdvp4 = wdfabric4.PesquisaProFor(dgv.CurrentRow.Cells(18).Value)
                Do While xdvp4.Read
                    ' Each item starts with Sequencia padded or cut to exactly 6 characters, so
                    ' "12" becomes "12    " followed by the description. The first 6 characters
                    ' are read back as the product key further down.
                    cmbProdutos.Items.Add((CStr(xdvp4("Sequencia")) & "      ").Substring(0, 6) & xdvp4("Descricao"))
                Loop
                xdvp4.Close()
            Catch ex As Exception
                cmbProdutos.Items.Add("0   Tabela Vazia")
            End Try

            Try
                ' An empty product list makes this assignment throw, and the error is ignored.
                cmbProdutos.SelectedIndex = 0
            Catch ex As Exception
            End Try

            Try
                txtObservacao.Text = dgv.CurrentRow.Cells(17).Value
            Catch ex As Exception

            End Try
            ' The labels are cleared first so values from a previous search don't remain if the
            ' lookups below fail.
            lblPedido.Text = ""
            lblCodFor.Text = ""
            lblIPFranquia.Text = ""
            Try
                lblPedido.Text = dgv.CurrentRow.Cells(0).Value
                lblCodFor.Text = dgv.CurrentRow.Cells(18).Value
                Dim wdfabric6 As New ClnVendas
                Dim xdvp6 As SqlDataReader
                xdvp6 = wdfabric6.BuscaIPFranquia(dgv.CurrentRow.Cells(2).Value)
                Do While xdvp6.Read
                    ' If several rows come back, the last one's endereco is what stays in the
                    ' label.
                    lblIPFranquia.Text = xdvp6!endereco
                Loop
                xdvp6.Close()

            Catch ex As Exception
            End Try

            Dim wdfabric2 As New ClnProduto
            Dim xdvp2 As SqlDataReader
            Try

                ' Recovers the sequence from the first 6 characters of the selected product text.
                ' A shorter text makes Substring throw, and the catch sets the product label to
                ' "0".
                xdvp2 = wdfabric2.PesquiPedFor(Trim(cmbProdutos.Text.Substring(0, 6)))
                Do While xdvp2.Read
                    lblProduto.Text = xdvp2!cod_pro
                    txtValor.Text = xdvp2!Valor
                    txtFator.Text = xdvp2!fator
                Loop
                xdvp2.Close()
            Catch ex As Exception
                lblProduto.Text = "0"
            End Try

        End If
        xdvp.Close()

    End Sub

    
    Private Sub dgv_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv.DoubleClick

        ' The franchise-address label must hold more than 5 characters, which only a successful
        ' search fills. Column 9 must be "A" and column 12 must be "*".
        If dgv2.RowCount > 0 AndAlso lblIPFranquia.Text.Length > 5 AndAlso dgv.CurrentRow IsNot Nothing AndAlso dgv.CurrentRow.Cells(9).Value = "A" AndAlso dgv.CurrentRow.Cells(12).Value = "*" Then
            'registra a coleta
            If dgv2.CurrentRow.Cells(4).Value <= 0 Then
                ' The collection number is asked only when column 4 of the current dgv2 row is
                ' zero or less. It is saved as Observacao against the order's sequence through
                ' PedidoColeta.
                Dim wdfabric As New ClnVendas
                Dim wseq As String = dgv.CurrentRow.Cells(0).Value
                Dim wtitulo, wprompt, wcmen As String, wvalid As Object
                wtitulo = "Registro de Coletas e Observações"
                wcmen = 0
                wprompt = "Informe o Numero da Coleta: "
                wvalid = InputBox(wprompt, wtitulo, wcmen, 200, 200)
                Try
                    wcmen = wvalid
                Catch ex As Exception
                    wcmen = 0
                End Try
                With wdfabric
                    .Observacao = wcmen
                    .Sequencia = dgv.CurrentRow.Cells(0).Value
                End With
                TSSL.Text = "Atualizando Base Local...Aguarde!!"
                wdfabric.PedidoColeta()

            End If
            ' Both grids reload even when no collection was asked for.
            CarregaGrid()
            CarregaGrid2()
        Else
            MessageBox.Show("Para Registrar a Coleta o Pedido Precisa estar Separado e Ativo", "Atenção")
        End If


    End Sub

    Private Sub btnPrepararPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrepararPedido.Click


        ' The double-click path requires column 12 to be "*", and this one requires it not to be,
        ' so a row qualifies for only one of the two actions at a time.
        If dgv.CurrentRow IsNot Nothing AndAlso dgv.CurrentRow.Cells(9).Value = "A" And dgv.CurrentRow.Cells(12).Value <> "*" Then 'Se o Pedido está Depositado Marca Com * Tp_Lan

            Dim wfabric As New ClnVendas
            ' A blank column 11 means preparing the order, sent as TpLan "*". Otherwise the
            ' preparation is cancelled by sending an empty TpLan to the same PedidoPreparado call.
            If Trim(dgv.CurrentRow.Cells(11).Value) = "" Then 'Marca o Pedido como Preparado
                ' DialogResult.Yes and vbYes are both 6, so the round trip through CStr into an
                ' Integer still compares correctly.
                Dim vMsg As Integer = CStr(MessageBox.Show("Confirma Preparação do Pedido?", "Atenção", MessageBoxButtons.YesNo))
                If vMsg = vbYes Then
                    With wfabric
                        .TpLan = "*"
                        .Sequencia = dgv.CurrentRow.Cells(0).Value
                    End With
                    TSSL.Text = "Atualizando Base Local...Aguarde!!"
                    wfabric.PedidoPreparado()
                    TSSL.Text = "...."
                End If
            Else
                Dim vMsg As Integer = CStr(MessageBox.Show("Cancelar Preparação de Pedido?", "Atenção", MessageBoxButtons.YesNo))
                If vMsg = vbYes Then
                    With wfabric
                        .TpLan = ""
                        .Sequencia = dgv.CurrentRow.Cells(0).Value
                    End With
                    TSSL.Text = "Atualizando Base Local...Aguarde!!"
                    wfabric.PedidoPreparado()
                    TSSL.Text = "...."
                End If
            End If
            ' The grids reload whether the user answered Yes or No.
            CarregaGrid()
            CarregaGrid2()
        Else
            MessageBox.Show("Não é Possível Realizar este Processo")
        End If

    End Sub

End Class
