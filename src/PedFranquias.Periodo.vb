' Handles the period pickers and item adjustments of the franchise order form. Changing either
' date reloads both grids, refreshes the selected order's number, supplier, notes, store address
' and the supplier's product list. Double-clicking an item asks for a new factor and saves it. The
' adjust button asks for a new quantity and writes it first to the store's database and then to
' the head office one. All four handlers sum columns 4 to 7 of dgv into the total labels, using
' the shared field wdados as the row index. The store address found on a date change is what later
' lets the adjust button reach that store.
Imports System.Data.SqlClient

Partial Public Class PedFranquias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every start date change; its body matches the end date handler line for line, so a
    ''' change to one must be copied to the other.
    ''' </summary>
    Private Sub dtpDatIni_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDatIni.ValueChanged
        CarregaGrid()
        CarregaGrid2()
        'Contador
        wdados = 0
        ' The label texts serve as running totals: each pass reads them back as numbers and adds a
        ' cell value, so they start at 0 and get FormatCurrency only after the loop, once no
        ' arithmetic reads them any more.
        lblTPedido.Text = dgv.RowCount
        lblTPrev.Text = 0.0
        lblTReceb.Text = 0.0
        lblTPComi.Text = 0.0
        lblTRComi.Text = 0.0
        lblTDComi.Text = 0.0
        lblTDif.Text = 0.0
        ' Columns 5 and 4 hold the expected and received amounts, 6 and 7 the expected and
        ' received commission; both differences are recomputed each row, so the last pass leaves
        ' the full figure. Example: column 5 values 100 and 50 with column 4 values 80 and 50 give
        ' 150, 130 and a difference of 20. With no rows the loop is skipped and every total shows
        ' zero.
        Do While wdados <= dgv.RowCount - 1
            lblTPrev.Text += dgv.Rows(wdados).Cells(5).Value
            lblTReceb.Text += dgv.Rows(wdados).Cells(4).Value
            lblTDif.Text = lblTPrev.Text - lblTReceb.Text
            lblTPComi.Text += dgv.Rows(wdados).Cells(6).Value
            lblTRComi.Text += dgv.Rows(wdados).Cells(7).Value
            lblTDComi.Text = lblTPComi.Text - lblTRComi.Text
            wdados += 1
        Loop
        lblTPrev.Text = FormatCurrency(lblTPrev.Text, 2)
        lblTReceb.Text = FormatCurrency(lblTReceb.Text, 2)
        lblTDif.Text = FormatCurrency(lblTDif.Text, 2)
        lblTPComi.Text = FormatCurrency(lblTPComi.Text, 2)
        lblTRComi.Text = FormatCurrency(lblTRComi.Text, 2)
        lblTDComi.Text = FormatCurrency(lblTDComi.Text, 2)

        Try
            ' With an empty grid CurrentRow is Nothing and this throws; the empty Catch leaves the
            ' previous observation text in place.
            txtObservacao.Text = dgv.CurrentRow.Cells(16).Value
        Catch ex As Exception
        End Try
        If dgv.RowCount > 0 Then
            lblPedido.Text = dgv.CurrentRow.Cells(0).Value
            lblCodFor.Text = dgv.CurrentRow.Cells(18).Value
            Dim Vendas As New ClnVendas

            Dim lerinf As SqlClient.SqlDataReader
            ' Column 2 of the selected order is the key for the store lookup. The label is cleared
            ' first and each row read overwrites it, so the last endereco wins and no match leaves
            ' it empty, which later makes the adjust button refuse to run.
            lerinf = Vendas.BuscaIPFranquia(dgv.CurrentRow.Cells(2).Value)
            lblIPFranquia.Text = ""
            Do While lerinf.Read()
                lblIPFranquia.Text = lerinf("endereco")
            Loop
            lerinf.Close()
        End If
        cmbProdutos.Items.Clear()
        Try
            Dim Produtos As New ClnProduto

            Dim ler As SqlClient.SqlDataReader
            ' Lists the products of the supplier in column 18 of the selected order; with no
            ' current row this throws and the Catch below fills in the placeholder.
            ler = Produtos.PesquisaProFor(dgv.CurrentRow.Cells(18).Value)
            Do While ler.Read()
                ' Pads the sequence with six spaces and keeps the first six characters, so "12"
                ' becomes "12" plus four spaces before the description, aligning the list; longer
                ' sequences are cut to six characters.
                cmbProdutos.Items.Add((CStr(ler("Sequencia")) + "      ").Substring(0, 6) & ler("Descricao"))

            Loop
            ler.Close()
        Catch ex As Exception
            cmbProdutos.Items.Add("0   Tabela Vazia")
        End Try
        ' Selects the first entry so the combo never sits blank while it has items, including the
        ' placeholder.
        If cmbProdutos.Items.Count > 0 Then
            cmbProdutos.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Same steps as the start date handler, so either picker refreshes the form.
    ''' </summary>
    Private Sub dtpDatFin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDatFin.ValueChanged
        CarregaGrid()
        CarregaGrid2()
        'Contador
        wdados = 0
        lblTPedido.Text = dgv.RowCount
        lblTPrev.Text = 0.0
        lblTReceb.Text = 0.0
        lblTPComi.Text = 0.0
        lblTRComi.Text = 0.0
        lblTDComi.Text = 0.0
        lblTDif.Text = 0.0
        Do While wdados <= dgv.RowCount - 1
            lblTPrev.Text += dgv.Rows(wdados).Cells(5).Value
            lblTReceb.Text += dgv.Rows(wdados).Cells(4).Value
            lblTDif.Text = lblTPrev.Text - lblTReceb.Text
            lblTPComi.Text += dgv.Rows(wdados).Cells(6).Value
            lblTRComi.Text += dgv.Rows(wdados).Cells(7).Value
            lblTDComi.Text = lblTPComi.Text - lblTRComi.Text
            wdados += 1
        Loop
        lblTPrev.Text = FormatCurrency(lblTPrev.Text, 2)
        lblTReceb.Text = FormatCurrency(lblTReceb.Text, 2)
        lblTDif.Text = FormatCurrency(lblTDif.Text, 2)
        lblTPComi.Text = FormatCurrency(lblTPComi.Text, 2)
        lblTRComi.Text = FormatCurrency(lblTRComi.Text, 2)
        lblTDComi.Text = FormatCurrency(lblTDComi.Text, 2)
        Try
            txtObservacao.Text = dgv.CurrentRow.Cells(16).Value
        Catch ex As Exception

        End Try

        If dgv.RowCount > 0 Then
            lblPedido.Text = dgv.CurrentRow.Cells(0).Value
            lblCodFor.Text = dgv.CurrentRow.Cells(18).Value
            Dim Vendas As New ClnVendas

            Dim lerinf As SqlClient.SqlDataReader
            lerinf = Vendas.BuscaIPFranquia(dgv.CurrentRow.Cells(2).Value)
            lblIPFranquia.Text = ""
            Do While lerinf.Read()
                lblIPFranquia.Text = lerinf("endereco")
            Loop
            lerinf.Close()
        End If
        cmbProdutos.Items.Clear()
        Try
            Dim Produtos As New ClnProduto

            Dim ler As SqlClient.SqlDataReader
            ler = Produtos.PesquisaProFor(dgv.CurrentRow.Cells(18).Value)
            Do While ler.Read()
                cmbProdutos.Items.Add((CStr(ler("Sequencia")) + "      ").Substring(0, 6) & ler("Descricao"))

            Loop
            ler.Close()
        Catch ex As Exception
            cmbProdutos.Items.Add("0   Tabela Vazia")
        End Try
        If cmbProdutos.Items.Count > 0 Then
            cmbProdutos.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Lets the user change the factor of the selected item, shown in column 7 and stored through
    ''' DescontoV.
    ''' </summary>
    Private Sub dgv2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv2.DoubleClick
        If dgv2.RowCount > 0 Then

            Dim Fator As Object
            Dim Keys, Descricao, Valor As String
            Keys = dgv2.CurrentRow.Cells(0).Value
            Descricao = dgv2.CurrentRow.Cells(2).Value
            Valor = dgv2.CurrentRow.Cells(7).Value

            Dim msg As String = "Informe o Fator: "
            ' The current factor is offered as the default; Cancel returns an empty string, which
            ' skips the update below.
            Fator = InputBox(msg, Descricao, Valor, 200, 200)
            Valor = Fator
            If Fator <> "" Then
                'The User Clicks OK
                Valor = Replace(Valor, ".", "")
                ' Together with the line above, turns comma-decimal input into dot-decimal text:
                ' "1.234,56" becomes "1234,56" and then "1234.56".
                Valor = Replace(Valor, ",", ".")
                Try
                    Dim rede As New ClnVendas
                    With rede
                        .Sequencia = Keys
                        .DescontoV = Valor
                    End With
                    ' Failures are reported, and the item grid is only reloaded when the update
                    ' succeeds.
                    rede.CorrigeFatPro()
                    CarregaGrid2()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Atenção")
                End Try
            End If


            'Contador
            wdados = 0
            ' Totals are rebuilt whether or not the factor was saved.
            lblTPedido.Text = dgv.RowCount
            lblTPrev.Text = 0.0
            lblTReceb.Text = 0.0
            lblTPComi.Text = 0.0
            lblTRComi.Text = 0.0
            lblTDComi.Text = 0.0
            Do While wdados <= dgv.RowCount - 1
                lblTPrev.Text += dgv.Rows(wdados).Cells(5).Value
                lblTReceb.Text += dgv.Rows(wdados).Cells(4).Value
                lblTDif.Text = lblTPrev.Text - lblTReceb.Text
                lblTPComi.Text += dgv.Rows(wdados).Cells(6).Value
                lblTRComi.Text += dgv.Rows(wdados).Cells(7).Value
                lblTDComi.Text = lblTPComi.Text - lblTRComi.Text
                wdados += 1
            Loop
            lblTPrev.Text = FormatCurrency(lblTPrev.Text, 2)
            lblTReceb.Text = FormatCurrency(lblTReceb.Text, 2)
            lblTDif.Text = FormatCurrency(lblTDif.Text, 2)
            lblTPComi.Text = FormatCurrency(lblTPComi.Text, 2)
            lblTRComi.Text = FormatCurrency(lblTRComi.Text, 2)
            lblTDComi.Text = FormatCurrency(lblTDComi.Text, 2)

        End If
    End Sub

    Private Sub btnAjuste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjuste.Click
        ' AndAlso stops at the first false operand, so dgv is read only when it has a current row.
        ' Adjusting needs item rows, a store address longer than 5 characters, status "A" in
        ' cell 9 and no "*" in cell 12.
        If dgv2.RowCount > 0 AndAlso lblIPFranquia.Text.Length > 5 AndAlso dgv.CurrentRow IsNot Nothing AndAlso dgv.CurrentRow.Cells(9).Value = "A" AndAlso dgv.CurrentRow.Cells(12).Value <> "*" Then
            ' A positive value in column 4 marks an item whose entry was already registered, so
            ' its quantity may no longer change.
            If dgv2.CurrentRow.Cells(4).Value <= 0 Then
                Dim Fator As Object
                Dim Keys, Descricao, Valor As String
                Keys = dgv2.CurrentRow.Cells(0).Value
                Descricao = dgv2.CurrentRow.Cells(2).Value
                ' The current quantity from column 3 is the default answer.
                Valor = dgv2.CurrentRow.Cells(3).Value

                Dim msg As String = "Informe a Quantidade: "
                Fator = InputBox(msg, Descricao, Valor, 200, 200)
                Try
                    ' Cancel, empty or other non-numeric input fails here and is skipped below.
                    Valor = CDbl(Fator)
                Catch ex As Exception
                    ' Clearing Fator makes the check below treat bad input like a cancel.
                    Valor = 0
                    Fator = ""
                End Try
                If dgv2.CurrentRow.Cells(4).Value <= 0 Then
                    If Fator <> "" Then
                        'The User Clicks OK
                        Valor = Replace(Valor, ".", "")
                        ' Valor holds CDbl's result turned back into text by the current culture,
                        ' so under a comma-decimal culture 2.5 becomes "2,5" and then "2.5" here.
                        Valor = Replace(Valor, ",", ".")
                        Try
                            Dim rede As New ClnVendas
                            With rede
                                .Sequencia = Keys
                                .qtd_prod = Valor
                                ' Order number comes from column 0 of dgv, product code from
                                ' column 1 of dgv2 and supplier from column 18 of dgv.
                                .Documento = dgv.CurrentRow.Cells(0).Value
                                .CodPro = dgv2.CurrentRow.Cells(1).Value
                                .Fornec = dgv.CurrentRow.Cells(18).Value
                                .Usuario = lblOperador.Text
                            End With
                            TSSL.Text = "Tentando realizar uma conexão com a Base da Franquia...Aguarde!!"
                            ' Login.wcxbanco is a shared connection string, so it is pointed at
                            ' the store's DB_Frente first. A failure there is reported, and the
                            ' head office update still runs ("Atualizar" sends the items again).
                            Login.wcxbanco = "Data Source=" & Trim(lblIPFranquia.Text) & ";Initial Catalog=DB_Frente;" & Login.wAcessoBanco

                            Try
                                rede.AlterarQtdFranquia()
                            Catch ex As Exception
                                MessageBox.Show("Quantidade não alterada na Franquia: " & ex.Message, "Atenção")
                            End Try


                            TSSL.Text = "Atualizando Base Local...Aguarde!!"

                            ' Switches the shared connection back to the head office DB_Adm before
                            ' the central update, so this call and any later use of wcxbanco do
                            ' not stay pointed at the store.
                            Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco
                            'Alterando...
                            rede.AlterarQtdFranqCentral()

                            ' Reloads both grids so the new quantity is shown and the totals below
                            ' read fresh rows.
                            CarregaGrid()
                            CarregaGrid2()
                            TSSL.Text = "...."

                        Catch ex As Exception
                            ' The status text is reset on failure as well, so it never keeps the
                            ' waiting message.
                            TSSL.Text = "...."
                            MessageBox.Show(ex.Message, "Atenção")
                        End Try
                    End If
                Else
                    MessageBox.Show("Este Item ja Registrou Entrada.", "Não será possível Ajustar a Qtd.")
                End If
            Else
                MessageBox.Show("Este Item ja Registrou Entrada.", "Não será possível Ajustar a Qtd.")
            End If

        Else
            ' Reached when there are no item rows, no store address, no selected order, or the
            ' order is not in status "A" or carries "*".
            MessageBox.Show("Verifique se o Pedido esta Selecionado", "Atenção")
        End If

        'Contador
        wdados = 0
        ' Totals are recomputed after every click, whether or not an adjustment was made.
        lblTPedido.Text = dgv.RowCount
        lblTPrev.Text = 0.0
        lblTReceb.Text = 0.0
        lblTPComi.Text = 0.0
        lblTRComi.Text = 0.0
        lblTDComi.Text = 0.0
        Do While wdados <= dgv.RowCount - 1
            lblTPrev.Text += dgv.Rows(wdados).Cells(5).Value
            lblTReceb.Text += dgv.Rows(wdados).Cells(4).Value
            lblTDif.Text = lblTPrev.Text - lblTReceb.Text
            lblTPComi.Text += dgv.Rows(wdados).Cells(6).Value
            lblTRComi.Text += dgv.Rows(wdados).Cells(7).Value
            lblTDComi.Text = lblTPComi.Text - lblTRComi.Text
            wdados += 1
        Loop
        lblTPrev.Text = FormatCurrency(lblTPrev.Text, 2)
        lblTReceb.Text = FormatCurrency(lblTReceb.Text, 2)
        lblTDif.Text = FormatCurrency(lblTDif.Text, 2)
        lblTPComi.Text = FormatCurrency(lblTPComi.Text, 2)
        lblTRComi.Text = FormatCurrency(lblTRComi.Text, 2)
        lblTDComi.Text = FormatCurrency(lblTDComi.Text, 2)


    End Sub

End Class
