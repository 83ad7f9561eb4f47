''' <summary>
''' Lets a user look up a product by barcode, edit its sale prices (plus the extra franchise price
''' boxes when Login.wFranquias is "S"), save them through ClnProduto, and review the products
''' changed on the date chosen in dtpData. Two grids are filled from ClnProduto for that date. The
''' second grid also feeds four running totals in Label8 to Label11 and is the source of the printed
''' report. Entry moves by Enter from txtBarras through the price boxes, and saving happens on Enter
''' in txtPreco2 (when wFranquias is not "S") or in txtFra03, after which both grids and the totals
''' are reloaded. The field wdados is a row cursor shared by every totals loop and by the page
''' printer, so each one resets it to 0 before use.
''' </summary>
Public Class AtuPrecos


    ''' <summary>
    ''' Row index into dgv2. The totals loops walk it from 0 to RowCount - 1, and printing resumes
    ''' from it on each new page, so every user of it must reset it before starting.
    ''' </summary>
    Dim wdados As Integer = 0
    ''' <summary>
    ''' Page number drawn in the footer. It goes up by one after every page and is reset to 1
    ''' whenever a print job begins.
    ''' </summary>
    Dim paginaAtual As Integer = 1
    Dim wLinhas As Integer = 0

    ''' <summary>
    ''' Declared WithEvents so the BeginPrint and PrintPage handlers stay attached to each new
    ''' PrintDocument that btnRelacao_Click assigns here.
    ''' </summary>
    Private WithEvents m_PrintDocument As Printing.PrintDocument

    'FUNCOES DE CARREGAMENTO DO GRID
    Private Sub CarregaGrid()
        ' Any exception, such as a column name the returned table lacks, is swallowed. The grid
        ' then keeps its data and only the styling applied before the failing line.
        Try
            Dim CLn As New ClnProduto
            ' The date is passed as the picker's display text, so the query receives whatever
            ' format dtpData shows, and only the first table of the returned DataSet is bound.
            dgv.DataSource = CLn.LstAtuPreco(Trim(dtpData.Text)).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan

            dgv.Columns.Item("Barras").Width = 70
            dgv.Columns.Item("familia").Width = 80
            dgv.Columns.Item("referencia").Width = 70
            dgv.Columns.Item("descricao").Width = 250
            ' C2 shows the value as currency with two decimals in the current culture.
            dgv.Columns.Item("venda").DefaultCellStyle.Format = "C2"
            dgv.Columns.Item("venda").Width = 70
            dgv.Columns.Item("vendaant").DefaultCellStyle.Format = "C2"
            dgv.Columns.Item("vendaant").Width = 70
            dgv.Columns.Item("Usuario").Width = 80
            dgv.Columns.Item("Atualizacao").Width = 80
            dgv.Columns.Item("estatus").Width = 20

            ' Alignment is set by position, not by name, so it follows the column order of the
            ' returned table.
            dgv.Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        Catch ex As Exception

        End Try

    End Sub
    Private Sub CarregaGrid2()
        ' Same pattern as CarregaGrid, for the second grid. Its cells are later read by index in
        ' the totals loops and in PrintPage, so the column order of the table from LstAtuPr2 must
        ' stay fixed.
        Try
            Dim CLn As New ClnProduto
            dgv2.DataSource = CLn.LstAtuPr2(Trim(dtpData.Text)).Tables(0)
            dgv2.AlternatingRowsDefaultCellStyle.BackColor = Color.Beige

            dgv2.Columns.Item("Barras").Width = 60
            dgv2.Columns.Item("Familia").Width = 70
            dgv2.Columns.Item("descricao").Width = 240
            dgv2.Columns.Item("Atual").DefaultCellStyle.Format = "C2"
            dgv2.Columns.Item("Atual").Width = 70
            dgv2.Columns.Item("Quant").Width = 40
            dgv2.Columns.Item("Antigo").DefaultCellStyle.Format = "C2"
            dgv2.Columns.Item("Antigo").Width = 70
            dgv2.Columns.Item("VDif").DefaultCellStyle.Format = "C2"
            dgv2.Columns.Item("VDif").Width = 90
            dgv2.Columns.Item("Difer").DefaultCellStyle.Format = "C2"
            dgv2.Columns.Item("Difer").Width = 60

            ' Positions 3 to 8 are right-aligned by index.
            dgv2.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv2.Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv2.Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv2.Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv2.Columns.Item(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv2.Columns.Item(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub txtBarras_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarras.KeyPress
        ' Enter in the barcode box triggers the lookup, and Handled keeps the key out of the text
        ' box.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            Dim CLn As New ClnProduto
            ' Cleared first, so a barcode with no match leaves the description empty while the
            ' other boxes keep whatever the previous lookup put there.
            txtDescricao.Text = ""
            Dim dr As SqlClient.SqlDataReader
            dr = CLn.Pesqui(Trim(txtBarras.Text))
            ' Only the first row is read. Each price goes both into a label, kept as the value
            ' before editing, and into the editable box next to it. The labels are later sent as
            ' the previous prices when saving.
            If dr.Read Then
                txtDescricao.Text = dr("descricao") : lblVenda.Text = dr("venda") : txtValor.Text = dr("venda")
                lblVenda2.Text = dr("venda2") : txtPreco2.Text = dr("venda2")

                ' venda3 and each PcFran column sit in their own Try. If the column is absent or
                ' its value can't be assigned as text (a database null, for example), both
                ' controls get 0 and the rest of the lookup still runs.
                Try
                    lblVenda3.Text = dr("venda3") : txtPreco3.Text = dr("venda3")
                Catch ex As Exception
                    lblVenda3.Text = 0.0 : txtPreco3.Text = 0
                End Try
                Try
                    lblFran01.Text = dr("PcFran1") : txtFra01.Text = dr("PcFran1")
                Catch ex As Exception
                    lblFran01.Text = 0.0 : txtFra01.Text = 0
                End Try
                Try
                    lblFran02.Text = dr("PcFran2") : txtFra02.Text = dr("PcFran2")
                Catch ex As Exception
                    lblFran02.Text = 0.0 : txtFra02.Text = 0
                End Try
                Try
                    lblFran03.Text = dr("PcFran3") : txtFra03.Text = dr("PcFran3")
                Catch ex As Exception
                    lblFran03.Text = 0.0 : txtFra03.Text = 0
                End Try
                ' Custo and atualizacao are read without a Try, so a failure here stops the
                ' handler before the reader is closed.
                txtCusto.Text = dr("Custo")
                lblAtualizacao.Text = dr("atualizacao")
            End If
            ' Reached whether or not a row matched. Focus then moves to the first price box to
            ' start the entry chain.
            dr.Close()
            txtValor.Focus()

        End If

    End Sub

    Private Sub txtValor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValor.KeyPress
        ' Enter is swallowed and turned into Tab, which moves focus to the next control in tab
        ' order.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If

        ' Input filter shared by every price box: a typed '.' becomes ',', a second comma is
        ' dropped if the text already has one, and any key other than a digit, backspace or comma
        ' is dropped. Typing 1.2.5 therefore gives 1,25.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
        If e.KeyChar = "," And InStr(txtValor.Text, ",") <> 0 Then
            e.KeyChar = ""
        ElseIf (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If

    End Sub

    Private Sub AtuPrecos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The franchise check box and the extra price boxes are made visible only when the session
        ' flag wFranquias is "S". The same flag decides in txtPreco2_KeyPress whether Enter saves
        ' at once or moves on.
        If Login.wFranquias = "S" Then
            chkFranquias.Visible = True
            txtPreco3.Visible = True
            txtFra01.Visible = True
            txtFra02.Visible = True
            txtFra03.Visible = True
        End If
        ' Every price box starts at 0, so Val reads a number from each one even before any lookup.
        txtValor.Text = 0.0
        txtPreco2.Text = 0.0
        txtPreco3.Text = 0.0
        txtFra01.Text = 0.0
        txtFra02.Text = 0.0
        txtFra03.Text = 0.0

        ' Both grids are loaded before the loop because the totals are read from dgv2.
        CarregaGrid()
        CarregaGrid2()
        wdados = 0
        Label8.Text = 0 : Label9.Text = 0 : Label10.Text = 0 : Label11.Text = 0

        ' Totals over every row of dgv2, kept as text in the labels and parsed back with CDbl on
        ' each step. Label8 sums cell 4 × cell 6, Label9 sums cell 5 × cell 6, Label10 sums cell 7
        ' and Label11 sums cell 6. A row holding 10, 12, 3 and 6 in cells 4 to 7 adds 30, 36, 6
        ' and 3 respectively. An empty grid leaves all four at 0.
        While wdados <= dgv2.RowCount - 1
            Label9.Text = CDbl(Label9.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(5).Value * dgv2.Rows(wdados).Cells(6).Value))
            Label8.Text = CDbl(Label8.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(4).Value * dgv2.Rows(wdados).Cells(6).Value))
            Label10.Text = CDbl(Label10.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(7).Value))
            Label11.Text = CDbl(Label11.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(6).Value))
            wdados = wdados + 1
        End While
        ' Formatting is applied only after the loop: grouping with two decimals, except Label11,
        ' which sums cell 6 and is shown as a whole number. PrintPage prints these texts as they
        ' stand.
        Label8.Text = Format(Convert.ToDouble(Label8.Text), "##,##0.00")
        Label9.Text = Format(Convert.ToDouble(Label9.Text), "##,##0.00")
        Label10.Text = Format(Convert.ToDouble(Label10.Text), "##,##0.00")
        Label11.Text = Format(Convert.ToDouble(Label11.Text), "##,##0")

    End Sub

    ''' <summary>
    ''' Choosing another date reloads both grids for it and recomputes the four totals the same way
    ''' as on load.
    ''' </summary>
    Private Sub dtpData_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpData.ValueChanged

        CarregaGrid()
        CarregaGrid2()
        wdados = 0

        Label8.Text = 0 : Label9.Text = 0 : Label10.Text = 0 : Label11.Text = 0
        While wdados <= dgv2.RowCount - 1
            Label9.Text = CDbl(Label9.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(5).Value * dgv2.Rows(wdados).Cells(6).Value))
            Label8.Text = CDbl(Label8.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(4).Value * dgv2.Rows(wdados).Cells(6).Value))
            Label10.Text = CDbl(Label10.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(7).Value))
            Label11.Text = CDbl(Label11.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(6).Value))
            wdados = wdados + 1
        End While

        Label8.Text = Format(Convert.ToDouble(Label8.Text), "##,##0.00")
        Label9.Text = Format(Convert.ToDouble(Label9.Text), "##,##0.00")
        Label10.Text = Format(Convert.ToDouble(Label10.Text), "##,##0.00")
        Label11.Text = Format(Convert.ToDouble(Label11.Text), "##,##0")

    End Sub

    'ROTINA DE IMPRESSÃO DA GRID
    Private Sub btnRelacao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRelacao.Click
        Dim resultado As Integer
        ' Yes sends the report straight to the printer, and No opens it in the preview dialog
        ' instead. Either way a new PrintDocument is created, and the WithEvents field binds it to
        ' the page handlers.
        resultado = CStr(MessageBox.Show("Deseja Realizar a Impressão? ", "Relação de Produtos", MessageBoxButtons.YesNo))
        If resultado = vbYes Then
            wdados = 0
            paginaAtual = 1
            m_PrintDocument = New Printing.PrintDocument()
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            m_PrintDocument.Print()
        Else
            wdados = 0
            paginaAtual = 1
            m_PrintDocument = New Printing.PrintDocument()
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument
            PrintPreviewDialog1.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Runs at the start of every print job, including a real print started from the preview
    ''' window, so rows restart at the first one and pages at 1.
    ''' </summary>
    Private Sub m_PrintDocument_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles m_PrintDocument.BeginPrint
        wdados = 0
        paginaAtual = 1
    End Sub

    'CABEÇALHO DA IMPRESSÃO
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage

        Dim yGrid As Single = 0, bordaEsquerda As Single, bordaDireita As Single, bordaCima As Single, bordaBaixo As Single, linesPerPage As Single = 0
        Dim linhasBloco As Integer = 0
        Dim countLines As Integer = 0
        ' Rows begin 100 units below the top margin to clear the header block, which is drawn at
        ' fixed heights from 25 to 140. The footer sits 10 units above the bottom margin.
        bordaEsquerda = e.MarginBounds.Left
        bordaCima = e.MarginBounds.Top + 100
        bordaDireita = e.MarginBounds.Right
        bordaBaixo = e.MarginBounds.Bottom - 10

        Dim caneta As Pen = New Pen(Color.Black, 1)
        Dim fonteCabecalho As Font = New Font("Tahoma", 9, FontStyle.Bold)
        Dim fonteCabecalhoP As Font = New Font("Tahoma", 15, FontStyle.Bold)
        Dim fonteCabecalho2 As Font = New Font("Tahoma", 12, FontStyle.Bold)
        Dim fonteGrid As Font = New Font("Tahoma", 8)
        Dim headerFont As Font = New Font("Tahoma", 8)

        Dim Cliente As String = "", Descricao As String = "", Refer As String = ""

        countLines = 0
        linhasBloco = 0
        ' The title, user name and the two rules at 100 and 140 use absolute y positions rather
        ' than the margins, and are repeated on every page.
        e.Graphics.DrawString("Relação de Produtos Alterados", fonteCabecalho2, Brushes.Black, bordaEsquerda + 80, 25, New StringFormat())

        e.Graphics.DrawString("Usuario.:", fonteGrid, Brushes.Blue, bordaEsquerda + 510, 35, New StringFormat())
        ' Prints the user name typed on the Login form, in lower case.
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, fonteGrid, Brushes.Brown, bordaEsquerda + 560, 35, New StringFormat())

        e.Graphics.DrawLine(caneta, bordaEsquerda, 100, bordaDireita, 100)
        e.Graphics.DrawLine(caneta, bordaEsquerda, 140, bordaDireita, 140)

        ' Column headings. Their x offsets match the ones used for the row cells below.
        e.Graphics.DrawString("Fornec.", fonteGrid, Brushes.Black, bordaEsquerda, 120, New StringFormat())
        e.Graphics.DrawString("Familia", fonteGrid, Brushes.Black, bordaEsquerda + 60, 120, New StringFormat())
        e.Graphics.DrawString("Barras", fonteGrid, Brushes.Black, bordaEsquerda + 130, 120, New StringFormat())
        e.Graphics.DrawString("Descrição", fonteGrid, Brushes.Black, bordaEsquerda + 190, 120, New StringFormat())

        e.Graphics.DrawString("Antigo", fonteGrid, Brushes.Black, bordaEsquerda + 340, 120, New StringFormat())
        e.Graphics.DrawString("Atual", fonteGrid, Brushes.Black, bordaEsquerda + 400, 120, New StringFormat())
        e.Graphics.DrawString("Qtd", fonteGrid, Brushes.Black, bordaEsquerda + 460, 120, New StringFormat())
        e.Graphics.DrawString("V.Dif", fonteGrid, Brushes.Black, bordaEsquerda + 520, 120, New StringFormat())
        e.Graphics.DrawString("Difer", fonteGrid, Brushes.Black, bordaEsquerda + 580, 120, New StringFormat())

        ' The summary line takes the already formatted totals from Label8 to Label11, so it
        ' reflects the last reload rather than a fresh sum.
        e.Graphics.DrawString(dtpData.Text, fonteGrid, Brushes.Black, bordaEsquerda, 75, New StringFormat())
        e.Graphics.DrawString("Valor Anterior: " + Label8.Text, fonteGrid, Brushes.Black, bordaEsquerda + 80, 75, New StringFormat())
        e.Graphics.DrawString("Valor Atual: " + Label9.Text, fonteGrid, Brushes.Black, bordaEsquerda + 240, 75, New StringFormat())
        e.Graphics.DrawString("Diferença: " + Label10.Text, fonteGrid, Brushes.Black, bordaEsquerda + 380, 75, New StringFormat())
        e.Graphics.DrawString("TPçs: " + Label11.Text, fonteGrid, Brushes.Black, bordaEsquerda + 520, 75, New StringFormat())

        ' Page capacity in lines: margin height divided by the font's line height, minus 9. Each
        ' row uses two lines (text plus separator). With a margin height of 900 and a line height
        ' of 15 the result is 51, so the loop prints 26 rows, at countLines 0, 2, …, 50.
        linesPerPage = e.MarginBounds.Height / headerFont.GetHeight(e.Graphics) - 9

        'LOOP DE DADOS DA IMPRESSÃO
        While countLines < linesPerPage AndAlso wdados <= dgv2.RowCount - 1
            linhasBloco = 0
            ' Cells 3, 0 and 1 are cut to 20, 7 and 8 characters so they fit between the fixed x
            ' offsets.
            Cliente = dgv2.Rows(wdados).Cells(3).Value
            Refer = dgv2.Rows(wdados).Cells(0).Value
            Descricao = dgv2.Rows(wdados).Cells(1).Value
            If Cliente.Length > 20 Then
                Cliente = Cliente.Substring(0, 20)
            End If
            If Refer.Length > 7 Then
                Refer = Refer.Substring(0, 7)
            End If
            If Descricao.Length > 8 Then
                Descricao = Descricao.Substring(0, 8)
            End If

            ' Row y is the start offset plus countLines line heights, so each row lands two lines
            ' below the previous one.
            yGrid = bordaCima + (countLines * headerFont.GetHeight(e.Graphics))
            e.Graphics.DrawString(Refer, fonteGrid, Brushes.Black, bordaEsquerda, yGrid, New StringFormat())
            e.Graphics.DrawString(Descricao, fonteGrid, Brushes.Black, bordaEsquerda + 60, yGrid, New StringFormat())

            e.Graphics.DrawString(dgv2.Rows(wdados).Cells(2).Value, fonteGrid, Brushes.Black, bordaEsquerda + 130, yGrid, New StringFormat())
            e.Graphics.DrawString(Cliente, fonteGrid, Brushes.Black, bordaEsquerda + 190, yGrid, New StringFormat())
            e.Graphics.DrawString(dgv2.Rows(wdados).Cells(4).Value, fonteGrid, Brushes.Black, bordaEsquerda + 340, yGrid, New StringFormat())
            e.Graphics.DrawString(dgv2.Rows(wdados).Cells(5).Value, fonteGrid, Brushes.Black, bordaEsquerda + 400, yGrid, New StringFormat())
            e.Graphics.DrawString(dgv2.Rows(wdados).Cells(6).Value, fonteGrid, Brushes.Black, bordaEsquerda + 460, yGrid, New StringFormat())
            e.Graphics.DrawString(dgv2.Rows(wdados).Cells(7).Value, fonteGrid, Brushes.Black, bordaEsquerda + 520, yGrid, New StringFormat())
            e.Graphics.DrawString(dgv2.Rows(wdados).Cells(8).Value, fonteGrid, Brushes.Black, bordaEsquerda + 590, yGrid, New StringFormat())
            countLines = countLines + 1
            'ADICIONANDO LINHA
            yGrid = bordaCima + (countLines * fonteGrid.GetHeight(e.Graphics))
            e.Graphics.DrawLine(caneta, bordaEsquerda, yGrid, bordaDireita, yGrid)
            countLines = countLines + 1
            wdados = wdados + 1

        End While
        Try
            ' The logo is read from logo.jpg in the application folder and drawn at the top left.
            ' If the file is missing or unreadable, the page prints without it.
            Using logo As Image = Image.FromFile(Application.StartupPath & "\logo.jpg")
                e.Graphics.DrawImage(logo, 20, 10, 100, 60)
            End Using
        Catch ex As Exception
        End Try

        ' Footer rule and footer text sit at bordaBaixo, with the page number near the right edge.
        e.Graphics.DrawLine(caneta, bordaEsquerda, bordaBaixo, bordaDireita, bordaBaixo)
        e.Graphics.DrawString("Exemplo Sistemas Ltda", fonteGrid, Brushes.Black, bordaEsquerda, bordaBaixo, New StringFormat())
        countLines = countLines + CInt(headerFont.GetHeight(e.Graphics))
        countLines = countLines + 1
        e.Graphics.DrawString("Pg : " + CStr(paginaAtual), fonteGrid, Brushes.Black, bordaDireita - 50, bordaBaixo, New StringFormat())
        paginaAtual = paginaAtual + 1
        ' More pages are requested while wdados has not passed the last row. PrintDocument then
        ' raises PrintPage again with the cursor where this page left it.
        If wdados >= dgv2.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
        ' The pen and fonts are created for each page and released here.
        caneta.Dispose() : fonteCabecalho.Dispose() : fonteCabecalhoP.Dispose()
        fonteCabecalho2.Dispose() : fonteGrid.Dispose() : headerFont.Dispose()

    End Sub

    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDescricao.Click
        ' After toggling the description check box, focus goes back to the first price box.
        txtValor.Focus()
    End Sub

    Private Sub txtPreco2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPreco2.KeyPress
        ' Enter here either moves on, when the franchise boxes are in use and saving waits for
        ' txtFra03, or saves at once.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            If Login.wFranquias = "S" Then
                SendKeys.Send("{TAB}")
            Else
                ' The comma is read as the decimal point here, so "12,50" tests as 12.5 and "0,50"
                ' as 0.5.
                If Val(Replace(txtPreco2.Text, ",", ".")) > 0 And Val(Replace(txtValor.Text, ",", ".")) > 0 Then
                    ' The labels still hold the prices from the lookup, and these copies become
                    ' the previous values sent with the update.
                    Dim tabelaA1 As String = lblVenda.Text
                    Dim tabelaA2 As String = lblVenda2.Text
                    Dim tabelaA3 As String = lblVenda3.Text
                    Dim tabelaB1 As String = lblFran01.Text
                    Dim tabelaB2 As String = lblFran02.Text
                    Dim CustoA As String = txtCusto.Text

                    ' Every value is rewritten with '.' as the decimal separator before being
                    ' passed on. The text boxes themselves keep the dotted form after the save.
                    txtValor.Text = Replace(txtValor.Text, ",", ".") : txtPreco2.Text = Replace(txtPreco2.Text, ",", ".")
                    txtPreco3.Text = Replace(txtPreco3.Text, ",", ".") : txtFra01.Text = Replace(txtFra01.Text, ",", ".")
                    txtFra02.Text = Replace(txtFra02.Text, ",", ".") : tabelaA1 = Replace(tabelaA1, ",", ".")
                    tabelaA2 = Replace(tabelaA2, ",", ".") : tabelaA3 = Replace(tabelaA3, ",", ".")
                    tabelaB1 = Replace(tabelaB1, ",", ".") : tabelaB2 = Replace(tabelaB2, ",", ".")
                    CustoA = Replace(txtCusto.Text, ",", ".")

                    Dim CLn As New ClnProduto

                    With CLn
                        .Venda = txtValor.Text
                        ' The update date is today's date as dd/MM/yyyy text.
                        .Atualiza = Trim(Format(Date.Now, "dd/MM/yyyy"))
                        .VendaAnt = tabelaA1
                        .VendaAnt2 = tabelaA2
                        .VendaAnt3 = tabelaA3
                        .Custo = CustoA
                        .Descricao = txtDescricao.Text
                        .Promocao = "P"
                        .Usuario = Login.UsernameTextBox.Text
                        .Venda2 = txtPreco2.Text
                        .Venda3 = txtPreco3.Text
                        .VlFran1 = txtFra01.Text
                        .VlFran2 = txtFra02.Text
                    End With

                    ' The description box is cleared only after its text has been copied into CLn.
                    txtDescricao.Text = ""
                    Dim dr As SqlClient.SqlDataReader = Nothing
                    Try
                        ' Four save paths: chkDescricao chooses MudaDados over MudaPreco, and
                        ' chkFranquias chooses the Ger variant of either. All receive the trimmed
                        ' barcode.
                        If chkDescricao.Checked = False Then
                            If chkFranquias.Checked = True Then
                                dr = CLn.MudaPrecoGer(Trim(txtBarras.Text))
                            Else
                                dr = CLn.MudaPreco(Trim(txtBarras.Text))
                            End If
                        Else
                            If chkFranquias.Checked = True Then
                                dr = CLn.MudaDadosGer(Trim(txtBarras.Text))
                            Else
                                dr = CLn.MudaDados(Trim(txtBarras.Text))
                            End If
                        End If
                    Catch ex As Exception
                        ' Any exception from the save shows this message, and the handler still
                        ' goes on to reload the grids.
                        MessageBox.Show("Atualização não Realizada..", "Dados incompletos")
                    End Try
                    ' dr stays Nothing if the call threw, hence the check before closing.
                    If dr IsNot Nothing Then dr.Close()

                    ' Reload both grids and recompute the totals so the lists and labels show the
                    ' new prices.
                    CarregaGrid()
                    CarregaGrid2()
                    wdados = 0

                    Label8.Text = 0 : Label9.Text = 0 : Label10.Text = 0 : Label11.Text = 0
                    While wdados <= dgv2.RowCount - 1
                        Label9.Text = CDbl(Label9.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(5).Value * dgv2.Rows(wdados).Cells(6).Value))
                        Label8.Text = CDbl(Label8.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(4).Value * dgv2.Rows(wdados).Cells(6).Value))
                        Label10.Text = CDbl(Label10.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(7).Value))
                        Label11.Text = CDbl(Label11.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(6).Value))
                        wdados = wdados + 1
                    End While
                    Label8.Text = Format(Convert.ToDouble(Label8.Text), "##,##0.00")
                    Label9.Text = Format(Convert.ToDouble(Label9.Text), "##,##0.00")
                    Label10.Text = Format(Convert.ToDouble(Label10.Text), "##,##0.00")
                    Label11.Text = Format(Convert.ToDouble(Label11.Text), "##,##0")

                End If
            End If

        End If
        ' Runs after the Enter branch as well, applying the same filter as txtValor_KeyPress.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
        If e.KeyChar = "," And InStr(txtPreco2.Text, ",") <> 0 Then
            e.KeyChar = ""
        ElseIf (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If

    End Sub

    Private Sub txtPreco3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPreco3.KeyPress
        ' Same Enter-to-Tab behaviour and decimal filter as txtValor.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If

        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
        If e.KeyChar = "," And InStr(txtPreco3.Text, ",") <> 0 Then
            e.KeyChar = ""
        ElseIf (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If

    End Sub

    Private Sub txtFra01_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFra01.KeyPress
        ' Same Enter-to-Tab behaviour and decimal filter as txtValor.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
        If e.KeyChar = "," And InStr(txtFra01.Text, ",") <> 0 Then
            e.KeyChar = ""
        ElseIf (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If

    End Sub

    Private Sub txtFra02_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFra02.KeyPress
        ' Same Enter-to-Tab behaviour and decimal filter as txtValor.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
        If e.KeyChar = "," And InStr(txtFra02.Text, ",") <> 0 Then
            e.KeyChar = ""
        ElseIf (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If

    End Sub

    Private Sub txtFra03_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFra03.KeyPress
        ' Enter in the last franchise box saves the product, then clears the form for the next
        ' barcode.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            ' Val reads up to the first character it can't use and returns 0 for empty text. Empty
            ' boxes and comma forms such as "12,50" (read as 12) pass this test, and only a
            ' negative value makes it fail.
            If Val(txtPreco2.Text) >= 0 And Val(txtValor.Text) >= 0 And Val(txtPreco3.Text) >= 0 And Val(txtFra01.Text) >= 0 And Val(txtFra02.Text) >= 0 Then
                Dim tabelaA1 As String = lblVenda.Text
                Dim tabelaA2 As String = lblVenda2.Text
                Dim tabelaA3 As String = lblVenda3.Text
                Dim tabelaB1 As String = lblFran01.Text
                Dim tabelaB2 As String = lblFran02.Text
                Dim tabelaB3 As String = lblFran03.Text
                Dim CustoA As String = txtCusto.Text

                ' Commas become dots in every price, including txtFra03, before the values are
                ' handed to ClnProduto.
                txtValor.Text = Replace(txtValor.Text, ",", ".") : txtPreco2.Text = Replace(txtPreco2.Text, ",", ".")
                txtPreco3.Text = Replace(txtPreco3.Text, ",", ".") : txtFra01.Text = Replace(txtFra01.Text, ",", ".")
                txtFra02.Text = Replace(txtFra02.Text, ",", ".") : txtFra03.Text = Replace(txtFra03.Text, ",", ".")
                tabelaA1 = Replace(tabelaA1, ",", ".") : tabelaA2 = Replace(tabelaA2, ",", ".") : tabelaA3 = Replace(tabelaA3, ",", ".")
                tabelaB1 = Replace(tabelaB1, ",", ".") : tabelaB2 = Replace(tabelaB2, ",", ".") : tabelaB3 = Replace(tabelaB3, ",", ".")
                CustoA = Replace(txtCusto.Text, ",", ".")

                Dim CLn As New ClnProduto
                With CLn
                    .Venda = txtValor.Text
                    .Atualiza = Trim(Format(Date.Now, "dd/MM/yyyy"))
                    .VendaAnt = tabelaA1
                    .VendaAnt2 = tabelaA2
                    .VendaAnt3 = tabelaA3
                    .Custo = CustoA
                    .Descricao = txtDescricao.Text
                    .Promocao = "P"
                    .Usuario = Login.UsernameTextBox.Text
                    .Venda2 = txtPreco2.Text
                    .Venda3 = txtPreco3.Text
                    .VlFran1 = txtFra01.Text
                    .VlFran2 = txtFra02.Text
                    ' Unlike the txtPreco2 path, this one also sends txtFra03 as VlFran3.
                    .VlFran3 = txtFra03.Text
                End With
                txtDescricao.Text = ""
                Dim dr As SqlClient.SqlDataReader = Nothing
                Try
                    ' Same four save paths as in txtPreco2_KeyPress, chosen by chkDescricao and
                    ' chkFranquias.
                    If chkDescricao.Checked = False Then
                        If chkFranquias.Checked = True Then
                            dr = CLn.MudaPrecoGer(Trim(txtBarras.Text))
                        Else
                            dr = CLn.MudaPreco(Trim(txtBarras.Text))
                        End If

                    Else
                        If chkFranquias.Checked = True Then
                            dr = CLn.MudaDadosGer(Trim(txtBarras.Text))
                        Else
                            dr = CLn.MudaDados(Trim(txtBarras.Text))
                        End If

                    End If
                Catch ex As Exception
                    MessageBox.Show("Atualização não Realizada..", "Dados incompletos")
                End Try
                If dr IsNot Nothing Then dr.Close()
                ' Reload both grids and recompute the four totals after the save attempt.
                CarregaGrid()
                CarregaGrid2()
                wdados = 0
                Label8.Text = 0 : Label9.Text = 0 : Label10.Text = 0 : Label11.Text = 0
                While wdados <= dgv2.RowCount - 1
                    Label9.Text = CDbl(Label9.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(5).Value * dgv2.Rows(wdados).Cells(6).Value))
                    Label8.Text = CDbl(Label8.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(4).Value * dgv2.Rows(wdados).Cells(6).Value))
                    Label10.Text = CDbl(Label10.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(7).Value))
                    Label11.Text = CDbl(Label11.Text) + CDbl(CStr(dgv2.Rows(wdados).Cells(6).Value))
                    wdados = wdados + 1
                End While
                Label8.Text = Format(Convert.ToDouble(Label8.Text), "##,##0.00")
                Label9.Text = Format(Convert.ToDouble(Label9.Text), "##,##0.00")
                Label10.Text = Format(Convert.ToDouble(Label10.Text), "##,##0.00")
                Label11.Text = Format(Convert.ToDouble(Label11.Text), "##,##0")
            End If
            ' Whether or not the save ran, the main boxes go back to 0 and focus returns to the
            ' barcode box. The three franchise boxes keep their values.
            txtValor.Text = 0 : txtPreco2.Text = 0 : txtPreco3.Text = 0
            txtBarras.Clear() : txtDescricao.Clear() : txtCusto.Text = 0
            txtBarras.Focus()
        End If
        ' Same decimal filter as the other price boxes.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
        If e.KeyChar = "," And InStr(txtFra03.Text, ",") <> 0 Then
            e.KeyChar = ""
        ElseIf (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If

    End Sub

End Class
