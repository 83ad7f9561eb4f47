' Handles the item side of a franchise order screen: adding a product to the selected order,
' marking or unmarking the order as separated, cancelling an item, filling price fields when a
' product is picked, and printing. The order grid dgv and the item grid dgv2 supply keys by column
' index. After writes, the grids are reloaded through CarregaGrid/CarregaGrid2 and the summary
' labels are recomputed. Item additions and cancellations reach the franchise's DB_Frente catalog
' at the address in lblIPFranquia and the central DB_Adm catalog by reassigning the shared
' Login.wcxbanco string before each call.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Resources
Partial Public Class PedFranquias
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Adding is allowed only when the current order has status "A" in column 9, columns 11, 14
        ' and 15 are blank and a supplier code is loaded. If any of these fails, the "already
        ' separated" message is shown.
        If dgv.CurrentRow IsNot Nothing AndAlso Trim(dgv.CurrentRow.Cells(11).Value) = "" And dgv.CurrentRow.Cells(9).Value = "A" And Trim(dgv.CurrentRow.Cells(14).Value) = "" And Trim(dgv.CurrentRow.Cells(15).Value) = "" And lblCodFor.Text.Length > 0 Then

            Dim resp As String
            resp = MessageBox.Show("Confirma a inclusão de Itens no Pedido: " & lblPedido.Text, "Inclusão de Itens", MessageBoxButtons.YesNo)

            If resp = vbYes Then


                ' Late-bound comparison. The order number text must be numeric and above zero, and
                ' the product description must be longer than five characters, or nothing is
                ' written.
                If lblPedido.Text > 0 And txtDescricaoPro.Text.Length > 5 Then

                    Dim wErroMsg As String = ""
                    Dim PesquisaProduto As ClnProduto = New ClnProduto
                    Dim PesquisaVendas As ClnVendas = New ClnVendas
                    Dim RdRItensProduto, RdRPedidoFornecedor As SqlDataReader
                    Dim wDescricao, wnro As String

                    ' The whole write sequence runs once per row this query returns for
                    ' lblProduto. For example, two rows mean the order item is written twice, and
                    ' zero rows mean nothing is written.
                    RdRItensProduto = PesquisaProduto.PesquiSeqProd(lblProduto.Text)
                    While RdRItensProduto.Read()
                        wDescricao = RdRItensProduto.Item("Descricao")
                        wnro = RdRItensProduto.Item("CodBarras")

                        ' The franchise catalog is addressed by putting lblIPFranquia into the
                        ' shared connection string ahead of GravarCompra.
                        TSSL.Text = "Tentando realizar uma conexão com a Base da Franquia...Aguarde!!"
                        Login.wcxbanco = "Data Source=" & Trim(lblIPFranquia.Text) & ";Initial Catalog=DB_Frente;" & Login.wAcessoBanco
                        wErroMsg = ""


                        'Gravando o Pedido para a Franquia, antes do Recebimento
                        txtValor.Text = Replace(txtValor.Text, ",", ".")
                        ' The KeyPress handlers turn "." into "," while typing, so the text is
                        ' switched back to dots here, e.g. "12,50" becomes "12.50". From the
                        ' second loop pass on, the text already holds dots.
                        txtFator.Text = Replace(txtFator.Text, ",", ".")
                        txtQtd.Text = Replace(txtQtd.Text, ",", ".")

                        Dim comp = PesquisaProduto
                        comp.cnpj = dgv.CurrentRow.Cells(3).Value
                        comp.estatus = ""
                        comp.CodigoBar = wnro
                        comp.Descricao = txtDescricaoPro.Text
                        ' Takes the trimmed first six characters of the combo text as the product
                        ' code, e.g. "00123 Parafuso" gives "00123". Substring throws if the combo
                        ' text is shorter than six characters.
                        comp.Codigo = Trim(Me.cmbProdutos.Text.Substring(0, 6))
                        comp.NumPedido = lblPedido.Text
                        comp.Qtd = txtQtd.Text
                        comp.Custo = txtValor.Text
                        comp.Fornecedor = lblCodFor.Text
                        ' Records the operator with an " (Adm)" suffix on both the franchise and
                        ' central records.
                        comp.Usuario = lblOperador.Text & " (Adm)"
                        comp.Data = dgv.CurrentRow.Cells(1).Value
                        comp.Observacao = txtObservacao.Text
                        ' The status ends as "A", overriding the blank assigned at the start of
                        ' this block.
                        comp.estatus = "A"
                        comp.Filial = dgv.CurrentRow.Cells(2).Value
                        comp.Nome = dgv.CurrentRow.Cells(3).Value
                        comp.Comissao = txtFator.Text
                        comp.referencia = Trim(txtReferencia.Text)
                        ' Only the local alias is cleared. The properties were set before
                        ' GravarCompra and GravCopiaPedido are called on PesquisaProduto.
                        comp = Nothing


                        'Inserido latnçmanto de Compras sem Nota
                        Dim conp = PesquisaVendas
                        Try
                            ' If dgv2 has no current row, the exception is swallowed and Sequencia
                            ' is left unset.
                            conp.Sequencia = dgv2.CurrentRow.Cells(0).Value
                        Catch emsg As Exception

                        End Try
                        conp.qtd_prod = txtQtd.Text
                        conp.Documento = lblPedido.Text
                        conp.CodPro = Trim(Me.cmbProdutos.Text.Substring(0, 6))
                        conp.Fornec = lblCodFor.Text
                        conp.Usuario = lblOperador.Text & " (Adm)"
                        conp = Nothing

                        'Gravando os Itens comprados sem Nota para o Pedido 
                        Try
                            RdRPedidoFornecedor = PesquisaProduto.PesqPedCompra(lblPedido.Text)
                            RdRPedidoFornecedor.Close()
                        Catch emsg As Exception

                        End Try

                        If lblIPFranquia.Text.Length > 7 Then
                            Try
                                PesquisaProduto.GravarCompra()  'Gravando Pedido na Franquia
                            Catch emsg As Exception
                                MessageBox.Show("Pedido não Registrado na Franquia", "Atenção")
                                wErroMsg = "0"
                            End Try
                        End If

                        TSSL.Text = "Atualizando Base Local...Aguarde!!"
                        ' The central copy is written whether or not the franchise write
                        ' succeeded. A failure is shown with the exception message, and the loop
                        ' continues.
                        Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco
                        Try
                            PesquisaProduto.GravCopiaPedido()
                        Catch emsg As Exception
                            MessageBox.Show("Pedido não Registrado na Base Central: " & emsg.Message, "Atenção")
                        End Try
                        ' Leaves the shared connection string pointing at the central DB_Adm
                        ' catalog once the loop ends.
                        Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco

                    End While
                    RdRItensProduto.Close()
                End If
            End If

            ' This reload and the totals below run even when the user answered No.
            CarregaGrid2()
            txtValor.Text = 0
            txtQtd.Text = 0

            wdados = 0
            lblTPedido.Text = dgv.RowCount
            lblTPrev.Text = 0.0
            lblTReceb.Text = 0.0
            lblTPComi.Text = 0.0
            lblTRComi.Text = 0.0
            lblTDComi.Text = 0.0
            ' The label texts double as running totals. For example, rows with forecast 100 and 50
            ' and received 80 and 50 end as 150, 130 and difference 20. With no rows, lblTDif
            ' keeps its earlier text before formatting.
            While wdados <= dgv.RowCount - 1
                lblTPrev.Text += dgv.Rows(wdados).Cells(5).Value
                lblTReceb.Text += dgv.Rows(wdados).Cells(4).Value
                lblTDif.Text = lblTPrev.Text - lblTReceb.Text
                lblTPComi.Text += dgv.Rows(wdados).Cells(6).Value
                lblTRComi.Text += dgv.Rows(wdados).Cells(7).Value
                lblTDComi.Text = lblTPComi.Text - lblTRComi.Text
                wdados += 1
            End While
            lblTPrev.Text = FormatCurrency(lblTPrev.Text, 2)
            lblTReceb.Text = FormatCurrency(lblTReceb.Text, 2)
            lblTDif.Text = FormatCurrency(lblTDif.Text, 2)
            lblTPComi.Text = FormatCurrency(lblTPComi.Text, 2)
            lblTRComi.Text = FormatCurrency(lblTRComi.Text, 2)
            lblTDComi.Text = FormatCurrency(lblTDComi.Text, 2)
        Else

            MessageBox.Show("Pedido já Separado", "Operação não Permitida")

        End If
    End Sub

    Private Sub txtValor_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtValor.KeyPress
        ' A dot is converted to a comma first, so the duplicate check below also catches a second
        ' separator typed as ".".
        If (e.KeyChar = ".") Then
            e.KeyChar = ","
        End If

        ' InStr checks the whole current text, so a second comma is dropped even when the existing
        ' one is selected for replacement.
        If (e.KeyChar = ",") And (InStr(Me.txtValor.Text, ",") <> 0) Then
            e.KeyChar = ""
            Exit Sub
        End If
        ' Any key other than a digit, backspace or comma is replaced, e.g. typing "1a.5" leaves
        ' "1,5".
        If ((e.KeyChar < "0") Or (e.KeyChar > "9")) And (e.KeyChar <> ControlChars.Back) And (e.KeyChar <> ",") Then
            e.KeyChar = ""
        End If

    End Sub

    Private Sub txtQtd_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtd.KeyPress
        If (e.KeyChar = ".") Then
            e.KeyChar = ","
        End If

        ' Same rules as the value box: one comma at most, with dots converted to commas.
        If (e.KeyChar = ",") And (InStr(Me.txtQtd.Text, ",") <> 0) Then
            e.KeyChar = ""
            Exit Sub
        End If
        If ((e.KeyChar < "0") Or (e.KeyChar > "9")) And (e.KeyChar <> ControlChars.Back) And (e.KeyChar <> ",") Then
            e.KeyChar = ""
        End If

    End Sub

    Private Sub btnNPedido_Click(sender As System.Object, e As System.EventArgs) Handles btnSePedido.Click
        If dgv.CurrentRow Is Nothing Then Exit Sub
        ' Only orders with status "A" in column 9 can be toggled. Column 12 holds the separation
        ' mark.
        If dgv.CurrentRow.Cells(9).Value = "A" Then
            Dim resp As String
            Dim CarregaVendas As ClnVendas = New ClnVendas

            If Trim(dgv.CurrentRow.Cells(12).Value) = "" Then
                resp = MessageBox.Show("Confirma que os Itens deste Pedido estão Separados?", "Atenção", MessageBoxButtons.YesNo)
                If resp = vbYes Then
                    With CarregaVendas
                        ' "*" marks the order as separated. This same mark in column 12 later
                        ' blocks item cancellation.
                        .TpLan = "*"
                        .Sequencia = Me.dgv.CurrentRow.Cells(0).Value
                    End With
                    TSSL.Text = "Atualizando Base Local...Aguarde!!"
                    CarregaVendas.PedidoSeparado()
                    TSSL.Text = "...."
                End If

            Else
                resp = MessageBox.Show("Cancelar Registro de Pedido Separado?", "Atenção", MessageBoxButtons.YesNo)
                If resp = vbYes Then
                    With CarregaVendas
                        ' An empty TpLan passed to the same PedidoSeparado call clears the mark.
                        .TpLan = ""
                        .Sequencia = Me.dgv.CurrentRow.Cells(0).Value
                    End With
                    TSSL.Text = "Atualizando Base Local...Aguarde!!"
                    CarregaVendas.PedidoSeparado()
                    TSSL.Text = "...."
                End If
            End If

            CarregaGrid()
            CarregaGrid2()
        Else
            MessageBox.Show("Pedido não habitado para este processo")
        End If


    End Sub

    Private Sub btnCancItem_Click(sender As System.Object, e As System.EventArgs) Handles btnCancItem.Click
        Dim reps As String
        ' Cancellation requires column 4 of the item row to be zero or less, the order to have
        ' status "A" and the order not to be marked "*" as separated.
        If dgv2.CurrentRow IsNot Nothing AndAlso dgv.CurrentRow IsNot Nothing AndAlso dgv2.CurrentRow.Cells(4).Value <= 0 And dgv.CurrentRow.Cells(9).Value = "A" And dgv.CurrentRow.Cells(12).Value <> "*" Then
            reps = MessageBox.Show("Confirma o Cancelamento do Item?" & vbCrLf & vbCrLf & _
                                   "Caso este pedido tem mais itens com o mesmo código, todos serão cancelado", "Cancelamento de Itens", MessageBoxButtons.YesNo)
            If reps = vbYes Then
                Try
                    Dim Vendas As New ClnVendas
                    With Vendas
                        ' The order key comes from column 0 of dgv and the supplier from column
                        ' 18, not from the labels used when adding.
                        .Documento = dgv.CurrentRow.Cells(0).Value
                        .CodPro = dgv2.CurrentRow.Cells(10).Value
                        .Fornec = dgv.CurrentRow.Cells(18).Value
                        .Usuario = lblOperador.Text
                        .Sequencia = Me.dgv2.CurrentRow.Cells(0).Value
                    End With
                    TSSL.Text = "Tentando realizar uma conexão com a Base da Franquia...Aguarde!!"
                    ' The franchise delete runs first, and its failure is reported. The central
                    ' delete still runs afterwards.
                    Login.wcxbanco = "Data Source=" & Trim(lblIPFranquia.Text) & ";Initial Catalog=DB_Frente;" & Login.wAcessoBanco
                    Try
                        Vendas.ExcluirQtdFranquia()
                    Catch emsg As Exception
                        MessageBox.Show("Item não cancelado na Franquia: " & emsg.Message, "Atenção")
                    End Try
                    TSSL.Text = "Atualizando Base Local...Aguarde!!"
                    Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco
                    ' A failure here jumps to the outer Catch, so the grids are not reloaded, but
                    ' the totals below are still recomputed.
                    Vendas.ExcluirQtdFranqCentral()
                    CarregaGrid()
                    CarregaGrid2()
                    TSSL.Text = "...."
                Catch emsg As Exception
                    TSSL.Text = "...."
                    MessageBox.Show("Cancelamento não concluído na Base Central: " & emsg.Message, "Cancelamento de Itens")
                End Try
            End If


            wdados = 0
            lblTPedido.Text = dgv.RowCount
            lblTPrev.Text = 0.0
            lblTReceb.Text = 0.0
            lblTPComi.Text = 0.0
            lblTRComi.Text = 0.0
            lblTDComi.Text = 0.0
            While wdados <= dgv.RowCount - 1
                lblTPrev.Text += dgv.Rows(wdados).Cells(5).Value
                lblTReceb.Text += dgv.Rows(wdados).Cells(4).Value
                lblTDif.Text = lblTPrev.Text - lblTReceb.Text
                lblTPComi.Text += dgv.Rows(wdados).Cells(6).Value
                lblTRComi.Text += dgv.Rows(wdados).Cells(7).Value
                lblTDComi.Text = lblTPComi.Text - lblTRComi.Text
                wdados += 1
            End While
            lblTPrev.Text = FormatCurrency(lblTPrev.Text, 2)
            lblTReceb.Text = FormatCurrency(lblTReceb.Text, 2)
            lblTDif.Text = FormatCurrency(lblTDif.Text, 2)
            lblTPComi.Text = FormatCurrency(lblTPComi.Text, 2)
            lblTRComi.Text = FormatCurrency(lblTRComi.Text, 2)
            lblTDComi.Text = FormatCurrency(lblTDComi.Text, 2)

        Else
            MessageBox.Show("Operação não Permitida", "Cancelamento de Itens")
        End If

    End Sub

    Private Sub cmbProdutos_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbProdutos.SelectedValueChanged
        Dim PesquiPedFor As SqlDataReader
        Dim PesquisaProduto As ClnProduto = New ClnProduto

        Try
            ' Looks up the product by the first six characters of the selection. If several rows
            ' come back, the last one's values stay in the fields.
            PesquiPedFor = PesquisaProduto.PesquiPedFor(Trim(Me.cmbProdutos.Text.Substring(0, 6)))
            While PesquiPedFor.Read
                lblProduto.Text = PesquiPedFor.Item("cod_pro")
                txtValor.Text = PesquiPedFor.Item("Valor")
                txtFator.Text = PesquiPedFor.Item("fator")
                txtDescricaoPro.Text = PesquiPedFor.Item("Descricao")
            End While
            PesquiPedFor.Close()
        Catch emsg As Exception
            ' Any failure, including a selection shorter than six characters, sets the product
            ' label to "0" and leaves price, factor and description unchanged.
            lblProduto.Text = "0"
        End Try


    End Sub

    Private Sub btnImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimir.Click
        If dgv.RowCount > 0 Then


            Dim resp As String
            ' Row index and page counter are reset to row 0 and page 1 before a new document is
            ' built, whichever answer is chosen.
            wdados = 0
            paginaAtual = 1
            resp = MessageBox.Show("Deseja Imprimir? ", "Relação de Pedidos", MessageBoxButtons.YesNo)
            ' Yes sends the document straight to the printer with no preview. No opens page setup
            ' and then the preview.
            If resp = vbYes Then
                m_PrintDocument = New PrintDocument()
                PrintPreviewDialog1.Text = "Vizualizando Impressão"
                m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
                PrintPreviewDialog1.Document = m_PrintDocument
                PageSetupDialog1.Document = m_PrintDocument
                ' After Document is assigned, PageSettings refers to the document's page settings,
                ' so this landscape setting is what the print run uses.
                PageSetupDialog1.PageSettings.Landscape = True
                m_PrintDocument.Print()
            Else
                m_PrintDocument = New PrintDocument()
                PrintPreviewDialog1.Text = "Vizualizando Impressão"
                m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
                PrintPreviewDialog1.Document = m_PrintDocument
                PageSetupDialog1.Document = m_PrintDocument
                PageSetupDialog1.PageSettings.Landscape = True
                PageSetupDialog1.ShowDialog()
                PrintPreviewDialog1.ShowDialog()
            End If
        End If
    End Sub
End Class
