' Lists franchise orders in a master grid (dgv), and the order-detail lines of the selected order
' in a second grid (dgv2). CarregaGrid reads the date pickers and the franchise combo, then fills
' and formats dgv. CarregaGrid2 reads dgv's current row to fill dgv2. The Load handler must fill
' cmbFranquia first, then call both loaders in that order, then total dgv's rows into labels and
' read the current row for the product combo, address and prices. Clicking dgv repeats the
' row-dependent part of that work for the newly selected order.
Imports System.Data.SqlClient

Partial Public Class PedFranquias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that methods with a Handles clause can attach to this document's
    ''' print events.
    ''' </summary>
    Private WithEvents m_PrintDocument As System.Drawing.Printing.PrintDocument
    Private WithEvents m_PrintDocument2 As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Fills dgv with grouped orders for the chosen franchise and date range, then sets column
    ''' widths, currency formats and alignments; any exception is swallowed and leaves dgv as it
    ''' was.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim Pedidos As New ClnVendas
            With Pedidos
                ' The pickers' display text is handed over as the period bounds, so the query
                ' receives the dates as formatted strings.
                .Data = dtpDatIni.Text
                .Data2 = dtpDatFin.Text
            End With

            ' Combo items start with the CNPJ padded to 18 characters, so the first 18 characters
            ' trimmed give the CNPJ back; for the "Geral" item the first 18 characters are all
            ' spaces and trim to an empty string.
            dgv.DataSource = Pedidos.LstFranqPedAgru(Trim(cmbFranquia.Text.Substring(0, 18))).Tables(0)
            ' Columns are sized by name but aligned by position below, so the two lists stay in
            ' step only while the query returns its columns in the same order.
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv.Columns("Pedido").Width = 50
            dgv.Columns("Data").Width = 70
            dgv.Columns("CNPJFra").Width = 110
            dgv.Columns("Empresa").Width = 130
            dgv.Columns("Valor").Width = 80
            dgv.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgv.Columns("Previsao").Width = 80
            dgv.Columns("Previsao").DefaultCellStyle.Format = "C2"
            dgv.Columns("PrevCom").Width = 70
            dgv.Columns("PrevCom").DefaultCellStyle.Format = "C2"
            dgv.Columns("Comissao").Width = 70
            dgv.Columns("Comissao").DefaultCellStyle.Format = "C2"
            dgv.Columns("Fornecedor").Width = 130
            dgv.Columns("St").Width = 20
            dgv.Columns("NColeta").Width = 150
            dgv.Columns("Cod").Width = 40
            dgv.Columns("Pgto").Width = 30
            dgv.Columns("NF").Width = 40
            dgv.Columns("Com").Width = 30
            dgv.Columns("Pre").Width = 30
            dgv.Columns("SeP").Width = 30
            dgv.Columns("Imp").Width = 30
            dgv.Columns("Desp").Width = 30

            With dgv.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(12)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(13)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(14)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(15)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(16)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(17)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(18)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Fills dgv2 with the lines of dgv's current order; with an empty dgv it queries with "0" for
    ''' both the document and the order key, and errors are shown in a message box rather than
    ''' swallowed.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try
            Dim Pedidos As New ClnVendas
            With Pedidos
                If dgv.RowCount > 0 Then
                    ' Cell 2 of the current row supplies the document, while cell 0 supplies the
                    ' order key passed to LstFranqPedDet below.
                    .Documento = Trim(dgv.CurrentRow.Cells(2).Value)
                Else
                    .Documento = "0"
                End If

            End With

            If dgv.RowCount > 0 Then
                dgv2.DataSource = Pedidos.LstFranqPedDet(Trim(dgv.CurrentRow.Cells(0).Value)).Tables(0)
            Else
                dgv2.DataSource = Pedidos.LstFranqPedDet("0").Tables(0)
            End If

            dgv2.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGreen
            dgv2.Columns("Seq").Width = 50
            dgv2.Columns("Barras").Width = 60
            dgv2.Columns("Descricao").Width = 150
            dgv2.Columns("qtd").Width = 50
            dgv2.Columns("Ent").Width = 50
            dgv2.Columns("valor").Width = 60
            dgv2.Columns("valor").DefaultCellStyle.Format = "C2"
            dgv2.Columns("Custo").Width = 60
            dgv2.Columns("Custo").DefaultCellStyle.Format = "C2"
            dgv2.Columns("comissao").Width = 60
            dgv2.Columns("comissao").DefaultCellStyle.Format = "C2"
            dgv2.Columns("Usuario").Width = 90
            dgv2.Columns("St").Width = 20
            dgv2.Columns("SeqFor").Width = 40
            dgv2.Columns("Referencia").Width = 90
            dgv2.Columns("RefFornecedor").Width = 90
            dgv2.Columns("PCusto").Width = 60
            dgv2.Columns("PCusto").DefaultCellStyle.Format = "C2"
            dgv2.Columns("CustoPed").Width = 60
            dgv2.Columns("CustoPed").DefaultCellStyle.Format = "C2"

            With dgv2.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv2.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv2.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv2.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv2.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv2.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv2.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv2.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv2.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv2.Columns(13)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv2.Columns(14)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Order matters here: the combo must hold a selected item before CarregaGrid reads its text,
    ''' and CarregaGrid must run before anything reads dgv.CurrentRow.
    ''' </summary>
    Private Sub PedFranquias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '---------------------  Carrega Combo Do Cliente ----------------------------------------------------------------
        cmbFranquia.Items.Clear()
        Dim ClientReader As SqlDataReader
        Dim sqlClient As New ClnVendas
        ' Only rows whose estatus is "A" reach the combo, and the filtering is done here in the
        ' loop, not by the query.
        ClientReader = sqlClient.ListarFranq("")
        cmbFranquia.Items.Add("                    Geral")
        While ClientReader.Read()
            If (ClientReader("estatus") = "A") Then
                ' The CNPJ plus 17 spaces cut to 18 characters gives a fixed-width key; for
                ' example, a 14-digit CNPJ gets 4 trailing spaces before " - " and the name.
                cmbFranquia.Items.Add((ClientReader("cnpj") & "                 ").ToString().Substring(0, 18) & " - " & ClientReader("nome"))
            End If
        End While

        ClientReader.Close()
        cmbFranquia.SelectedIndex = 0

        txtQtd.Text = 0
        txtValor.Text = 0.0
        ' The operator name is read straight from the Login form's username box.
        lblOperador.Text = Login.UsernameTextBox.Text
        CarregaGrid()
        CarregaGrid2()

        ' wdados is the row index for the totals loop, which sums positional cells 5, 4, 6 and 7
        ' of every dgv row.
        wdados = 0
        lblTPedido.Text = dgv.RowCount
        lblTPrev.Text = 0.0
        lblTReceb.Text = 0.0
        lblTPComi.Text = 0.0
        lblTRComi.Text = 0.0
        lblTDComi.Text = 0.0
        ' The labels serve as accumulators: VB's + converts the label text to a number, so for two
        ' rows with cell 5 = 100 and 50 and cell 4 = 80 and 60, lblTPrev ends at 150, lblTReceb at
        ' 140 and lblTDif at 10.
        Do While wdados <= dgv.RowCount - 1
            lblTPrev.Text = lblTPrev.Text + dgv.Rows(wdados).Cells(5).Value
            lblTReceb.Text = lblTReceb.Text + dgv.Rows(wdados).Cells(4).Value
            ' Both differences are recomputed on every pass, so after the last row they hold the
            ' final totals' differences.
            lblTDif.Text = lblTPrev.Text - lblTReceb.Text
            lblTPComi.Text = lblTPComi.Text + dgv.Rows(wdados).Cells(6).Value
            lblTRComi.Text = lblTRComi.Text + dgv.Rows(wdados).Cells(7).Value
            lblTDComi.Text = lblTPComi.Text - lblTRComi.Text
            wdados = wdados + 1
        Loop
        ' Formatting waits until after the loop because the loop does arithmetic on the raw
        ' numeric text in these labels.
        lblTPrev.Text = FormatCurrency(lblTPrev.Text, 2)
        lblTReceb.Text = FormatCurrency(lblTReceb.Text, 2)
        lblTDif.Text = FormatCurrency(lblTDif.Text, 2)
        lblTPComi.Text = FormatCurrency(lblTPComi.Text, 2)
        lblTRComi.Text = FormatCurrency(lblTRComi.Text, 2)
        lblTDComi.Text = FormatCurrency(lblTDComi.Text, 2)

        '---------------------  Carrega Combo Produtos do Fornecedor ----------------------------------------------------------------
        Dim clientreader1 As SqlDataReader
        cmbProdutos.Items.Clear()
        Try
            Dim ProFor As New ClnProduto

            ' Cell 18 of the current row keys the product lookup; with no current row the
            ' exception puts the "Tabela Vazia" placeholder in the list instead.
            clientreader1 = ProFor.PesquisaProFor(dgv.CurrentRow.Cells(18).Value)
            While clientreader1.Read()
                cmbProdutos.Items.Add((CStr(clientreader1("Sequencia")) & "      ").Substring(0, 6) & clientreader1("Descricao"))
            End While
            clientreader1.Close()
        Catch ex As Exception
            cmbProdutos.Items.Add("0   Tabela Vazia")
        End Try
        Try
            ' Guarded because setting index 0 on an empty list throws.
            cmbProdutos.SelectedIndex = 0
        Catch ex As Exception

        End Try
        Try
            txtObservacao.Text = dgv.CurrentRow.Cells(16).Value
        Catch ex As Exception

        End Try

        '---------------------  Carrega Endereço do Cliente ----------------------------------------------------------------
        Try
            lblPedido.Text = dgv.CurrentRow.Cells(0).Value
            lblCodFor.Text = dgv.CurrentRow.Cells(18).Value
            Dim IPFra As New ClnVendas
            Dim clientreader2 As SqlDataReader
            ' Cell 2 of the current row is the lookup key; if several rows come back, the last
            ' endereco read is the one shown.
            clientreader2 = IPFra.BuscaIPFranquia(dgv.CurrentRow.Cells(2).Value)
            While clientreader2.Read()
                lblIPFranquia.Text = clientreader2("endereco")
            End While
            clientreader2.Close()
        Catch ex As Exception

        End Try

        '---------------------  Carrega Produto Precos do Fornecedor ----------------------------------------------------------------
        Dim clientreader3 As SqlDataReader
        Dim ClientProduto3 As New ClnProduto
        Try
            ' This depends on the product combo already having a selection, because its text
            ' supplies the sequence; the last row read sets the product, value and factor fields.
            clientreader3 = ClientProduto3.PesquiPedFor(Trim(cmbProdutos.Text.Substring(0, 6)))
            While clientreader3.Read()
                lblProduto.Text = clientreader3("cod_pro")
                txtValor.Text = clientreader3("Valor")
                txtFator.Text = clientreader3("fator")
            End While
            clientreader3.Close()

        Catch ex As Exception
            ' On any failure only lblProduto is reset; txtValor and txtFator keep whatever they
            ' held.
            lblProduto.Text = "0"
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the detail grid and the row-dependent fields for the clicked order; unlike Load, it
    ''' does not recompute totals or product prices.
    ''' </summary>
    Private Sub dgv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.Click
        CarregaGrid2()
        Try
            txtObservacao.Text = dgv.CurrentRow.Cells(16).Value
        Catch ex As Exception

        End Try
        ' Cleared first, so an order whose lookup returns no rows shows a blank address instead of
        ' the previous order's.
        lblIPFranquia.Text = ""
        If dgv.RowCount > 0 Then
            lblPedido.Text = dgv.CurrentRow.Cells(0).Value
            lblCodFor.Text = dgv.CurrentRow.Cells(18).Value
            Dim IPFra As New ClnVendas
            Dim clientreader As SqlDataReader
            clientreader = IPFra.BuscaIPFranquia(dgv.CurrentRow.Cells(2).Value)
            While clientreader.Read()
                lblIPFranquia.Text = clientreader("endereco")
            End While
            clientreader.Close()
        End If
        '---------------------  Carrega Combo Produtos Comprados do Fornecedor ----------------------------------------------------------------
        Dim clientreader3 As SqlDataReader
        cmbProdutos.Items.Clear()

        Try
            Dim ProFor As New ClnProduto
            ' The product list is rebuilt for the clicked row's cell 18, with the same 6-character
            ' sequence layout as in Load.
            clientreader3 = ProFor.PesquisaProFor(dgv.CurrentRow.Cells(18).Value)
            While clientreader3.Read()
                cmbProdutos.Items.Add((CStr(clientreader3("Sequencia")) & "      ").Substring(0, 6) & clientreader3("Descricao"))
            End While
        Catch ex As Exception
            cmbProdutos.Items.Add("0   Tabela Vazia")
        Finally
            ' clientreader3 is Nothing if PesquisaProFor threw before returning, hence the check
            ' before Close.
            If clientreader3 IsNot Nothing Then clientreader3.Close()
        End Try
        Try
            ' Selecting index 0 makes the first product or the placeholder the current text, and
            ' is guarded in case the list is empty.
            cmbProdutos.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub

End Class
