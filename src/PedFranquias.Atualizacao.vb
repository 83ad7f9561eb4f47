' Prints and maintains the franchise order list. A PrintPage handler draws a header and one line
' per row of dgv. It uses the shared field wdados as a row cursor that lasts across pages and
' paginaAtual as the page number, and the BeginPrint handler resets both. Choosing a franchise in
' cmbFranquia reloads the grids, sums the money columns of dgv into the total labels and fills the
' franchise address, supplier code and product list from the current row. The update button uses
' that address to point Login.wcxbanco at the franchise database, copies every dgv2 item there,
' then points it back to the administrative database and recomputes the totals.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class PedFranquias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one page per call. The printing framework calls this again while HasMorePages is True,
    ''' and drawing resumes at wdados because that field keeps its value between calls, so it must
    ''' not be reset inside this handler.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        Dim LinesPerPage As Single = 0
        Dim YPosition As Single = 0
        Dim LinesPerPageAux As Integer
        Dim PaginaAuxContador As Integer
        Dim PaintPrintY As Integer
        Dim LeftMargin, TopMargin, RightMargin, BottomMargin As Single 'Margens da impressao.
        LinesPerPageAux = 0
        PaginaAuxContador = 0
        LeftMargin = e.MarginBounds.Left 'Pondo as margens na printdocument.
        ' Data rows start 100 units below the top margin, clear of the title block and column
        ' header, which are drawn at fixed heights.
        TopMargin = e.MarginBounds.Top + 100
        RightMargin = e.MarginBounds.Right
        BottomMargin = e.MarginBounds.Bottom
        Dim penCorOval As Pen
        penCorOval = New Pen(Color.Black, 1)
        ' The left edge is fixed at 40 whatever the page margins are. Every header and data column
        ' is an offset from it, so a column's header and its data must be moved together.
        LeftMargin = 40
        Dim Linha1, Linha2, Linha3, Linha4, Linha5, Linha6 As String
        Dim pedido As String = ""
        Dim produto As String = ""
        Dim fontCabec As Font
        Dim fontDados As Font
        Dim font16narita As Font
        Dim fontDados12 As Font
        fontCabec = New Font("Tahoma", 9, FontStyle.Bold)
        font16narita = New Font("Tahoma", 15, FontStyle.Bold)
        fontDados12 = New Font("Tahoma", 12, FontStyle.Bold)
        fontDados = New Font("Tahoma", 7)
        Dim fontFilial As Font = New Font("Tahoma", 8)
        LinesPerPageAux = 0
        PaintPrintY = 0
        e.Graphics.DrawString("Rede Exemplo (Relação de Pedidos)", fontCabec, Brushes.Black, LeftMargin + 120, 25, New StringFormat)  'Desenhando conteudo(Titulo).
        e.Graphics.DrawString(Login.wEmpreNome, fontFilial, Brushes.Black, LeftMargin + 120, 45, New StringFormat)
        e.Graphics.DrawString(Login.wEmpEnder, fontFilial, Brushes.Black, LeftMargin + 120, 65, New StringFormat)
        e.Graphics.DrawString("Usuario.:", fontFilial, Brushes.Blue, LeftMargin + 760, 65, New StringFormat)
        e.Graphics.DrawString(Login.UsernameTextBox.Text, fontFilial, Brushes.Green, LeftMargin + 820, 65, New StringFormat)
        e.Graphics.DrawString(Date.Now, fontFilial, Brushes.Brown, LeftMargin + 760, 85, New StringFormat)
        e.Graphics.DrawString("CNPJ:" & Login.wEmpreCnpj & " – www.redeexemplo.example", fontFilial, Brushes.Black, LeftMargin + 170, 85, New StringFormat)
        e.Graphics.DrawLine(penCorOval, LeftMargin, 100, RightMargin, 100)
        e.Graphics.DrawString("Pedido", fontCabec, Brushes.Black, LeftMargin + 10, 110, New StringFormat)  'Desenhando caminho.
        e.Graphics.DrawString("Data", fontCabec, Brushes.Black, LeftMargin + 80, 110, New StringFormat)
        e.Graphics.DrawString("Franquia", fontCabec, Brushes.Black, LeftMargin + 150, 110, New StringFormat)
        e.Graphics.DrawString("Vl Pedido", fontCabec, Brushes.Black, LeftMargin + 290, 110, New StringFormat)
        e.Graphics.DrawString("Com/Fat", fontCabec, Brushes.Black, LeftMargin + 390, 110, New StringFormat)
        e.Graphics.DrawString("Fornecedor", fontCabec, Brushes.Black, LeftMargin + 480, 110, New StringFormat)
        e.Graphics.DrawString("St", fontCabec, Brushes.Black, LeftMargin + 670, 110, New StringFormat)
        e.Graphics.DrawString("Observação", fontCabec, Brushes.Black, LeftMargin + 700, 110, New StringFormat)
        YPosition = 140
        e.Graphics.DrawLine(penCorOval, LeftMargin, 140, RightMargin, 140)
        ' Sets the row budget: the usable height divided by the height of the 8-point font, minus
        ' 10 lines. For example, a height of 900 with a font height of 15 gives 60 - 10 = 50.
        LinesPerPage = e.MarginBounds.Height / fontFilial.GetHeight(e.Graphics) - 10
        ' The counter starts at 1, so the first row sits one font height below TopMargin.
        YPosition = TopMargin + (LinesPerPageAux * fontFilial.GetHeight(e.Graphics))
        LinesPerPageAux = LinesPerPageAux + 1
        ' Stops when the page is full or dgv has no rows left. Each row uses two counter steps, so
        ' with a budget of 50 the counter takes the values 1, 3, … 49 and 25 rows fit.
        Do While LinesPerPageAux < LinesPerPage AndAlso wdados <= dgv.RowCount - 1

            PaintPrintY = PaintPrintY + 1
            ' Cells are read by position: 0, 1, 2, 5, 6, 8, 9 and 15. Reordering the grid columns
            ' changes what is printed.
            Linha1 = dgv.Rows(wdados).Cells(0).Value                            'Pedido
            Linha2 = dgv.Rows(wdados).Cells(1).Value                            'Data
            Linha3 = dgv.Rows(wdados).Cells(2).Value                            'Franquia
            Linha4 = dgv.Rows(wdados).Cells(5).Value                            'Valor Pedido R$
            Linha5 = dgv.Rows(wdados).Cells(6).Value                            'Comiss Faturada
            Linha6 = dgv.Rows(wdados).Cells(8).Value                            'Fornecedor
            pedido = dgv.Rows(wdados).Cells(9).Value                            'Status
            produto = dgv.Rows(wdados).Cells(15).Value                          'Observação
            YPosition = TopMargin + (LinesPerPageAux * fontFilial.GetHeight(e.Graphics))
            e.Graphics.DrawString(Linha1, fontDados, Brushes.Black, LeftMargin + 10, YPosition, New StringFormat)
            ' Column 1 must hold a value CDate accepts, and columns 5 and 6 must hold values
            ' FormatCurrency accepts, or drawing the page throws.
            e.Graphics.DrawString(Format(CDate(Linha2), "dd/MM/yyyy"), fontDados, Brushes.Black, LeftMargin + 70, YPosition, New StringFormat)
            e.Graphics.DrawString(Linha3, fontDados, Brushes.Black, LeftMargin + 150, YPosition, New StringFormat)
            e.Graphics.DrawString(FormatCurrency(Linha4, 2), fontDados, Brushes.Black, LeftMargin + 290, YPosition, New StringFormat)
            e.Graphics.DrawString(FormatCurrency(Linha5, 2), fontDados, Brushes.Black, LeftMargin + 390, YPosition, New StringFormat)
            e.Graphics.DrawString(Linha6, fontDados, Brushes.Black, LeftMargin + 480, YPosition, New StringFormat)
            e.Graphics.DrawString(pedido, fontDados, Brushes.Black, LeftMargin + 670, YPosition, New StringFormat)
            e.Graphics.DrawString(produto, fontDados, Brushes.Black, LeftMargin + 700, YPosition, New StringFormat)
            LinesPerPageAux = LinesPerPageAux + 1
            YPosition = YPosition + 20
            ' The separator sits 20 units below the row text, whatever the font height is.
            e.Graphics.DrawLine(penCorOval, LeftMargin, YPosition, RightMargin, YPosition)
            LinesPerPageAux = LinesPerPageAux + 1
            ' Moving the shared cursor forward is what lets the next page continue after the last
            ' row printed here.
            wdados = wdados + 1
        Loop

        YPosition = YPosition + 20
        e.Graphics.DrawLine(penCorOval, LeftMargin, YPosition, RightMargin, YPosition)
        YPosition = TopMargin + (LinesPerPageAux * fontFilial.GetHeight(e.Graphics))
        YPosition = YPosition + 20
        LinesPerPageAux = LinesPerPageAux + 1
        Try
            ' The logo is loaded from the application folder on every page. If the file is missing
            ' or unreadable, the empty Catch lets the page print without it.
            Using logo As Image = Image.FromFile(Application.StartupPath & "\logo.jpg")
                e.Graphics.DrawImage(logo, 30, 20, 120, 70)
            End Using
        Catch ex As Exception

        End Try

        e.Graphics.DrawLine(penCorOval, LeftMargin, BottomMargin, RightMargin, BottomMargin)
        e.Graphics.DrawString("Exemplo Sistemas - www.exemplosistemas.example", fontDados, Brushes.Black, LeftMargin, BottomMargin, New StringFormat)
        LinesPerPageAux = LinesPerPageAux + CInt(fontFilial.GetHeight(e.Graphics))
        LinesPerPageAux = LinesPerPageAux + 1
        ' The page number printed here is the current value; it is then incremented, so the first
        ' page shows 1 after BeginPrint.
        e.Graphics.DrawString("Pg : " & paginaAtual, fontDados, Brushes.Black, RightMargin - 50, BottomMargin, New StringFormat)
        paginaAtual = paginaAtual + 1
        ' If rows remain, another page is requested. For example, 60 rows at 25 per page leave
        ' wdados at 60 after the third page, so printing stops there.
        If wdados >= dgv.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
        penCorOval.Dispose()
        fontCabec.Dispose()
        font16narita.Dispose()
        fontDados12.Dispose()
        fontDados.Dispose()
        fontFilial.Dispose()
    End Sub
    ''' <summary>
    ''' Handles both print documents. It puts the cursor back at the first row and the page number
    ''' at 1, so a preview followed by a real print each start from the top instead of finding no
    ''' rows left.
    ''' </summary>
    Private Sub m_PrintDocument_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles m_PrintDocument.BeginPrint, m_PrintDocument2.BeginPrint
        wdados = 0
        paginaAtual = 1
    End Sub
    ''' <summary>
    ''' Despite its name, this handler runs on SelectedIndexChanged.
    ''' </summary>
    Private Sub cmbFranquia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFranquia.SelectedIndexChanged
        Dim reader As SqlDataReader
        Dim produto As ClnVendas
        CarregaGrid()
        CarregaGrid2()
        ' wdados is reused here as a plain loop index. BeginPrint resets it before any print run.
        wdados = 0
        lblTPedido.Text = dgv.RowCount
        lblTPrev.Text = 0
        lblTReceb.Text = 0
        lblTPComi.Text = 0
        lblTRComi.Text = 0
        lblTDComi.Text = 0
        lblTDif.Text = 0
        ' Running sums are kept in the label texts through implicit conversion. For example, rows
        ' with column 5 equal to 100 and 50 and column 4 equal to 80 and 50 give a Prev of 150, a
        ' Receb of 130 and a Dif of 20.
        Do While wdados <= dgv.RowCount - 1
            lblTPrev.Text = lblTPrev.Text + dgv.Rows(wdados).Cells(5).Value
            lblTReceb.Text = lblTReceb.Text + dgv.Rows(wdados).Cells(4).Value
            ' The differences are recomputed from the running sums on every row, so after the last
            ' row they equal the difference of the full totals.
            lblTDif.Text = lblTPrev.Text - lblTReceb.Text
            lblTPComi.Text = lblTPComi.Text + dgv.Rows(wdados).Cells(6).Value
            lblTRComi.Text = lblTRComi.Text + dgv.Rows(wdados).Cells(7).Value
            lblTDComi.Text = lblTPComi.Text - lblTRComi.Text
            wdados = wdados + 1
        Loop
        ' Currency formatting is applied once, after all sums are complete. With no rows, every
        ' label shows zero as currency.
        lblTPrev.Text = FormatCurrency(lblTPrev.Text, 2)
        lblTReceb.Text = FormatCurrency(lblTReceb.Text, 2)
        lblTDif.Text = FormatCurrency(lblTDif.Text, 2)
        lblTPComi.Text = FormatCurrency(lblTPComi.Text, 2)
        lblTRComi.Text = FormatCurrency(lblTRComi.Text, 2)
        lblTDComi.Text = FormatCurrency(lblTDComi.Text, 2)
        Try
            ' Shows the observation in column 16 of the current row. Any error, such as there
            ' being no current row, leaves the text box as it was.
            txtObservacao.Text = dgv.CurrentRow.Cells(16).Value
        Catch ex As Exception

        End Try
        ' Cleared first so that the update button never uses the previous franchise's address when
        ' the lookup fails or finds nothing.
        lblIPFranquia.Text = ""
        Try
            If dgv.RowCount > 0 Then
                lblPedido.Text = dgv.CurrentRow.Cells(0).Value
                lblCodFor.Text = dgv.CurrentRow.Cells(18).Value
                produto = New ClnVendas    'Instancia uma nova franquia
                reader = produto.BuscaIPFranquia(dgv.CurrentRow.Cells(2).Value)
                ' If the lookup returns several rows, the endereco of the last row is the one
                ' kept.
                Do While reader.Read()
                    lblIPFranquia.Text = reader("endereco")
                Loop
            End If

        Catch ex As Exception

        End Try
        cmbProdutos.Items.Clear()
        Try
            Dim ClassProd As ClnProduto  'Instancia uma nova Classe produto
            Dim reader2 As SqlDataReader
            ClassProd = New ClnProduto
            reader2 = ClassProd.PesquisaProFor(dgv.CurrentRow.Cells(18).Value)
            Do While reader2.Read()
                ' Pads Sequencia with spaces and cuts it to six characters before the description.
                ' For example, "42" becomes "42" plus four spaces, and longer codes are truncated.
                cmbProdutos.Items.Add((CStr(reader2("Sequencia")) & "      ").Substring(0, 6) & reader2("Descricao"))
            Loop
        Catch ex As Exception
            ' Any failure in the product query leaves this placeholder as the only entry.
            cmbProdutos.Items.Add("0   Tabela Vazia")
        End Try
        Try
            ' Selects the first entry. On an empty list the error is ignored and nothing is
            ' selected.
            cmbProdutos.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnAtualiza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualiza.Click
        If dgv.CurrentRow Is Nothing Then Exit Sub
        ' Only orders whose column 9 status is "A" are sent. Any other status does nothing and
        ' shows no message.
        If dgv.CurrentRow.Cells(9).Value = "A" Then
            TSSL.Text = "Tentando realizar uma conexão com a Base da Franquia...Aguarde!!"
            Dim Prod As ClnProduto
            Prod = New ClnProduto       'Instancia uma nova classe ClnProduto
            Dim produto As ClnVendas    'Instancia uma nova franquia
            Dim reader As SqlDataReader
            produto = New ClnVendas
            With produto
                Try
                    .Sequencia = dgv.CurrentRow.Cells(0).Value
                Catch ex As Exception

                End Try
            End With
            ' Points the shared connection string at the franchise server, using the address found
            ' when the franchise was selected, and the DB_Frente catalog. It is pointed back to
            ' DB_Adm further down.
            Login.wcxbanco = "Data Source=" & Trim(lblIPFranquia.Text) & ";Initial Catalog=DB_Frente;" & Login.wAcessoBanco
            ' The flag has three states. "S" means send the order, "N" means the order is already
            ' received or the check failed, and "F" means at least one write failed.
            Dim FlagPediRecebida As String = "S"
            Try
                reader = produto.PesqPediRecebido(dgv.CurrentRow.Cells(0).Value)
                ' Any row returned means the franchise already has a receipt for this order. An
                ' exception is also treated as "N", so an unreachable franchise server shows the
                ' same blocking message.
                If reader.Read() Then
                    FlagPediRecebida = "N"
                Else
                    FlagPediRecebida = "S"
                End If
            Catch ex As Exception
                FlagPediRecebida = "N"
            End Try
            If FlagPediRecebida = "S" Then
                Try
                    ' The deletion runs once, before any item is written. If it throws, no items
                    ' are written and the result is reported as "F".
                    produto.ExcluirPedFranq()                                               'EXCLUI REGISTROS DE IMPORTAÇÂO ( FILIAL )
                    wdados = 0
                    ' Every item row of dgv2 is written, each combined with the header data of the
                    ' current dgv row.
                    Do While wdados <= dgv2.RowCount - 1
                        With Prod
                            .cnpj = dgv.CurrentRow.Cells(2).Value
                            .estatus = ""
                            .CodigoBar = dgv2.Rows(wdados).Cells(1).Value
                            .Descricao = dgv2.Rows(wdados).Cells(2).Value
                            .Codigo = dgv2.Rows(wdados).Cells(10).Value
                            .NumPedido = dgv.CurrentRow.Cells(0).Value
                            ' Decimal commas are turned into dots. For example, "1,5" becomes
                            ' "1.5".
                            .Qtd = CStr(dgv2.Rows(wdados).Cells(3).Value).Replace(",", ".")
                            .Custo = CStr(dgv2.Rows(wdados).Cells(5).Value).Replace(",", ".")
                            .Fornecedor = lblCodFor.Text
                            .Usuario = dgv2.Rows(wdados).Cells(8).Value
                            .Data = dgv.CurrentRow.Cells(1).Value
                            .Observacao = txtObservacao.Text
                            .estatus = "A"
                            .Filial = dgv.CurrentRow.Cells(2).Value
                            .Nome = dgv.CurrentRow.Cells(3).Value
                            ' Rounds to two decimals with the current culture's separator. For
                            ' example, 3.456 becomes 3.46.
                            .Comissao = Format(CDbl(dgv2.Rows(wdados).Cells(7).Value), "####0.00")
                        End With
                        Try
                            Prod.GraComp()
                        Catch ex As Exception
                            ' A failed item marks the whole run as "F", but the loop goes on and
                            ' still tries the remaining items.
                            FlagPediRecebida = "F"
                        End Try
                        wdados = wdados + 1

                    Loop
                Catch ex As Exception
                    FlagPediRecebida = "F"
                End Try
            Else
                MessageBox.Show("Não será possível realizar a Atualização pois este Pedido já esta sendo recebido ou já foi recebido pelo Franqueado", "Atenção")
            End If
            TSSL.Text = "Atualizando Base Local...Aguarde!!"
            ' Runs whatever the outcome, pointing the connection string back to DB_Adm on the
            ' server held in Login.wLinha2.
            Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco
            CarregaGrid2()
            wdados = 0
            lblTPedido.Text = dgv.RowCount
            lblTPrev.Text = 0
            lblTReceb.Text = 0
            lblTPComi.Text = 0
            lblTRComi.Text = 0
            lblTDComi.Text = 0
            ' Same totals calculation as in the selection handler. Any change to the columns must
            ' be made in both places.
            Do While wdados <= dgv.RowCount - 1
                lblTPrev.Text = lblTPrev.Text + dgv.Rows(wdados).Cells(5).Value
                lblTReceb.Text = lblTReceb.Text + dgv.Rows(wdados).Cells(4).Value
                lblTDif.Text = lblTPrev.Text - lblTReceb.Text
                lblTPComi.Text = lblTPComi.Text + dgv.Rows(wdados).Cells(6).Value
                lblTRComi.Text = lblTRComi.Text + dgv.Rows(wdados).Cells(7).Value
                lblTDComi.Text = lblTPComi.Text - lblTRComi.Text
                wdados = wdados + 1
            Loop
            lblTPrev.Text = FormatCurrency(lblTPrev.Text, 2)
            lblTReceb.Text = FormatCurrency(lblTReceb.Text, 2)
            lblTDif.Text = FormatCurrency(lblTDif.Text, 2)
            lblTPComi.Text = FormatCurrency(lblTPComi.Text, 2)
            lblTRComi.Text = FormatCurrency(lblTRComi.Text, 2)
            lblTDComi.Text = FormatCurrency(lblTDComi.Text, 2)
            TSSL.Text = "..."
            ' "N" gets no closing message here, because the blocking message was already shown.
            If FlagPediRecebida = "S" Then
                MessageBox.Show("Processo Realizado", "Ok")
            ElseIf FlagPediRecebida = "F" Then
                MessageBox.Show("Nem todos os itens do pedido foram gravados na Base da Franquia", "Atenção")
            End If

        End If

    End Sub
    ''' <summary>
    ''' Does nothing when dgv is empty. Otherwise it asks whether to print directly (Yes) or open
    ''' page setup and preview (No).
    ''' </summary>
    Private Sub btnPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPedido.Click
        Dim x As Integer
        If dgv.RowCount > 0 Then
            wdados = 0
            paginaAtual = 1
            x = MessageBox.Show("Deseja Imprimir? ", "Impressão de Pedido", MessageBoxButtons.YesNo)
            If x = DialogResult.Yes Then                                        'Caixa de Escolha Sim ou Não.
                ' Records the chosen path: 1 for direct printing, 0 for preview.
                TipoImpressao = 1

                ' A new document is created each time. Because m_PrintDocument2 appears in a
                ' Handles clause, assigning the new instance to it attaches the BeginPrint
                ' handler.
                m_PrintDocument2 = New System.Drawing.Printing.PrintDocument
                PrintPreviewDialog1.Text = "Vizualizando Impressão"
                m_PrintDocument2.PrinterSettings.DefaultPageSettings.Landscape = False
                PrintPreviewDialog1.Document = m_PrintDocument2
                PageSetupDialog1.Document = m_PrintDocument2
                PageSetupDialog1.PageSettings.Landscape = False
                ' Sends the output to the printer in PrinterSettings without showing any dialog.
                m_PrintDocument2.Print()
            Else
                TipoImpressao = 0
                m_PrintDocument2 = New System.Drawing.Printing.PrintDocument
                PrintPreviewDialog1.Text = "Vizualizando Impressão"
                m_PrintDocument2.PrinterSettings.DefaultPageSettings.Landscape = False
                PrintPreviewDialog1.Document = m_PrintDocument2
                PageSetupDialog1.Document = m_PrintDocument2
                PageSetupDialog1.PageSettings.Landscape = False
                ' Page setup is shown before the preview, so the margin and orientation choices
                ' apply to what the preview renders.
                PageSetupDialog1.ShowDialog()
                PrintPreviewDialog1.ShowDialog()
            End If
        End If
    End Sub
End Class
