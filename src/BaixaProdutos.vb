' Maintains stock exits and entries for store branches from scanned 12-character product codes,
' and prints a daily report of those movements. The form load fills two branch combos and both
' grids, and changing either combo or the date reloads the matching grid. A scan on txtProduto
' looks up the product, updates branch stock through ClnProduto, writes a movement record and then
' refreshes the first grid. Printing pages through dgv2 rows, using the fields wdados and
' paginaAtual as a cursor that persists between PrintPage calls, so Button1_Click must reset both
' before each print.
Imports System.Drawing.Printing
Public Class BaixaProdutos
    Private WithEvents m_PrintDocument As Drawing.Printing.PrintDocument
    Private WithEvents m_PrintDocument2 As Drawing.Printing.PrintDocument
    Dim paginaAtual As Integer = 1
    Dim wdados As Integer = 0
    Public wBipes As Integer = 0
    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills dgv with today's movements for the branch chosen in cmbOrigem. The first three
    ''' characters of the combo text are the branch code, because Load builds each item as the code
    ''' followed by three spaces and the name. For example, "7   Centro" gives Substring(0, 3) = "7
    ''' ", which Trim turns into "7".
    ''' </summary>
    Private Sub CarregaGrid()
        Dim mcol As System.Drawing.Color
        Try
            Dim ocor As New ClnProduto
            With ocor
                ' Substring(0, 3) throws on an empty combo. The Catch then shows the error
                ' message.
                .Unidade = Trim(cmbOrigem.Text.Substring(0, 3))
            End With
            ' Today's date is passed as a dd/MM/yyyy string, so LOutMov always gets the current
            ' day and never a date the user picked.
            dgv.DataSource = ocor.LOutMov(Trim(Format(Date.Now, "dd/MM/yyyy"))).Tables(0)

            dgv.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.Gainsboro

            ' Widths are set by column name, so the table returned by LOutMov must contain Barras,
            ' Total, Loja and Motivo. A missing name throws, and the Catch below shows that error.
            dgv.Columns("Barras").Width = 90
            dgv.Columns("Total").Width = 40
            dgv.Columns("Loja").Width = 110
            dgv.Columns("Motivo").Width = 150

            With dgv.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With


        Catch ex As Exception
            MessageBox.Show(ex.Message, "* * ATENÇÃO * *")
        End Try
    End Sub
    ''' <summary>
    ''' Fills dgv2 for the report, using the branch in cmbUnidade and the date shown in dtpData.
    ''' This grid is the one the print handler reads row by row.
    ''' </summary>
    Private Sub CarregaGrid2()

        Dim mcol As System.Drawing.Color
        Try
            Dim ocor As New ClnProduto
            With ocor
                .Unidade = Trim(cmbUnidade.Text.Substring(0, 3))
            End With
            ' The date is sent as the picker's display text, so ReLOutMov receives whatever format
            ' the control shows.
            dgv2.DataSource = ocor.ReLOutMov(Trim(dtpData.Text)).Tables(0)

            dgv2.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.Gainsboro

            dgv2.Columns("Barras").Width = 90
            dgv2.Columns("Produtos").Width = 180
            dgv2.Columns("Qtd").Width = 40
            dgv2.Columns("Loja").Width = 30
            dgv2.Columns("NomeLoja").Width = 100
            dgv2.Columns("Usuario").Width = 70
            dgv2.Columns("Observacao").Width = 130

            With dgv2.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "* * ATENÇÃO * *")
        End Try
    End Sub
    ''' <summary>
    ''' The counter starts at 0 and the default quantity at 1 before the branch list is read.
    ''' </summary>
    Private Sub BaixaProdutos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        lblBipes.Text = 0
        txtQtd.Text = 1
        Dim ORead As System.Data.SqlClient.SqlDataReader
        Dim oFil As New ClnFiliais
        ORead = oFil.ListarFiliais("")
        Do While ORead.Read = True
            ' Only branches with status "A" go into the combos. Both combos get identical items in
            ' the same order.
            If ORead("estatus") = "A" Then
                cmbOrigem.Items.Add(ORead("cod_fil") & "   " & ORead("nomefantasia"))
                cmbUnidade.Items.Add(ORead("cod_fil") & "   " & ORead("nomefantasia"))
            End If
        Loop
        ORead.Close()
        ' Setting SelectedIndex raises SelectedValueChanged, which already loads both grids. Index
        ' 0 throws if no active branch was listed.
        cmbOrigem.SelectedIndex = 0
        cmbUnidade.SelectedIndex = 0

        ' dgv is loaded once more explicitly after the combos are set.
        CarregaGrid()
    End Sub
    ''' <summary>
    ''' Handles a scan when Enter is pressed. Setting e.Handled stops the key from reaching the
    ''' textbox.
    ''' </summary>
    Private Sub txtProduto_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtProduto.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            ' Only codes of exactly 12 characters are processed. Characters 0-7 are the product
            ' code, 8-9 the size slot and 10-11 the colour.
            If txtProduto.Text.Length = 12 Then
                ' The quantity is checked before any lookup, so an invalid quantity leaves stock
                ' untouched.
                If Not IsNumeric(txtQtd.Text) Then
                    txtQtd.Focus()
                    MessageBox.Show("Quantidade inválida...", "* * ATENÇÃO * *")
                    Exit Sub
                End If
                Dim Oread As System.Data.SqlClient.SqlDataReader
                Dim ocor As ClnProduto
                Dim mcod As String = "01"
                Dim mref As String = ""
                Dim mgrupo As String = ""
                Dim col01 As String = 0
                Dim col02 As String = 0
                Dim col03 As String = 0
                Dim col04 As String = 0
                Dim col05 As String = 0
                Dim col06 As String = 0
                Dim col07 As String = 0
                Dim col08 As String = 0
                Dim col09 As String = 0
                Dim col10 As String = 0

                If txtProduto.Text.Length < 9 Then
                    txtProduto.Text = txtProduto.Text.Substring(0, 8) & "0101"
                Else
                    If txtProduto.Text.Length < 11 Then
                        txtProduto.Text = txtProduto.Text.Substring(0, 10) & "01"
                    End If
                End If
                ' The size pair picks which one of the ten quantity slots gets txtQtd; the other
                ' nine stay 0. For example, "123456780305" gives Substring(8, 2) = "03", so col03
                ' = quantity.
                If txtProduto.Text.Substring(8, 2) = "01" Then col01 = txtQtd.Text
                If txtProduto.Text.Substring(8, 2) = "02" Then col02 = txtQtd.Text
                If txtProduto.Text.Substring(8, 2) = "03" Then col03 = txtQtd.Text
                If txtProduto.Text.Substring(8, 2) = "04" Then col04 = txtQtd.Text
                If txtProduto.Text.Substring(8, 2) = "05" Then col05 = txtQtd.Text
                If txtProduto.Text.Substring(8, 2) = "06" Then col06 = txtQtd.Text
                If txtProduto.Text.Substring(8, 2) = "07" Then col07 = txtQtd.Text
                If txtProduto.Text.Substring(8, 2) = "08" Then col08 = txtQtd.Text
                If txtProduto.Text.Substring(8, 2) = "09" Then col09 = txtQtd.Text
                If txtProduto.Text.Substring(8, 2) = "10" Then col10 = txtQtd.Text

                ' Any size pair outside 01-10 falls back to slot 01, so the quantity is never
                ' lost.
                If txtProduto.Text.Substring(8, 2) <> "01" And txtProduto.Text.Substring(8, 2) <> "02" And txtProduto.Text.Substring(8, 2) <> "03" And txtProduto.Text.Substring(8, 2) <> "04" And txtProduto.Text.Substring(8, 2) <> "05" And txtProduto.Text.Substring(8, 2) <> "06" And txtProduto.Text.Substring(8, 2) <> "07" And txtProduto.Text.Substring(8, 2) <> "08" And txtProduto.Text.Substring(8, 2) <> "09" And txtProduto.Text.Substring(8, 2) <> "10" Then col01 = txtQtd.Text

                ocor = New ClnProduto
                With ocor
                    ' Origin, destination and both branch fields all get the same cmbOrigem code,
                    ' so the movement stays inside one branch.
                    .Desti = Trim(cmbOrigem.Text.Substring(0, 3))
                    .Orige = Trim(cmbOrigem.Text.Substring(0, 3))
                    .FilialE = Trim(cmbOrigem.Text.Substring(0, 3))
                    .Filial = Trim(cmbOrigem.Text.Substring(0, 3))
                    .Codigo = txtProduto.Text.Substring(0, 8)
                    .CodigoBar = txtProduto.Text.Substring(0, 8)
                    .Cor = txtProduto.Text.Substring(10, 2)
                    .Qtd01 = col01
                    .Qtd02 = col02
                    .Qtd03 = col03
                    .Qtd04 = col04
                    .Qtd05 = col05
                    .Qtd06 = col06
                    .Qtd07 = col07
                    .Qtd08 = col08
                    .Qtd09 = col09
                    .Qtd10 = col10
                    .Usuario = Login.UsernameTextBox.Text
                    .estatus = "A"
                    .Entrega = ""
                    .Custo = 0
                End With
                mcod = ""
                mref = ""
                ' Looks the product up by its 8-character code. A missing product skips every
                ' stock update and shows "Código Não Cadastrado".
                Oread = ocor.PesqProd(txtProduto.Text.Substring(0, 8))
                If Oread.Read = True Then
                    mcod = Oread("cor")
                    mref = Oread("reffor")
                    mgrupo = Oread("grupo")
                    Label1.Text = Oread("descricao")
                    Oread.Close()
                    ' The first reader is closed before this second query opens. The query uses
                    ' the product record's "cor" value, and that value also replaces the colour
                    ' taken from the barcode at the Cor assignment earlier.
                    Oread = ocor.PesqProd3(mcod)
                    With ocor
                        .Cor = mcod
                        .referencia = mref
                        .codigogru = mgrupo
                    End With
                    If Oread.Read = True Then

                        ' lblBipes counts only successful scans. The string plus number is
                        ' evaluated numerically, so "4" becomes 5.
                        lblBipes.Text += 1
                        ' With CB1 unchecked the scan is an exit (AtuaTSaiLoj). With CB1 checked
                        ' the entry path reads a further row: if one exists it calls AtuaTEntLoj,
                        ' otherwise AtuaCadLoja.
                        If CB1.Checked = False Then
                            ocor.AtuaTSaiLoj()
                        Else
                            If Oread.Read = True Then
                                ocor.AtuaTEntLoj()
                            Else
                                ocor.AtuaCadLoja() '''---Atualiza Cadastro da Loja
                            End If
                        End If

                        ' A separate ClnProduto object records the movement with the full
                        ' 12-character code, the reason text and today's date.
                        Dim omov As New ClnProduto
                        With omov
                            .Observacao = Trim(txtMotivo.Text)
                            .Unidade = Trim(cmbOrigem.Text.Substring(0, 3)) '''---Unidade
                            .Codigo = Trim(txtProduto.Text)
                            .Custo = 0
                            .Venda = 0
                            .referencia = mref
                            .Data = Date.Now.Date
                            .Usuario = Login.UsernameTextBox.Text
                            If CB1.Checked = False Then
                                ' Exits are stored with a negated quantity. For example, quantity
                                ' 2 gives -2, while entries keep the sign the user typed.
                                .Qtd = -txtQtd.Text
                            Else
                                .Qtd = txtQtd.Text
                            End If
                        End With
                        omov.GravOMov()
                    Else
                        MessageBox.Show("Favor Atualizar o Cadastro da Loja pois o Produtos não Existe", "* * ATENÇÃO * *")
                    End If
                    ' dgv is refreshed whether or not the branch lookup found the product, so the
                    ' grid always shows the latest state after a scan.
                    CarregaGrid()
                Else

                    txtProduto.Clear()
                    txtProduto.Focus()
                    MessageBox.Show("Código Não Cadastrado...", "* * ATENÇÃO * *")
                End If
                ' Closes whichever reader is still open: the second one on the found path, or the
                ' first one when the product was not found.
                Oread.Close()
                txtProduto.Clear()
                txtProduto.Focus()
            Else

                txtProduto.Clear()
                txtProduto.Focus()
                MessageBox.Show("Código Não aceito...", "* * ATENÇÃO * *")

            End If
        End If
    End Sub
    Private Sub cmbOrigem_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbOrigem.SelectedValueChanged
        CarregaGrid()
    End Sub

    Private Sub cmbUnidade_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbUnidade.SelectedValueChanged
        CarregaGrid2()
    End Sub

    ''' <summary>
    ''' Runs on ValueChanged despite its name, so every date change reloads dgv2.
    ''' </summary>
    Private Sub dtpData_TextChanged(sender As Object, e As System.EventArgs) Handles dtpData.ValueChanged
        CarregaGrid2()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim wres As Int32
        ' Both the page number and the row cursor wdados must be reset here. PrintPage reads them
        ' as running state, and stale values would start the report mid-list.
        paginaAtual = 1
        wres = MessageBox.Show("Confirma Impressão? ", cmbUnidade.Text, MessageBoxButtons.YesNo)
        If wres = vbYes Then
            wdados = 0
            m_PrintDocument = New PrintDocument()
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            ' The page setup dialog edits m_PrintDocument's settings, so the user's choices apply
            ' to the Print call that follows.
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            PageSetupDialog1.Document = m_PrintDocument
            PageSetupDialog1.PageSettings.Landscape = False
            PageSetupDialog1.ShowDialog()
            m_PrintDocument.Print()

        End If
    End Sub

    ''' <summary>
    ''' Draws one page. Each call continues from row wdados and advances it, and HasMorePages makes
    ''' the print system call again until every dgv2 row is printed.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage

        Dim posicaoAtual1 As Single = 0
        Dim quantidadePaginas As Integer = 0
        Dim quantidadeLinhas As Integer = 0
        Dim linhasPagina As Single = 0

        Dim inicioColuna1 As Single
        Dim inicioY As Single
        Dim FinalX As Single
        Dim FinalY As Single
        Dim lapisPreto As Pen
        Dim fonte9Normal As Font
        Dim fonteConsulta As Font
        Dim fonteLinha As Font
        Dim fonteLinha2 As Font
        Dim wlinhapos As Integer

        '-------------------------------------------------
        ' variáveis para a impressão
        '-------------------------------------------------

        ' topo, esquerda, direita, final
        inicioColuna1 = e.MarginBounds.Left                 '==> Inicio em X folha
        ' Rows start 70 units below the top margin. The title, user, date and branch are drawn at
        ' fixed page coordinates above that point.
        inicioY = e.MarginBounds.Top + 70                   '==> Margen a iniciar
        FinalX = e.MarginBounds.Right - 10                 '==> Final em X 
        FinalY = e.MarginBounds.Bottom - 10                 '==> Final em Y

        '-------------------------------------------------
        ' Criar lápis e fonte para a impressão
        '-------------------------------------------------

        lapisPreto = New Pen(Color.Black, 1)
        fonte9Normal = New Font("Arial", 9, FontStyle.Bold)
        fonteLinha = New Font("Verdana", 15, FontStyle.Bold)
        fonteLinha2 = New Font("Arial", 12, FontStyle.Bold)
        fonteConsulta = New Font("Arial", 8)
        fonte9Normal.Dispose()
        fonte9Normal = New Font("Arial", 8)
        '---------------------------------------------------
        quantidadeLinhas = 0
        wlinhapos = 0
        e.Graphics.DrawString("Relatório de Baixas Realizadas na Matriz", fonteLinha2, Brushes.Black, inicioColuna1 + 80, 35, New System.Drawing.StringFormat())
        e.Graphics.DrawString("Usuario.:", fonte9Normal, Brushes.Blue, inicioColuna1 + 510, 20, New System.Drawing.StringFormat())
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, fonte9Normal, Brushes.Blue, inicioColuna1 + 570, 20, New System.Drawing.StringFormat())
        e.Graphics.DrawString(dtpData.Text, fonte9Normal, Brushes.Black, inicioColuna1 + 500, 45, New System.Drawing.StringFormat())
        e.Graphics.DrawString(cmbUnidade.Text, fonte9Normal, Brushes.Black, inicioColuna1 + 600, 45, New System.Drawing.StringFormat())
        e.Graphics.DrawLine(lapisPreto, inicioColuna1, 110, FinalX, 110)
        '-------------------------------------------------
        linhasPagina = e.MarginBounds.Height / fonte9Normal.GetHeight(e.Graphics) - 4
        quantidadeLinhas = quantidadeLinhas + 1

        '   Espaçamento Vertical

        While quantidadeLinhas < linhasPagina And wdados <= dgv2.RowCount - 1


            '      Selecionando Fonte

            wlinhapos = 0


            ' fonteConsulta and the replaced fonte9Normal are both regular Arial 8, so the text
            ' position here and the separator line below use the same row height.
            posicaoAtual1 = inicioY + (quantidadeLinhas * fonteConsulta.GetHeight(e.Graphics))
            e.Graphics.DrawString(dgv2.Rows(wdados).Cells(0).Value, fonte9Normal, Brushes.Black, inicioColuna1 + 10, posicaoAtual1, New System.Drawing.StringFormat())

            e.Graphics.DrawString(dgv2.Rows(wdados).Cells(1).Value, fonte9Normal, Brushes.Black, inicioColuna1 + 100, posicaoAtual1, New System.Drawing.StringFormat())
            e.Graphics.DrawString(dgv2.Rows(wdados).Cells(2).Value, fonte9Normal, Brushes.Black, inicioColuna1 + 550, posicaoAtual1, New System.Drawing.StringFormat())
            ' A negative quantity is labelled "Ent" and any other value "Sai".
            If dgv2.Rows(wdados).Cells(2).Value < 0 Then
                e.Graphics.DrawString("Ent", fonte9Normal, Brushes.Black, inicioColuna1 + 590, posicaoAtual1, New System.Drawing.StringFormat())
            Else
                e.Graphics.DrawString("Sai", fonte9Normal, Brushes.Black, inicioColuna1 + 590, posicaoAtual1, New System.Drawing.StringFormat())
            End If
            ' Column 6 is cut to 19 characters so it fits in the space left after x + 610.
            If CStr(dgv2.Rows(wdados).Cells(6).Value).Length > 19 Then
                e.Graphics.DrawString(CStr(dgv2.Rows(wdados).Cells(6).Value).Substring(0, 19), fonte9Normal, Brushes.Black, inicioColuna1 + 610, posicaoAtual1, New System.Drawing.StringFormat())
            Else
                e.Graphics.DrawString(CStr(dgv2.Rows(wdados).Cells(6).Value), fonte9Normal, Brushes.Black, inicioColuna1 + 610, posicaoAtual1, New System.Drawing.StringFormat())
            End If

            quantidadeLinhas = quantidadeLinhas + 1
            posicaoAtual1 = inicioY + (quantidadeLinhas * fonte9Normal.GetHeight(e.Graphics))
            e.Graphics.DrawLine(lapisPreto, inicioColuna1, posicaoAtual1, FinalX, posicaoAtual1)
            ' wdados is a form field, so the next PrintPage call resumes from this row.
            wdados = wdados + 1

        End While

        '  cabeçaLho da página
        '-------------------------------------------------
        ' Grafico                                  

        Try
            ' The logo is read from the application folder on every page. Any load failure is
            ' swallowed, so a missing file only omits the image.
            Using logo As Image = Bitmap.FromFile(Application.StartupPath & "\logo.jpg")
                e.Graphics.DrawImage(logo, 20, 10, 100, 60)
            End Using
        Catch ex As Exception

        End Try

        '-------------------------------------------------
        ' Texto informativo e numero da página front

        e.Graphics.DrawLine(lapisPreto, inicioColuna1, FinalY, FinalX, FinalY)
        ' The footer text and the page number sit on the bottom line, 10 units inside the bottom
        ' margin.
        e.Graphics.DrawString("Empresa Modelo - suporte@empresa-modelo.example", fonte9Normal, Brushes.Black, inicioColuna1, FinalY, New System.Drawing.StringFormat())
        quantidadeLinhas = quantidadeLinhas + fonteConsulta.GetHeight(e.Graphics)
        quantidadeLinhas = quantidadeLinhas + 1
        e.Graphics.DrawString("Pg : " & paginaAtual, fonte9Normal, Brushes.Black, FinalX - 50, FinalY, New System.Drawing.StringFormat())

        paginaAtual = paginaAtual + 1

        ' More pages are requested only while unprinted rows remain. An empty dgv2 still prints
        ' one page with headers and footer.
        If wdados >= dgv2.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If

        ' The pen and fonts are created on every page and disposed here, so no GDI objects outlive
        ' a page.
        lapisPreto.Dispose()
        fonte9Normal.Dispose()
        fonteLinha.Dispose()
        fonteLinha2.Dispose()
        fonteConsulta.Dispose()
    End Sub

End Class
