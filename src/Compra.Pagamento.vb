' Runs the purchase order screen's item entry, order closing, payment and cancellation events,
' passing one order through the database classes ClnCompra, ClnVendas, ClnEntregas and ClnContas.
' Items are saved one at a time from the observation field. Closing then schedules a delivery for
' each item that still has a pending quantity and marks the order "D". The payment value,
' confirmed with Enter after a payment form is chosen, writes a cash outflow and one payable per
' branch. Handlers share the form-level index wdados and rely on the CarregaGrid routines
' reloading the grids before grid cells or lblTotalNota are read.
Partial Public Class Compra
    Inherits Form

    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click
        Dim lmensagem As Integer
        Dim CmpCpr As ClnCompra
        ' btnNovo is re-enabled before the confirmation, so it stays enabled even if the user
        ' answers No.
        btnNovo.Enabled = True
        ' Grids are reloaded before the loop so dgvItens reflects the stored items rather than
        ' stale rows.
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        ' MessageBox.Show returns a DialogResult whose Yes value equals vbYes, so the comparison
        ' below works on the Integer.
        lmensagem = MessageBox.Show("Confirma o Fechamento do Pedido de Compra ? " & txtPedido.Text, txtNome.Text, MessageBoxButtons.YesNo)
        If lmensagem = vbYes Then
            wdados = 0
            ' wdados is a shared form field; it is walked over every item row here and reset to 0
            ' afterwards for the other handlers that reuse it.
            Do While wdados <= dgvItens.RowCount - 1
                ' Rows whose column 9 holds "E" get no delivery; every other status is processed.
                If CStr(dgvItens.Rows(wdados).Cells(9).Value) <> "E" Then
                    Dim wseq As String
                    Dim wsaldo As String
                    Dim wsaldo1 As String
                    Dim clnvendas As ClnVendas
                    Dim wcodigo As String
                    Dim wqtd As String
                    Dim wqtdsaida As String
                    Dim wrs As SqlClient.SqlDataReader
                    Dim ex As Exception
                    wseq = dgvItens.Rows(wdados).Cells(0).Value
                    wsaldo = dgvItens.Rows(wdados).Cells(4).Value - dgvItens.Rows(wdados).Cells(8).Value
                    wsaldo1 = wsaldo
                    wsaldo1 = Replace(wsaldo1, ".", "")
                    wsaldo1 = Replace(wsaldo1, ",", ".")
                    wcodigo = ""
                    clnvendas = New ClnVendas
                    With clnvendas
                        .NumPedido = txtPedido.Text
                        .Sequencia = dgvItens.Rows(wdados).Cells(0).Value
                    End With
                    Try
                        wqtd = 0
                        wqtdsaida = 0
                        ' Only the last assignment to wqtd counts, so it ends as ordered minus
                        ' delivered; qtd 10 and qtdent 4 give 6. If the item is not found, wcodigo
                        ' stays empty and wqtd stays 0.
                        wrs = clnvendas.PesquisaItemPed(wseq)
                        If wrs.Read Then
                            wcodigo = wrs("produto")
                            wqtd = wrs("qtd")
                            wqtd = wrs("qtdent")
                            wqtd = CStr(wrs("qtd")) - CStr(wrs("qtdent"))
                        End If
                        wrs.Close()
                        Try
                            ' The stock balance for the product is subtracted from the pending
                            ' quantity: pending 6 and balance 2 give 4 to schedule, and a NULL
                            ' balance schedules the full 6.
                            wrs = clnvendas.PesqSaldoItem(wcodigo)
                            If wrs.Read Then
                                ' A missing row or any error inside this inner Try leaves
                                ' wqtdsaida at 0, so no delivery is written for that item.
                                If wrs("qtd") Is DBNull.Value Then
                                    wqtdsaida = wqtd
                                Else
                                    wsaldo1 = wrs("qtd")
                                    wqtdsaida = Val(wqtd) - Val(wsaldo1)
                                End If
                            End If
                            wrs.Close()
                        Catch ex
                        End Try
                        ' Both values are strings compared to 0 numerically, and And evaluates
                        ' both sides; a delivery is written only when the pending and the
                        ' remaining-after-stock quantities are both positive.
                        If wqtdsaida > 0 And wqtd > 0 Then
                            Dim Clnentrega As ClnEntregas
                            ' Converts the comma-decimal text into dot-decimal form before
                            ' storing, e.g. "1.234,5" becomes "1234.5".
                            wqtdsaida = Replace(wqtdsaida, ".", "")
                            wqtdsaida = Replace(wqtdsaida, ",", ".")
                            Clnentrega = New ClnEntregas
                            With Clnentrega
                                .Estatus = " "
                                .Data = Trim(Format(dtpDatEntrega.Value, "dd/MM/yyyy"))
                                .NumPedido = Trim(txtPedido.Text)
                                .Qtd = wqtdsaida
                                .cod_pro = wcodigo
                                .Cor = dgvItens.Rows(wdados).Cells(3).Value
                                .Descricao = dgvItens.Rows(wdados).Cells(2).Value
                                ' New deliveries are created as scheduled ("Programado") with
                                ' order 0 and a blank status, tied to the item by SeqPed.
                                .Motorista = "Programado"
                                .Obs = ""
                                .ObsStatus = ""
                                .SeqPed = wseq
                                .Ordem = 0
                            End With
                            Clnentrega.Gravar()
                        End If
                    Catch ex
                        ' Any failure stops the whole close: later rows are not processed and the
                        ' order header is never updated.
                        MessageBox.Show(ex.Message, txtPedido.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                End If
                wdados = wdados + 1
            Loop
            wdados = 0
            ' Grid 3 is not reloaded here, unlike before the loop.
            CarregaGrid()
            CarregaGrid2()
            CarregaGrid4()
            Dim vendas As ClnVendas
            vendas = New ClnVendas
            ' The screen switches to the payment stage: item deletion is blocked and the first
            ' payment form is preselected.
            lblEstatus.Text = "Pedido Fechado"
            cmbForma.Enabled = True
            btnExcluir.Enabled = False
            cmbForma.SelectedIndex = 0
            Dim vtotal As String
            Dim vsit As String
            ' The total is taken from the label after the reload and turned into dot-decimal text,
            ' e.g. "12.345,67" becomes "12345.67".
            vtotal = lblTotalNota.Text
            vtotal = Replace(vtotal, ".", "")
            vtotal = Replace(vtotal, ",", ".")
            vsit = "D"
            CmpCpr = New ClnCompra
            ' TransfPedido runs with only the order number, before any header property is set on
            ' this instance.
            CmpCpr.TransfPedido(txtPedido.Text)
            With CmpCpr
                .valor = vtotal
                .Representante = txtRepresenta.Text
                .Telefone = mskTelefone.Text
                .NumPedido = txtPedido.Text
                .DataEnt = Trim(Format(dtpDatEntrega.Value, "dd/MM/yyyy"))
                .Data = Trim(Format(DtpData.Value, "dd/MM/yyyy"))
                .Cond_Ped = ""
                .TipoPedido = ""
                .Observacao = txtObs.Text
                .Disponivel = vsit
                .cod_for = txtCod_for.Text
                .Nota = txtNota.Text
            End With
            ' Alterar rewrites the header with status "D"; the same block is repeated after item
            ' save and item deletion.
            CmpCpr.Alterar()
            cmbForma.Focus()
        Else
            txtReferencia.Focus()
        End If
    End Sub

    Private Sub txtValPago_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValPago.KeyPress
        ' Enter (13) finishes the entry; moving focus to cmbForma takes it away from this box,
        ' which can raise its Validating handler while the typed value is still in place.
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            cmbForma.Focus()
            Dim wvalor As String
            wvalor = Replace(txtValPago.Text, ".", "")
            wvalor = Replace(wvalor, ",", ".")
            ' A zero or negative value is not recorded. Its magnitude is shown in Label4 as
            ' currency (-50 shows as 50 formatted), and the payment controls are locked.
            If Val(wvalor) <= 0 Then
                Label4.Text = Val(wvalor) * -1
                Label4.Text = FormatCurrency(Label4.Text)
                txtValPago.Text = 0
                cmbForma.Enabled = False
                txtValPago.Enabled = False
                btnFechar.Enabled = False
                btnImpPEnt.Focus()
            End If
            ' After Enter the box is disabled whether or not the value was positive.
            txtValPago.Enabled = False
        End If
        ' A typed dot is turned into a comma, so the decimal separator is always a comma.
        If e.KeyChar = "."c Then
            e.KeyChar = ","c
        End If
        ' ponto is the position of an existing comma (0 if none); a second comma is swallowed by
        ' replacing the key with Chr(0).
        Dim ponto As Integer = InStr(txtValPago.Text, ",")
        If e.KeyChar = ","c And ponto <> 0 Then
            e.KeyChar = Chr(0)
        Else
            ' Besides digits, only backspace (8) and the first comma get through.
            If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
                And e.KeyChar <> Chr(8) And e.KeyChar <> ","c Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtValPago_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtValPago.Validating
        Dim wvalor As String
        wvalor = txtValPago.Text
        wvalor = Replace(wvalor, ".", "")
        wvalor = Replace(wvalor, ",", ".")
        ' Nothing is written for zero or negative amounts; the grids are still reloaded at the
        ' end.
        If Val(wvalor) > 0 Then
            Dim clnvendas As ClnVendas
            clnvendas = New ClnVendas
            With clnvendas
                ' The payment form code is the first two characters of the combo text, so the text
                ' must have at least two characters.
                .formapgto = cmbForma.Text.Substring(0, 2)
                .Data = Trim(Format(DtpData.Value, "dd/MM/yyyy"))
                .ValorCred = 0
                .valorSaida = wvalor
                .Controle = "P"
                ' The "CPR:" prefix also marks the payables written below, and btnPgto_Click
                ' removes payables by that same document key.
                .NumPedido = "CPR:" & Trim(txtPedido.Text)
                .Usuario = Login.UsernameTextBox.Text
                .Descricao = "Saida Referente a Compra"
                .TpLan = "R"
                .Lanc = "P"
                .Codigo = 0
            End With
            clnvendas.GravarCaixa()
            'Gravação das Contas a Pagar
            Dim wfil As String
            Dim wvalorpg As String
            Dim Formas As ClnFormaPgt
            Dim dr As SqlClient.SqlDataReader
            Dim drContas As SqlClient.SqlDataReader
            Dim contas As ClnContas
            Dim ex As Exception
            Dim wdias As String
            wfil = ""
            wvalorpg = 0
            Formas = New ClnFormaPgt
            ' The payment form's gercred flag is read inside a Try, so a missing or unreadable
            ' flag leaves wfil empty and the payable is treated as paid ("P").
            dr = Formas.PesqForma(cmbForma.Text.Substring(0, 2))
            If dr.Read Then
                Try
                    wfil = dr("gercred")
                Catch ex
                End Try
            End If
            dr.Close()
            wdias = 0
            ' When the payment form's gercred is "S", the payable is written with control "A" and
            ' a due date pushed out by the days the user types. Otherwise it is written with "P"
            ' and ValorPg set to each branch's share of the paid value.
            If wfil = "S" Then
                wfil = "A"
                wvalorpg = 0
                Dim mPrompt As String = "Informe a Qtd. de Dias p/Pagamento.. "
                Dim mTitleJanela As String = "Inclusão em Contas a Pagar"
                Dim mValorDefault As String = 0
                Dim mStringRetorno As Object
                ' An empty or non-numeric reply becomes 0 days, so the due date equals the
                ' delivery date.
                mStringRetorno = InputBox(mPrompt, mTitleJanela, mValorDefault, 30, 500)
                If mStringRetorno <> "" Then
                Else : mStringRetorno = 0
                End If
                If IsNumeric(mStringRetorno) Then
                Else : mStringRetorno = 0
                End If
                wdias = mStringRetorno
            Else
                wfil = "P"
                ' For a paid payable, ValorPg starts as the whole amount and is replaced per
                ' branch below.
                wvalorpg = wvalor
            End If
            Dim wpercente As String
            Dim wvlrconta As String
            wpercente = 0
            wvlrconta = 0
            Dim Clnproduto As ClnProduto
            wdados = 0
            ' One payable is considered per branch row in dgvFiliais.
            Do While wdados <= dgvFiliais.RowCount - 1
                Clnproduto = New ClnProduto
                With Clnproduto
                    .Filial = dgvFiliais.Rows(wdados).Cells(3).Value
                    .Familia = dgvItens.Rows(0).Cells(20).Value
                End With
                ' The queried percente is overwritten by the branch grid's column 4, so the share
                ' actually used comes from the grid.
                drContas = Clnproduto.PesqPerDisp(dgvFiliais.Rows(wdados).Cells(3).Value)
                If drContas.Read Then
                    wpercente = drContas("percente")
                Else
                    wpercente = 0
                End If
                drContas.Close()
                wpercente = dgvFiliais.Rows(wdados).Cells(4).Value
                wpercente = Replace(wpercente, ".", "")
                wpercente = Replace(wpercente, ",", ".")
                ' The branch share is the paid value times the percentage: 1000 paid with 25 gives
                ' 250. It is then converted to dot-decimal text.
                wvlrconta = Val(wvalor) * (Val(wpercente) / 100)
                wvlrconta = Replace(wvlrconta, ".", "")
                wvlrconta = Replace(wvlrconta, ",", ".")
                ' Paid payables ("P") carry the branch share as ValorPg; open ones ("A") keep
                ' ValorPg 0.
                If wfil = "P" Then wvalorpg = wvlrconta
                ' Branches with a zero or negative percentage get no payable.
                If dgvFiliais.Rows(wdados).Cells(4).Value > 0 Then
                    contas = New ClnContas
                    With contas
                        ' Due and payment dates are the delivery date plus wdias days. With 30
                        ' typed, a delivery on the 1st falls due on the 31st.
                        .Data = Trim(Format(dtpDatEntrega.Value.AddDays(wdias), "dd/MM/yyyy"))
                        .Sequencia = 0
                        .Valor = wvlrconta
                        .Descricao = "Compra de Mercadoria (" & Trim(dgvFiliais.Rows(wdados).Cells(0).Value) & ")"
                        .Codigo = Trim(txtCod_for.Text)
                        .Controle = wfil
                        .Obs = ""
                        .ValorPg = wvalorpg
                        .DataPg = Trim(Format(dtpDatEntrega.Value.AddDays(wdias), "dd/MM/yyyy"))
                        .Documento = "CPR:" & txtPedido.Text
                        .TipoDoc = "Recibo"
                        .Empresa = Trim(dgvFiliais.Rows(wdados).Cells(3).Value)
                    End With
                    contas.GravarPg()
                End If
                wdados = wdados + 1
            Loop
        End If
        ' All four grids are reloaded so the screen shows the cash and payable rows just written.
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
    End Sub

    Private Sub cmbForma_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbForma.KeyPress
        ' Enter on the payment form unlocks the value box and sends Tab, moving focus to the next
        ' control in the tab order.
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            txtValPago.Enabled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Dim lmensagem As Integer
        Dim cmp As ClnCompra
        'SE EXISTIR ENTREGAS PROGRAMADAS, NÃO PERMITIR EXCLUIR O PEDIDO
        If dgvEntrega.RowCount - 1 > 0 Then
            MessageBox.Show("Este pedido ja possui programação. Não é possivel cancelar.", _
            "Pedido com Programação", _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Error)
        Else
            lmensagem = MessageBox.Show("Deseja Cancelar o Pedido de Compra? " & txtPedido.Text, txtNome.Text, MessageBoxButtons.YesNo)
            If lmensagem = vbYes Then
                ' The order is undone in a fixed sequence: payments first, then item details, then
                ' the header.
                cmp = New ClnCompra
                cmp.CancePgPedido(txtPedido.Text)
                cmp.CanceDetPedCompra(txtPedido.Text)
                cmp.CancePedCompra(txtPedido.Text)
                MessageBox.Show("Pedido Cancelado com sucesso", txtPedido.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The order field is reset before the form closes, and the user is told to adjust
                ' payables by hand.
                txtPedido.Text = 0
                txtPedido.Enabled = True
                txtPedido.Focus()
                MessageBox.Show("Informar Contas a Pagar", _
                    "Pedido Excluido", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Error)
                Close()
            End If
        End If
    End Sub

    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        Dim lmensagem As Integer
        ' The sequence comes from the selected item row and doubles as the caption of the
        ' confirmation box.
        Dim wseq As String = dgvItens.CurrentRow.Cells(0).Value
        Try
            lmensagem = MessageBox.Show("Deseja excluir o Item? " & CStr(dgvItens.CurrentRow.Cells(1).Value), wseq, MessageBoxButtons.YesNo)
            If lmensagem = vbYes Then
                Dim CmpCpr As ClnCompra
                CmpCpr = New ClnCompra
                With CmpCpr
                    .NumPedido = txtPedido.Text
                    .Sequencia = wseq
                End With
                ' After the item is removed, the grids are reloaded and the header is rewritten
                ' using lblTotalNota as it reads after the reload.
                CmpCpr.ExcluirItem()
                CarregaGrid()
                CarregaGrid2()
                CarregaGrid3()
                CarregaGrid4()
                Dim vtotal As String
                Dim vsit As String
                vtotal = lblTotalNota.Text
                vtotal = Replace(vtotal, ".", "")
                vtotal = Replace(vtotal, ",", ".")
                vsit = "D"
                CmpCpr = New ClnCompra
                With CmpCpr
                    .valor = vtotal
                    .Representante = txtRepresenta.Text
                    .Telefone = mskTelefone.Text
                    .NumPedido = txtPedido.Text
                    .DataEnt = Trim(Format(dtpDatEntrega.Value, "dd/MM/yyyy"))
                    .Data = Trim(Format(DtpData.Value, "dd/MM/yyyy"))
                    .Cond_Ped = ""
                    .TipoPedido = ""
                    .Observacao = txtObs.Text
                    .Disponivel = vsit
                    .cod_for = txtCod_for.Text
                    .Nota = txtNota.Text
                End With
                CmpCpr.Alterar()
                MessageBox.Show("Registro excluído com sucesso", wseq, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Any error in the deletion or the header update shows only this generic message.
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
    End Sub

    Private Sub btnPgto_Click(sender As Object, e As EventArgs) Handles btnPgto.Click
        Dim lmensagem As Integer
        ' Undoes the payment stage: zeroes discounts, cancels payments, returns the order through
        ' PedOrcamento, and deletes the payables whose document is "CPR:" plus the order.
        lmensagem = MessageBox.Show("Deseja Cancelar os Pagamentos ? " & txtPedido.Text, txtNome.Text, MessageBoxButtons.YesNo)
        If lmensagem = vbYes Then
            Dim cmp As ClnCompra
            cmp = New ClnCompra
            With cmp
                .NumPedido = Trim(txtPedido.Text)
                .DescontoP = 0
                .DescontoV = 0
            End With
            cmp.DescPedido()
            cmp.CancePgPedido(Trim(txtPedido.Text))
            cmp.PedOrcamento(Trim(txtPedido.Text))
            Dim contas As ClnContas
            contas = New ClnContas
            contas.ExcluirP("CPR:" & Trim(txtPedido.Text))
            MessageBox.Show("Pagamentos Cancelados com Sucesso", txtPedido.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Label4 goes back to its bare "$" placeholder and the item entry controls are
            ' reopened for editing.
            Label4.Text = "$"
            CarregaGrid3()
            btnFechar.Enabled = True
            btnExcluir.Enabled = True
            txtObservacao.Visible = True
            txtReferencia.Visible = True
            txtQtd.Visible = True
            txtCusto.Visible = True
            cmbGrupo.Enabled = True
            cmbCor.Enabled = True
            txtCusto.Enabled = True
            txtTam01.Enabled = True
            txtTam02.Enabled = True
            txtTam03.Enabled = True
            txtTam04.Enabled = True
            txtTam05.Enabled = True
            txtTam06.Enabled = True
            txtTam07.Enabled = True
            txtTam08.Enabled = True
            txtTam09.Enabled = True
            txtTam10.Enabled = True
            txtObservacao.Enabled = True
            txtReferencia.Enabled = True
            txtQtd.Enabled = True
            txtCusto.Enabled = True
            txtReferencia.Focus()
        End If
    End Sub

    Private Sub txtReferencia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtReferencia.KeyPress
        'Foi adicionado para ao sair do combo mudar a cor
        cmbGrupo.BackColor = Color.White
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            cmbCor.BackColor = Color.Pink
            cmbCor.Focus()
        End If
    End Sub

    Private Sub txtReferencia_TextChanged(sender As Object, e As EventArgs) Handles txtReferencia.TextChanged
        ' Pink marks the reference field as edited and not yet saved; it stays pink after a save
        ' as well.
        txtReferencia.BackColor = Color.Pink
    End Sub

    Private Sub txtObservacao_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtObservacao.KeyPress
        ' Enter on the observation field saves the item built from the reference, colour, group,
        ' cost and size quantities.
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            Dim vlruni As String
            vlruni = txtCusto.Text
            ' An empty cost forces the quantity to 0, which skips the save below.
            If vlruni = "" Then
                txtQtd.Text = 0
            Else
                vlruni = Replace(vlruni, ".", "")
                vlruni = Replace(vlruni, ",", ".")
            End If

            ' The comparison converts txtQtd.Text to a number; a zero quantity saves nothing but
            ' the size fields are still cleared.
            If txtQtd.Text <> 0 Then

                Dim clnvendas As ClnCompra
                clnvendas = New ClnCompra
                With clnvendas
                    .Estatus = " "
                    .NumPedido = Trim(txtPedido.Text)
                    .qtd_prod = txtQtd.Text
                    .qtd_entr = 0
                    .CodPro = txtReferencia.Text
                    .ValorUni = vlruni
                    .DescontoP = 0
                    .DescontoV = 0
                    .DataEnt = Trim(Format(dtpDatEntrega.Value, "dd/MM/yyyy"))
                    .Observacao = txtObservacao.Text
                    .Qtd01 = txtTam01.Text
                    .Qtd02 = txtTam02.Text
                    .Qtd03 = txtTam03.Text
                    .Qtd04 = txtTam04.Text
                    .Qtd05 = txtTam05.Text
                    .Qtd06 = txtTam06.Text
                    .Qtd07 = txtTam07.Text
                    .Qtd08 = txtTam08.Text
                    .Qtd09 = txtTam09.Text
                    .Qtd10 = txtTam10.Text
                    .NomeCor = cmbCor.Text
                    ' The family code is the four characters starting at position 15 of the group
                    ' text, so that text must be at least 19 characters long.
                    .Fami = Trim(cmbGrupo.Text.Substring(15, 4))
                End With
                clnvendas.GravarItem()
                CarregaGrid()
                CarregaGrid2()
                btnFechar.Enabled = True
                btnCancelar.Enabled = True
                btnExcluir.Enabled = True
                Dim wvaluni As Double
                ' A label that does not parse leaves wvaluni at 0, so it shows 0 with two
                ' decimals; otherwise it is shown with thousands grouping and two decimals.
                Double.TryParse(lblValUni.Text, wvaluni)
                lblValUni.Text = wvaluni.ToString
                lblValUni.Text = Format(Convert.ToDouble(lblValUni.Text), "##,##0.00")
                Dim vtotal As String
                Dim vsit As String
                ' The header total is read after the grid reload so it includes the item just
                ' saved.
                vtotal = lblTotalNota.Text
                vtotal = Replace(vtotal, ".", "")
                vtotal = Replace(vtotal, ",", ".")
                vsit = "D"
                Dim CmpCpr As ClnCompra
                CmpCpr = New ClnCompra
                With CmpCpr
                    .valor = vtotal
                    .Representante = txtRepresenta.Text
                    .Telefone = mskTelefone.Text
                    .NumPedido = txtPedido.Text
                    .DataEnt = Trim(Format(dtpDatEntrega.Value, "dd/MM/yyyy"))
                    .Data = Trim(Format(DtpData.Value, "dd/MM/yyyy"))
                    .Cond_Ped = ""
                    .TipoPedido = ""
                    .Observacao = txtObs.Text
                    .Disponivel = vsit
                    .cod_for = txtCod_for.Text
                    .Nota = txtNota.Text
                End With
                CmpCpr.Alterar()
                ' The quantity is reset only after a save; the ten size fields below are reset on
                ' every Enter.
                txtQtd.Text = 0
            End If
            txtTam01.Text = 0
            txtTam02.Text = 0
            txtTam03.Text = 0
            txtTam04.Text = 0
            txtTam05.Text = 0
            txtTam06.Text = 0
            txtTam07.Text = 0
            txtTam08.Text = 0
            txtTam09.Text = 0
            txtTam10.Text = 0
            txtObservacao.BackColor = Color.LightCyan
            txtReferencia.BackColor = Color.Pink
            txtReferencia.Focus()
        End If
    End Sub

    Private Sub btnMinimizar_Click(sender As Object, e As EventArgs) Handles btnMinimizar.Click
        WindowState = FormWindowState.Minimized
    End Sub

End Class
