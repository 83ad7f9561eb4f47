' Action buttons for the order-tracking form. Each handler works on the order selected in dgv, the
' item selected in dgv2, or both, and passes a ClnVendas object to one persistence call. The
' payment, attachment, print and dispatch buttons each toggle one order flag: the flag letter is
' sent when the flag column is blank, and "" is sent to clear it. The cost and reference buttons
' read a value from an InputBox. Before each ClnVendas call they set the shared Login.wcxbanco
' connection string. Afterwards the grids are reloaded through CarregaGrid/CarregaGrid2, and some
' handlers then rebuild the total labels from dgv columns 4 to 7 using the shared counter wdados.
Partial Public Class PedFranquias
    Inherits System.Windows.Forms.Form

#Region "BOTÕES DE AÇÃO"

    Private Sub btnCusto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCusto.Click
        ' Cost changes are allowed only for an order with status "A" in column 9 and a franchise
        ' address longer than 5 characters. "AndAlso" stops at the first condition that is
        ' False.
        If dgv2.RowCount > 0 AndAlso lblIPFranquia.Text.Length > 5 AndAlso dgv.CurrentRow.Cells(9).Value = "A" Then
            ' If the item already has a delivered quantity above zero, nothing happens here and no
            ' message is shown.
            If dgv2.CurrentRow.Cells(4).Value <= 0 Then        'QTD ENTREGUE <=0
                Dim wSeq As String = dgv2.CurrentRow.Cells(0).Value
                Dim welem As String
                Dim wdescr As String = dgv2.CurrentRow.Cells(2).Value
                Dim wdef As String = dgv2.CurrentRow.Cells(5).Value
                welem = "Informe o Custo para o Franqueado: "
                Dim wresp = InputBox(welem, wdescr, wdef, 200, 200)
                Try
                    ' Input is parsed with the current culture. A non-numeric, non-empty answer
                    ' is reported and skips the update. Cancel or an empty answer returns ""
                    ' and skips the update.
                    wdef = CDbl(wresp)
                Catch ex As Exception
                    If wresp <> "" Then MessageBox.Show("Valor inválido.", "Atenção")
                    wdef = 0
                    wresp = ""
                End Try
                ' The delivered-quantity check is repeated after the input box closes. The message
                ' in the Else branch appears only when this second check finds a quantity above
                ' zero.
                If dgv2.CurrentRow.Cells(4).Value <= 0 Then        'QTD ENTREGUE ainda <=0
                    If wresp <> "" Then
                        ' wdef now holds the parsed Double as text in the current culture. These
                        ' two replaces turn a comma-decimal string into a period-decimal one. For
                        ' example, 1234.5 under a comma culture is "1234,5", and it becomes
                        ' "1234.5" before it is sent as .valor.
                        wdef = Replace(wdef, ".", "")
                        wdef = Replace(wdef, ",", ".")
                        Try
                            Dim wclDel As New ClnVendas
                            With wclDel
                                .Sequencia = wSeq
                                .valor = wdef
                                .Documento = dgv.CurrentRow.Cells(0).Value
                                .CodPro = dgv2.CurrentRow.Cells(1).Value
                                .Fornec = dgv.CurrentRow.Cells(18).Value
                                .Usuario = lblOperador.Text
                            End With
                            TSSL.Text = "Tentando realizar uma conexão com a Base da Franquia...Aguarde!!"
                            ' The franchise database is addressed by the text in lblIPFranquia.
                            ' Login.wcxbanco is overwritten here and again before the central
                            ' call, so the two updates must stay in this order.
                            Login.wcxbanco = "Data Source=" & Trim(lblIPFranquia.Text) & ";Initial Catalog=DB_Frente;" & Login.wAcessoBanco
                            ' A failure on the franchise side is swallowed, so the central cost is
                            ' still updated even when the franchise could not be reached.
                            Try
                                wclDel.AlterarCustoFranquia()
                            Catch
                            End Try
                            TSSL.Text = "Atualizando Base Local...Aguarde!!"
                            Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco
                            ' An exception here jumps to the outer Catch, which resets the status
                            ' bar and reports the error; in that case the grids are not reloaded.
                            wclDel.AlterarCustoFranqCentral()
                            CarregaGrid()
                            CarregaGrid2()
                            TSSL.Text = "...."
                        Catch ex As Exception
                            TSSL.Text = "...."
                            MessageBox.Show("Não foi possível atualizar o custo: " & ex.Message, "Atenção")
                        End Try
                    End If
                Else
                    MessageBox.Show("Este Item ja Registrou Entrada.", "Não será possível Ajustar a Qtd.")
                End If
            End If
        Else
            MessageBox.Show("Verifique se o Pedido esta Selecionado", "Atenção")
        End If
        ' The totals are rebuilt on every click, whichever branch ran above. The labels themselves
        ' hold the running sums through late-bound conversion, and each total is formatted as
        ' currency only after the loop.
        wdados = 0
        lblTPedido.Text = dgv.RowCount
        lblTPrev.Text = 0.0
        lblTReceb.Text = 0.0
        lblTPComi.Text = 0.0
        lblTRComi.Text = 0.0
        lblTDComi.Text = 0.0
        ' Example: if two rows have column 5 = 100 and 40 and column 4 = 60 and 40, the loop gives
        ' lblTPrev 140, lblTReceb 100 and lblTDif 40. With no rows the loop does not run, so
        ' lblTDif keeps its previous text while the other totals show zero.
        While wdados <= dgv.RowCount - 1
            lblTPrev.Text = lblTPrev.Text + dgv.Rows(wdados).Cells(5).Value
            lblTReceb.Text = lblTReceb.Text + dgv.Rows(wdados).Cells(4).Value
            lblTDif.Text = lblTPrev.Text - lblTReceb.Text
            lblTPComi.Text = lblTPComi.Text + dgv.Rows(wdados).Cells(6).Value
            lblTRComi.Text = lblTRComi.Text + dgv.Rows(wdados).Cells(7).Value
            lblTDComi.Text = lblTPComi.Text - lblTRComi.Text
            wdados = wdados + 1
        End While
        lblTPrev.Text = FormatCurrency(lblTPrev.Text, 2)
        lblTReceb.Text = FormatCurrency(lblTReceb.Text, 2)
        lblTDif.Text = FormatCurrency(lblTDif.Text, 2)
        lblTPComi.Text = FormatCurrency(lblTPComi.Text, 2)
        lblTRComi.Text = FormatCurrency(lblTRComi.Text, 2)
        lblTDComi.Text = FormatCurrency(lblTDComi.Text, 2)
    End Sub

    Private Sub btnConfRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfRec.Click
        Dim ws As New ClnVendas
        Dim resp As Integer
        If dgv.CurrentRow Is Nothing Then
            MessageBox.Show("Verifique se o Pedido esta Selecionado", "Atenção")
            Exit Sub
        End If
        ' A blank column 17 means the order is not marked as paid. Confirming sends "P"; otherwise
        ' confirming clears the mark by sending "". PedidoPago runs with whatever Login.wcxbanco
        ' currently holds.
        If Trim(dgv.CurrentRow.Cells(17).Value) = "" Then
            resp = MessageBox.Show("Confirma Pagamento do Pedido?", "Atenção", MessageBoxButtons.YesNo)
            If resp = vbYes Then
                With ws
                    .TpLan = "P"
                    .Sequencia = dgv.CurrentRow.Cells(0).Value
                End With
                TSSL.Text = "Atualizando Base Local...Aguarde!!"
                ws.PedidoPago()
                TSSL.Text = "...."
            End If
        Else
            resp = MessageBox.Show("Cancelar Pagamento de Pedido?", "Atenção", MessageBoxButtons.YesNo)
            If resp = vbYes Then
                With ws
                    .TpLan = ""
                    .Sequencia = dgv.CurrentRow.Cells(0).Value
                End With
                TSSL.Text = "Atualizando Base Local...Aguarde!!"
                ws.PedidoPago()
                TSSL.Text = "...."
            End If
        End If
        ' The grids reload even when the user answers No.
        CarregaGrid()
        CarregaGrid2()
    End Sub

    Private Sub btnAnexar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnexar.Click
        Dim ws As New ClnVendas
        Dim resp As Integer
        If dgv.CurrentRow Is Nothing Then
            MessageBox.Show("Verifique se o Pedido esta Selecionado", "Atenção")
            Exit Sub
        End If
        ' This is the same toggle pattern, using column 14 and the letter "D" through
        ' PedidoAnexoNF.
        If Trim(dgv.CurrentRow.Cells(14).Value) = "" Then
            resp = MessageBox.Show("Confirma Documento Anexado?", "Atenção", MessageBoxButtons.YesNo)
            If resp = vbYes Then
                With ws
                    .TpLan = "D"
                    .Sequencia = dgv.CurrentRow.Cells(0).Value
                End With
                TSSL.Text = "Atualizando Base Local...Aguarde!!"
                ws.PedidoAnexoNF()
                TSSL.Text = "...."
            End If
        Else
            resp = MessageBox.Show("Cancelar Anexo de Documento?", "Atenção", MessageBoxButtons.YesNo)
            If resp = vbYes Then
                With ws
                    .TpLan = ""
                    .Sequencia = dgv.CurrentRow.Cells(0).Value
                End With
                TSSL.Text = "Atualizando Base Local...Aguarde!!"
                ws.PedidoAnexoNF()
                TSSL.Text = "...."
            End If
        End If
        CarregaGrid()
        CarregaGrid2()
    End Sub

    ''' <summary>
    ''' Unlike btnCusto, this handler has no status, address or delivered-quantity check. The
    ''' default value comes from column 13, and only the central database is updated.
    ''' </summary>
    Private Sub btnCustoItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustoItem.Click
        If dgv2.RowCount > 0 Then
            Dim wSeq As String = dgv2.CurrentRow.Cells(0).Value
            Dim welem As String
            Dim wdescr As String = dgv2.CurrentRow.Cells(2).Value
            Dim wdef As String = dgv2.CurrentRow.Cells(13).Value
            welem = "Informe o Custo: "
            Dim wresp = InputBox(welem, wdescr, wdef, 200, 200)
            Try
                ' Cancel or an empty answer makes CDbl throw. In that case wresp becomes "" and
                ' the update below is skipped; a non-empty, non-numeric answer is also reported to
                ' the user.
                wdef = CDbl(wresp)
            Catch ex As Exception
                If wresp <> "" Then MessageBox.Show("Valor inválido.", "Atenção")
                wdef = 0
                wresp = ""
            End Try
            If wresp <> "" Then
                ' This uses the same culture-to-period conversion as in btnCusto, so .valor gets a
                ' period-decimal string.
                wdef = Replace(wdef, ".", "")
                wdef = Replace(wdef, ",", ".")
                Try
                    Dim wclDel As New ClnVendas
                    With wclDel
                        .Sequencia = wSeq
                        .valor = wdef
                    End With
                    TSSL.Text = "Atualizando Base Local...Aguarde!!"
                    ' Login.wcxbanco stays pointed at the central database after this call.
                    Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco
                    wclDel.AlterarCustoCentral()
                    CarregaGrid()
                    CarregaGrid2()
                    TSSL.Text = "...."
                Catch ex As Exception
                    TSSL.Text = "...."
                    MessageBox.Show("Não foi possível atualizar o custo: " & ex.Message, "Atenção")
                End Try
            End If
        Else
            MessageBox.Show("Verifique se o Pedido esta Selecionado", "Atenção")
        End If
    End Sub

    Private Sub btnNFe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNFe.Click
        If dgv.RowCount > 0 Then
            ' The NF-e dialog opens only for an order whose column 9 is "A"; for any other status,
            ' or an empty grid, the click does nothing.
            If dgv.CurrentRow.Cells(9).Value = "A" Then
                NFe.ShowDialog()
            End If
        End If
    End Sub


    Private Sub btnCriarPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCriarPedido.Click
        ' Only dgv2 is reloaded after the dialog closes. The totals below are recomputed from dgv
        ' as it currently stands.
        ModGerPedido.ShowDialog()
        CarregaGrid2()
        ' This resets the value and quantity inputs and then rebuilds the totals with the same
        ' loop as in btnCusto.
        txtValor.Text = 0
        txtQtd.Text = 0
        wdados = 0
        lblTPedido.Text = dgv.RowCount
        lblTPrev.Text = 0.0
        lblTReceb.Text = 0.0
        lblTPComi.Text = 0.0
        lblTRComi.Text = 0.0
        lblTDComi.Text = 0.0
        While wdados <= dgv.RowCount - 1
            lblTPrev.Text = lblTPrev.Text + dgv.Rows(wdados).Cells(5).Value
            lblTReceb.Text = lblTReceb.Text + dgv.Rows(wdados).Cells(4).Value
            lblTDif.Text = lblTPrev.Text - lblTReceb.Text
            lblTPComi.Text = lblTPComi.Text + dgv.Rows(wdados).Cells(6).Value
            lblTRComi.Text = lblTRComi.Text + dgv.Rows(wdados).Cells(7).Value
            lblTDComi.Text = lblTPComi.Text - lblTRComi.Text
            wdados = wdados + 1
        End While
        lblTPrev.Text = FormatCurrency(lblTPrev.Text, 2)
        lblTReceb.Text = FormatCurrency(lblTReceb.Text, 2)
        lblTDif.Text = FormatCurrency(lblTDif.Text, 2)
        lblTPComi.Text = FormatCurrency(lblTPComi.Text, 2)
        lblTRComi.Text = FormatCurrency(lblTRComi.Text, 2)
        lblTDComi.Text = FormatCurrency(lblTDComi.Text, 2)
    End Sub

    Private Sub btnRefer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefer.Click
        If dgv2.RowCount > 0 Then
            Dim wSeq As String = dgv2.CurrentRow.Cells(0).Value
            Dim welem As String
            Dim wdescr As String = dgv2.CurrentRow.Cells(2).Value
            Dim wdef As String
            ' Assigning a DBNull cell value to a String throws, so an empty reference column falls
            ' back to "" as the default.
            Try
                wdef = dgv2.CurrentRow.Cells(11).Value
            Catch ex As Exception
                wdef = ""
            End Try
            welem = "Informe a Referencia: "
            Dim wresp = InputBox(welem, wdescr, wdef, 200, 200)
            ' Cancel and an empty answer both return "", so this handler cannot set the reference
            ' to blank.
            If wresp <> "" Then
                Try
                    Dim wclDel As New ClnVendas
                    With wclDel
                        .Sequencia = wSeq
                        .Refer = wresp
                    End With
                    TSSL.Text = "Atualizando Base Local...Aguarde!!"
                    Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco
                    wclDel.AlterarReferCentral()
                    ' Only the item grid is reloaded, because the reference belongs to items and
                    ' the order grid's totals do not depend on it.
                    CarregaGrid2()
                    TSSL.Text = "...."
                Catch ex As Exception
                    TSSL.Text = "...."
                    MessageBox.Show("Não foi possível atualizar a referência: " & ex.Message, "Atenção")
                End Try
            End If
        Else
            MessageBox.Show("Verifique se o Pedido esta Selecionado", "Atenção")
        End If
    End Sub

    Private Sub btnImpPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImpPedido.Click
        Dim ws As New ClnVendas
        Dim resp As Integer
        If dgv.CurrentRow Is Nothing Then
            MessageBox.Show("Verifique se o Pedido esta Selecionado", "Atenção")
            Exit Sub
        End If
        ' Column 10 blank means the order is not printed yet. Confirming sends "I" through
        ' PedidoImp; otherwise confirming clears the mark by sending "".
        If Trim(dgv.CurrentRow.Cells(10).Value) = "" Then
            resp = MessageBox.Show("Confirma a Impressão do Pedido?", "Atenção", MessageBoxButtons.YesNo)
            If resp = vbYes Then
                With ws
                    .TpLan = "I"
                    .Sequencia = dgv.CurrentRow.Cells(0).Value
                End With
                TSSL.Text = "Atualizando Base Local...Aguarde!!"
                ws.PedidoImp()
                TSSL.Text = "...."
            End If
        Else
            resp = MessageBox.Show("Cancelar Impressão de Pedido?", "Atenção", MessageBoxButtons.YesNo)
            If resp = vbYes Then
                With ws
                    .TpLan = ""
                    .Sequencia = dgv.CurrentRow.Cells(0).Value
                End With
                TSSL.Text = "Atualizando Base Local...Aguarde!!"
                ws.PedidoImp()
                TSSL.Text = "...."
            End If
        End If
        CarregaGrid()
        CarregaGrid2()
    End Sub

    Private Sub btnDespPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDespPedido.Click
        Dim ws As New ClnVendas
        Dim resp As Integer
        If dgv.CurrentRow Is Nothing Then
            MessageBox.Show("Verifique se o Pedido esta Selecionado", "Atenção")
            Exit Sub
        End If
        ' Column 16 blank means the order is not dispatched yet. Confirming sends "S" through
        ' PedidoDesp; otherwise confirming clears the mark by sending "".
        If Trim(dgv.CurrentRow.Cells(16).Value) = "" Then
            resp = MessageBox.Show("Confirma Despacho do Pedido?", "Atenção", MessageBoxButtons.YesNo)
            If resp = vbYes Then
                With ws
                    .TpLan = "S"
                    .Sequencia = dgv.CurrentRow.Cells(0).Value
                End With
                TSSL.Text = "Atualizando Base Local...Aguarde!!"
                ws.PedidoDesp()
                TSSL.Text = "...."
            End If
        Else
            resp = MessageBox.Show("Cancelar Despacho de Pedido?", "Atenção", MessageBoxButtons.YesNo)
            If resp = vbYes Then
                With ws
                    .TpLan = ""
                    .Sequencia = dgv.CurrentRow.Cells(0).Value
                End With
                TSSL.Text = "Atualizando Base Local...Aguarde!!"
                ws.PedidoDesp()
                TSSL.Text = "...."
            End If
        End If
        CarregaGrid()
        CarregaGrid2()
    End Sub

#End Region


End Class
