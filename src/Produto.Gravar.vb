' Handles the save button of the product form. It checks the description, barcode and NCM, looks
' up the NCM to fill the tax index and CEST, and builds a ClnProduto from the form fields. It then
' either inserts the product (with a duplicate-barcode check and per-store stock rows) or calls
' Alterar, depending on V_TipoGravacao. Afterwards it locks the editing controls, reloads the
' grids and recomputes the totals. The class-level counter wdados is reused by each loop, so it is
' reset before each one.
Imports System.Data.SqlClient
Partial Public Class Produto
    Inherits System.Windows.Forms.Form

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        Dim cFil1 As New ClnFiliais
        Dim dtr1, dtr3 As SqlDataReader

        dtr1 = cFil1.ListarFiliais("")
        dtr1.Close()
        ' In insert mode the code box is set to 0 before the record is built, so the Codigo passed
        ' to ClnProduto is 0 rather than the displayed value.
        If V_TipoGravacao = 1 Then txtCodigo.Text = 0

        ' Validation runs in order and stops at the first failure, so only one message is shown
        ' per click.
        If txtDescricao.Text = "" Then
            MessageBox.Show("Digite um Descrição do Produto", "Verifique a Descrição do Produto")
            txtDescricao.Focus()
        ElseIf txtCodiBar.Text = "" Or txtCodiBar.Text.Length < 8 Then
            MessageBox.Show("Código de Barras não Geraldo..", "Verifique o Campo Barras")
            cmbFamilia.Focus()
        ElseIf txtNCM.Text.Length < 8 Then
            MessageBox.Show("Código NCM Errado..", "Verifique o Campo NCM")
            txtNCM.Focus()
        Else
            txtCEST.Clear()
            lblIndNCM.Text = 0
            Dim cPro2 As New ClnProduto
            dtr3 = cPro2.PesqNCM(Trim(txtNCM.Text))

            ' For each returned row, a product type starting with "N" takes impost1 and any other
            ' letter takes impost2. With several rows, the values from the last row remain.
            Do While dtr3.Read = True
                If cmbProd.Text.Substring(0, 1) = "N" Then
                    lblIndNCM.Text = dtr3.Item("impost1")
                Else
                    lblIndNCM.Text = dtr3.Item("impost2")
                End If
                txtCEST.Text = dtr3.Item("cest")
            Loop
            dtr3.Close()
            If txtCEST.Text = "" Then txtCEST.Text = "0000000"

            txtVenda.Text = Replace(txtVenda.Text, ",", ".")
            txtVenda2.Text = Replace(txtVenda2.Text, ",", ".")
            txtIcm.Text = Replace(txtIcm.Text, ",", ".")
            txtMargem.Text = Replace(txtMargem.Text, ",", ".")
            txtCusto.Text = Replace(txtCusto.Text, ",", ".")
            lblIndNCM.Text = Replace(lblIndNCM.Text, ",", ".")
            txtDescoPro.Text = Replace(txtDescoPro.Text, ",", ".")
            txtFatPro.Text = Replace(txtFatPro.Text, ",", ".")

            Dim Produto1 As New ClnProduto
            With Produto1
                .Descricao = Trim(txtDescricao.Text)
                ' The combo texts carry their codes at fixed positions: 4 characters from index 15
                ' for family, color and supplier, 2 for group, and the first 3 for grade.
                ' Substring throws if a text is shorter than those positions require, such as
                ' fewer than 19 characters for Substring(15, 4).
                .codigogru = Trim(cmbFamilia.Text.Substring(15, 4))
                .Cor = Trim(cmbCor.Text.Substring(15, 4))
                .DigCor = Trim(txtDigCor.Text)
                .Grade = Trim(cmbGrade.Text.Substring(0, 3))
                .Tipo = Trim(cmbGrupo.Text.Substring(15, 2))
                .Fornecedor = Trim(cmbFornecedor.Text.Substring(15, 4))
                .Unidade = "0"
                .Codigo = Trim(txtCodigo.Text)
                .CodigoBar = Trim(txtCodiBar.Text)
                .CodigoNCM = Trim(txtNCM.Text)
                .CEST = Trim(txtCEST.Text)
                .estatus = Trim(Mid(cmbEstatus.Text, 1, 1))
                .TProduto = Trim(Mid(cmbProd.Text, 1, 1))
                .IndNCM = Trim(lblIndNCM.Text)
                .Promocao = Trim(cmbQualificacao.Text.Substring(0, 1))
                .Custo = Trim(txtCusto.Text)
                .Venda = Trim(txtVenda.Text)
                .Venda2 = Trim(txtVenda2.Text)
                .Margem = Trim(txtMargem.Text)
                .Icm = Trim(txtIcm.Text)
                ' All ten size slots and all ten quantity slots start at zero.
                .Tam01 = 0
                .Tam02 = 0
                .Tam03 = 0
                .Tam04 = 0
                .Tam05 = 0
                .Tam06 = 0
                .Tam07 = 0
                .Tam08 = 0
                .Tam09 = 0
                .Tam10 = 0
                .Qtd01 = 0
                .Qtd02 = 0
                .Qtd03 = 0
                .Qtd04 = 0
                .Qtd05 = 0
                .Qtd06 = 0
                .Qtd07 = 0
                .Qtd08 = 0
                .Qtd09 = 0
                .Qtd10 = 0
                ' Both referencia and RefFor take the same supplier reference text.
                .referencia = Trim(txtRefFor.Text)
                .RefFor = Trim(txtRefFor.Text)
                .Cadastro = Date.Now.Date
                ' Cadastro gets the date value, while Atualiza gets a day/month/year string.
                .Atualiza = Trim(Format(DateTime.Now, "dd/MM/yyyy"))
                ' The previous sale prices are set equal to the current ones.
                .VendaAnt = Trim(txtVenda.Text)
                .VendaAnt2 = Trim(txtVenda2.Text)
                .Usuario = Login.UsernameTextBox.Text

                .CFOP = txtCFOP.Text
                .Descopro2 = txtDescoPro.Text
                .FatPro = txtFatPro.Text
            End With

            If V_TipoGravacao = 1 Then

                ' ======================================================================================================================
                ' Pesquisando se o cadastro já não foi realizado..
                dtr1 = Produto1.PesqProd4(Trim(txtCodiBar.Text))                ' Pesquisa se o Produto já foi Cadastrado
                ' Perquisar código de Barras
                If dtr1.Read = True Then
                    dtr1.Close()
                    MessageBox.Show("Não será possível realizar o Cadastro.", "Cadastro em Duplicidade")
                Else
                    dtr1.Close()
                    ' ======================================================================================================================
                    '  Gravando Produto na tabela..
                    wdados = 0
                    ' The product is written only when Login.wwwSTFin is not "N". Otherwise
                    ' nothing is saved, yet the form still locks and reloads below.
                    If Login.wwwSTFin <> "N" Then
                        Produto1.Gravar()
                        ' For each store row, column 7 becomes FilialE. PesqProd3 is then queried
                        ' with the color code, and GraProUni runs only when that query returns no
                        ' row.
                        Do While wdados <= dgvELojas.RowCount - 1               ' Precorendo Array DgvELojas
                            With Produto1
                                .FilialE = dgvELojas.Rows(wdados).Cells(7).Value
                            End With
                            dtr1 = Produto1.PesqProd3(Trim(cmbCor.Text.Substring(15, 4)))
                            If dtr1.Read = True Then
                                dtr1.Close()
                            Else
                                dtr1.Close()
                                Produto1.GraProUni()                                    ' Gravando na Tabela dos Estoque Produto Unificado.
                            End If
                            wdados = wdados + 1
                        Loop
                    End If
                End If
            Else    '    If V_TipoGravacao = 1 Then
                ' Any V_TipoGravacao other than 1 updates the existing record instead.
                Produto1.Alterar()
            End If  '  IF V_TipoGravacao = 1 Then

            txtVenda.Text = Replace(txtVenda.Text, ".", ",")
            txtVenda2.Text = Replace(txtVenda2.Text, ".", ",")
            txtIcm.Text = Replace(txtIcm.Text, ".", ",")
            txtMargem.Text = Replace(txtMargem.Text, ".", ",")
            txtCusto.Text = Replace(txtCusto.Text, ".", ",")

            ' After saving, the grid is enabled, the input fields are locked, and the action
            ' buttons are enabled, so another edit requires a new action.
            dgv.Enabled = True
            txtDescricao.Enabled = False
            txtCodiBar.Enabled = False
            txtNCM.Enabled = False
            txtCEST.Enabled = False
            txtCFOP.Enabled = False
            txtRefFor.Enabled = False
            cmbFamilia.Enabled = False
            cmbCor.Enabled = False
            cmbGrupo.Enabled = False
            txtDigCor.Enabled = False
            cmbGrade.Enabled = False
            cmbFornecedor.Enabled = False
            cmbEstatus.Enabled = False
            cmbQualificacao.Enabled = False
            cmbProd.Enabled = False
            txtIcm.Enabled = False
            txtMargem.Enabled = False
            txtCusto.Enabled = False
            txtVenda.Enabled = False
            txtVenda2.Enabled = False
            txtFatPro.Enabled = False
            txtDescoPro.Enabled = False

            btnGravar.Enabled = False
            btnNovo.Enabled = True
            btnExcluir.Enabled = True
            btnAlterar.Enabled = True
            btnDuplicar.Enabled = True
            btnAtrib.Enabled = True
            ' The grids are reloaded so the loops below work on fresh rows.
            CarregaGrid()
            CarregaGrid2()
            CarregaGrid4()
            CarregaGrid5()
            CarregaGrid6()
            CarregaGrid7()

            wdados = 0
            For wdados = 0 To dgvDetLoja.RowCount - 1
                dgvDetLoja.Rows(wdados).Cells(11).Style.BackColor = Color.Gold
                dgvDetLoja.Rows(wdados).Cells(12).Style.BackColor = Color.LightSalmon
            Next

            wdados = 0
            For wdados = 0 To dgvVenda.RowCount - 1
                ' Column 12 receives the sum of columns 2 to 11. For example, 1, 0, 2 and seven
                ' zeros give 3. This relies on those cells holding numeric values.
                dgvVenda.Rows(wdados).Cells(12).Value = dgvVenda.Rows(wdados).Cells(2).Value + dgvVenda.Rows(wdados).Cells(3).Value + dgvVenda.Rows(wdados).Cells(4).Value + dgvVenda.Rows(wdados).Cells(5).Value + dgvVenda.Rows(wdados).Cells(6).Value + dgvVenda.Rows(wdados).Cells(7).Value + dgvVenda.Rows(wdados).Cells(8).Value + dgvVenda.Rows(wdados).Cells(9).Value + dgvVenda.Rows(wdados).Cells(10).Value + dgvVenda.Rows(wdados).Cells(11).Value
                dgvVenda.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
            Next

            wdados = 0
            lblEntradas.Text = 0
            lblSaldo.Text = 0
            lblVendas.Text = 0
            ' Sales (column 1), entries (column 4) and balance (column 6) are totalled across the
            ' store rows. Each addition has its own Try, so a cell that fails to add is skipped
            ' without stopping the other totals.
            Do While wdados <= dgvELojas.RowCount - 1
                Try
                    lblVendas.Text = lblVendas.Text + dgvELojas.Rows(wdados).Cells(1).Value
                Catch ex As Exception
                End Try
                Try
                    lblEntradas.Text = lblEntradas.Text + dgvELojas.Rows(wdados).Cells(4).Value
                Catch ex As Exception
                End Try
                Try
                    lblSaldo.Text = lblSaldo.Text + dgvELojas.Rows(wdados).Cells(6).Value
                Catch ex As Exception
                End Try
                wdados = wdados + 1
            Loop
        End If  ' Pesq NCM
    End Sub
End Class
