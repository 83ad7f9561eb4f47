''' <summary>
''' A Windows form for transfers between two branches, which are chosen by a three-character code at
''' the start of the origin and destination combo texts. Pressing Enter in the reference box fills
''' the size labels and reloads four grids: the origin's per-size rows (dgv), the destination's rows
''' (dgv3), the transfers for the picked date (dgv2) and the items of the selected transfer (dgv4).
''' Confirming walks every dgv row and, for each one, sends a movement plus lookup-driven
''' update-or-insert calls through one ClnProduto object. Printing reads the header from the current
''' dgv2 row and the items from dgv4. The fields wDados and paginaAtual carry the print position
''' from one PrintPage call to the next.
''' </summary>
Public Class Transferencia
    ''' <summary>
    ''' Row cursor shared by the confirm loop and the printing code. Each of them resets it to 0
    ''' before use, and PrintPage resumes from it on the next page.
    ''' </summary>
    Private wDados As Integer = 0
    ''' <summary>
    ''' Page number drawn in each footer. It rises by one per page and is reset to 1 when a print
    ''' job begins.
    ''' </summary>
    Dim paginaAtual As Integer = 1
    Dim wLinhas As Integer = 0
    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses of BeginPrint and PrintPage attach to each
    ''' new PrintDocument that btnRomaneio_Click assigns here.
    ''' </summary>
    Private WithEvents m_PrintDocument As Printing.PrintDocument

    ''' <summary>
    ''' Loads the origin branch's rows for the typed reference into dgv. Any failure, including a
    ''' missing named column, lands in the Catch and leaves the grid empty.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim dt = New ClnProduto
            ' The first three characters of the combo text are the branch code, because items are
            ' built as cod_fil followed by spaces and the name. With empty text, Substring throws
            ' and the Catch clears the grid.
            dt.Filial = Me.cmbOrigem.Text.Substring(0, 3)
            ' The trimmed reference text filters the rows that Lista4 returns for the branch set
            ' just above.
            dgv.DataSource = dt.Lista4(Trim(txtReferencia.Text)).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgv.Columns("Barras").Width() = 70
            dgv.Columns("referencia").Width() = 60
            dgv.Columns("cor").Width() = 50
            dgv.Columns("Descricao").Width() = 90
            dgv.Columns("qtd01").Width() = 40
            dgv.Columns("qtd02").Width() = 40
            dgv.Columns("qtd03").Width() = 40
            dgv.Columns("qtd04").Width() = 40
            dgv.Columns("qtd05").Width() = 40
            dgv.Columns("qtd06").Width() = 40
            dgv.Columns("qtd07").Width() = 40
            dgv.Columns("qtd08").Width() = 40
            dgv.Columns("qtd09").Width() = 40
            dgv.Columns("qtd10").Width() = 40

            ' The alignments use column positions, not names. Positions 4 to 13 are the same cells
            ' that btnConfTrans_Click reads as Qtd01 to Qtd10, so the column order from Lista4
            ' must stay fixed.
            dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception
            dgv.DataSource = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Same query as CarregaGrid, but for the destination branch, shown in dgv3. Here the Catch
    ''' does nothing, so on failure dgv3 keeps whatever it showed before.
    ''' </summary>
    Private Sub CarregaGrid4()
        Try
            Dim dt = New ClnProduto
            ' Uses the same three-character code rule as the origin combo. An empty destination
            ' text throws here.
            dt.Filial = Me.cmbDestino.Text.Substring(0, 3)
            dgv3.DataSource = dt.Lista4(txtReferencia.Text).Tables(0)
            dgv3.AlternatingRowsDefaultCellStyle.BackColor = Color.OldLace
            dgv3.Columns("Barras").Width() = 70
            dgv3.Columns("referencia").Width() = 60
            dgv3.Columns("cor").Width() = 50
            dgv3.Columns("Descricao").Width() = 90
            dgv3.Columns("qtd01").Width() = 40
            dgv3.Columns("qtd02").Width() = 40
            dgv3.Columns("qtd03").Width() = 40
            dgv3.Columns("qtd04").Width() = 40
            dgv3.Columns("qtd05").Width() = 40
            dgv3.Columns("qtd06").Width() = 40
            dgv3.Columns("qtd07").Width() = 40
            dgv3.Columns("qtd08").Width() = 40
            dgv3.Columns("qtd09").Width() = 40
            dgv3.Columns("qtd10").Width() = 40

            dgv3.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Lists the transfers for the picker's date in dgv2. CarregaGrid3 later reads the pedido from
    ''' cell 0 and a value from cell 6 of the selected row.
    ''' </summary>
    Public Sub CarregaGrid2()
        Try
            Dim dt2 = New ClnVendas
            ' The date goes to the query as text in the dd/MM/yyyy pattern, with two-digit day and
            ' month and a four-digit year, not as a DateTime.
            dgv2.DataSource = dt2.LTransf02(Trim(Format(dtpData.Value, "dd/MM/yyyy"))).Tables(0)
            dgv2.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv2.Columns("pedido").Width() = 80
            dgv2.Columns("Origem").Width() = 110
            dgv2.Columns("Destino").Width() = 110
            dgv2.Columns("Qtd").Width() = 80
            dgv2.Columns("St").Width() = 30
            dgv2.Columns("Confirmado").Width() = 70
            dgv2.Columns("data").Width() = 70
            dgv2.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv2.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads the items of the transfer selected in dgv2 into dgv4, which is the grid the packing
    ''' list prints. With no current row, CurrentRow is Nothing, the exception is swallowed and dgv4
    ''' keeps its old rows.
    ''' </summary>
    Public Sub CarregaGrid3()

        Try
            Dim dt3 = New ClnVendas
            ' The order number must be set on the object before LTransf03 is called, because
            ' LTransf03 receives only the cell 6 value as an argument.
            dt3.NumPedido = Trim(dgv2.CurrentRow.Cells(0).Value)
            dgv4.DataSource = dt3.LTransf03(Trim(dgv2.CurrentRow.Cells(6).Value)).Tables(0)
            dgv4.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv4.Columns("pedido").Width() = 80
            dgv4.Columns("Origem").Width() = 110
            dgv4.Columns("Destino").Width() = 110
            dgv4.Columns("Referencia").Width() = 90
            dgv4.Columns("Qtd").Width() = 60
            dgv4.Columns("codbarras").Width() = 70
            dgv4.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv4.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv4.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv4.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The grids load before the combos are filled, so CarregaGrid fails on the empty origin text
    ''' and starts out cleared.
    ''' </summary>
    Private Sub Transferencia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.cmbDestino.Items.Clear()
        Me.cmbOrigem.Items.Clear()

        ' The day and month are concatenated without padding, so day 5 of month 3 gives "TR53" and
        ' day 15 of month 3 gives "TR153".
        txtPedido.Text = "TR" + System.DateTime.Now.Day.ToString() + System.DateTime.Now.Month.ToString()
        Call CarregaGrid()
        Call CarregaGrid2()
        Call CarregaGrid3()

        Dim Dt1 = New ClnFiliais
        Dim dr_cd As SqlClient.SqlDataReader = Dt1.ListarFiliais("")
        While (dr_cd.Read())
            ' Each item is the branch code, three spaces, then the name. Every Substring(0, 3) in
            ' this form depends on cod_fil being exactly three characters wide.
            Me.cmbOrigem.Items.Add(dr_cd.Item("cod_fil") & "   " & dr_cd.Item("nomefantasia"))
            Me.cmbDestino.Items.Add(dr_cd.Item("cod_fil") & "   " & dr_cd.Item("nomefantasia"))
        End While
        ' The reader is closed only after every branch row has been read into both combos.
        dr_cd.Close()

        ' Setting the index fires the SelectedValueChanged handlers, which load the grids for the
        ' first branch. If ListarFiliais returned no rows, index 0 is out of range and this line
        ' throws.
        Me.cmbOrigem.SelectedIndex = 0
        Me.cmbDestino.SelectedIndex = 0

    End Sub

    Private Sub txtReferencia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReferencia.KeyPress
        ' Only Enter triggers the search. Marking the key handled keeps it from reaching the text
        ' box.
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True

            Dim Dt1 = New ClnProduto
            Dim wGrade As String = ""
            ' All labels are blanked first, so a reference that is not found leaves them empty
            ' instead of showing the previous product.
            lblDescricao.Text = ""
            lblGra01.Text = ""
            lblGra02.Text = ""
            lblGra03.Text = ""
            lblGra04.Text = ""
            lblGra05.Text = ""
            lblGra06.Text = ""
            lblGra07.Text = ""
            lblGra08.Text = ""
            lblGra09.Text = ""
            lblGra10.Text = ""

            lblGr01.Text = ""
            lblGr02.Text = ""
            lblGr03.Text = ""
            lblGr04.Text = ""
            lblGr05.Text = ""
            lblGr06.Text = ""
            lblGr07.Text = ""
            lblGr08.Text = ""
            lblGr09.Text = ""
            lblGr10.Text = ""

            ' Only the first matching row is used. If there is no match, wGrade stays empty and
            ' PesqGra is still called with it.
            Dim dr_cdp As SqlClient.SqlDataReader = Dt1.PesqRef(Trim(txtReferencia.Text))
            If dr_cdp.Read() Then
                lblDescricao.Text = dr_cdp.Item("descricao")
                wGrade = dr_cdp.Item("grade")
            End If

            dr_cdp.Close()
            ' The same variable takes a new reader for the size grade. Both label sets receive the
            ' same ten Tam values.
            dr_cdp = Dt1.PesqGra(Trim(wGrade))
            If dr_cdp.Read() Then
                lblGra01.Text = dr_cdp.Item("Tam01")
                lblGra02.Text = dr_cdp.Item("Tam02")
                lblGra03.Text = dr_cdp.Item("Tam03")
                lblGra04.Text = dr_cdp.Item("Tam04")
                lblGra05.Text = dr_cdp.Item("Tam05")
                lblGra06.Text = dr_cdp.Item("Tam06")
                lblGra07.Text = dr_cdp.Item("Tam07")
                lblGra08.Text = dr_cdp.Item("Tam08")
                lblGra09.Text = dr_cdp.Item("Tam09")
                lblGra10.Text = dr_cdp.Item("Tam10")

                lblGr01.Text = dr_cdp.Item("Tam01")
                lblGr02.Text = dr_cdp.Item("Tam02")
                lblGr03.Text = dr_cdp.Item("Tam03")
                lblGr04.Text = dr_cdp.Item("Tam04")
                lblGr05.Text = dr_cdp.Item("Tam05")
                lblGr06.Text = dr_cdp.Item("Tam06")
                lblGr07.Text = dr_cdp.Item("Tam07")
                lblGr08.Text = dr_cdp.Item("Tam08")
                lblGr09.Text = dr_cdp.Item("Tam09")
                lblGr10.Text = dr_cdp.Item("Tam10")
            End If
            dr_cdp.Close()

            ' All four grids are reloaded so that each of them reflects the new reference.
            Call CarregaGrid()
            Call CarregaGrid2()
            Call CarregaGrid3()
            Call CarregaGrid4()
        End If
    End Sub
    ''' <summary>
    ''' Changing the origin refreshes its label, the origin grid and the transfer list. It leaves
    ''' dgv3 and dgv4 untouched.
    ''' </summary>
    Private Sub cmbOrigem_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrigem.SelectedValueChanged
        lblOrigem.Text = cmbOrigem.Text
        Call CarregaGrid()
        Call CarregaGrid2()
    End Sub

    Private Sub btnConfTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfTrans.Click
        ' A transfer from a branch to itself is refused and shows "Processo não Permitido".
        If Trim(cmbOrigem.Text.Substring(0, 3)) <> Trim(cmbDestino.Text.Substring(0, 3)) Then
            Try
                ' MessageBox.Show returns a DialogResult, which is held here as an Integer and
                ' compared with DialogResult.Yes below.
                Dim confirm As Integer = MessageBox.Show("Confirma o Processo de Transferencia do Pedido:" & txtPedido.Text & "?", "Transferencia para: " & cmbDestino.Text, MessageBoxButtons.YesNo)
                If confirm = DialogResult.Yes Then
                    Dim cProduto = New ClnProduto
                    wDados = 0
                    ' Every row of the origin grid becomes one movement, including rows whose size
                    ' quantities are all zero.
                    While (wDados <= dgv.RowCount - 1)
                        With cProduto
                            ' The same object is reused for every row. The fields set in this With
                            ' block are the state that GravMov and the lookup-driven calls below
                            ' work on.
                            .Orige = Trim(cmbOrigem.Text.Substring(0, 3))
                            .Desti = Trim(cmbDestino.Text.Substring(0, 3))
                            .Filial = Trim(cmbDestino.Text.Substring(0, 3))
                            .FilialE = Trim(cmbDestino.Text.Substring(0, 3))
                            .NumPedido = Trim(txtPedido.Text)
                            .NumNota = 0
                            .referencia = Trim(txtReferencia.Text)
                            ' Cell 0 feeds both Codigo and CodigoBar, and it is the key used by
                            ' PesqProd5 further down.
                            .Codigo = Trim(dgv.Rows(wDados).Cells(0).Value)
                            .CodigoBar = Trim(dgv.Rows(wDados).Cells(0).Value)
                            .Cor = Trim(dgv.Rows(wDados).Cells(2).Value)
                            ' The date is passed as the picker's displayed text, not its Value.
                            .Data = dtpData.Text
                            ' Cells 4 to 13 map in order to Qtd01 to Qtd10, matching the ten size
                            ' columns laid out in CarregaGrid.
                            .Qtd01 = Trim(dgv.Rows(wDados).Cells(4).Value)
                            .Qtd02 = Trim(dgv.Rows(wDados).Cells(5).Value)
                            .Qtd03 = Trim(dgv.Rows(wDados).Cells(6).Value)
                            .Qtd04 = Trim(dgv.Rows(wDados).Cells(7).Value)
                            .Qtd05 = Trim(dgv.Rows(wDados).Cells(8).Value)
                            .Qtd06 = Trim(dgv.Rows(wDados).Cells(9).Value)
                            .Qtd07 = Trim(dgv.Rows(wDados).Cells(10).Value)
                            .Qtd08 = Trim(dgv.Rows(wDados).Cells(11).Value)
                            .Qtd09 = Trim(dgv.Rows(wDados).Cells(12).Value)
                            .Qtd10 = Trim(dgv.Rows(wDados).Cells(13).Value)
                            .Usuario = Login.UsernameTextBox.Text
                            .estatus = "A"
                            .Entrega = "/"
                            .Custo = 0
                        End With
                        ' The calls for each row run one at a time. If a later row throws, the
                        ' earlier rows' writes have already been made and the Catch shows the
                        ' error.
                        cProduto.GravMov()
                        If Trim(cmbOrigem.Text.Substring(0, 3)) <> Trim(cmbDestino.Text.Substring(0, 3)) Then
                            ' The lookup uses the value of cell 2. A hit leads to AtuaTSaiLoj and
                            ' a miss leads to GraProUni3.
                            Dim dr_cdForige As SqlClient.SqlDataReader = cProduto.PesqFOrige(Trim(dgv.Rows(wDados).Cells(2).Value))
                            If dr_cdForige.Read() = True Then
                                cProduto.AtuaTSaiLoj()
                            Else
                                cProduto.GraProUni3()
                            End If
                            ' Each reader is closed before the next lookup opens another one.
                            dr_cdForige.Close()
                        End If
                        'Atualiza Tabela de Produtos
                        Dim dr_pesqB As SqlClient.SqlDataReader = cProduto.PesqProd5(Trim(dgv.Rows(wDados).Cells(0).Value))
                        ' A hit on the cell 0 code leads to AtuaTEntLoj, and a miss leads to
                        ' GraProUni.
                        If dr_pesqB.Read() = True Then
                            cProduto.AtuaTEntLoj()
                        Else
                            cProduto.GraProUni()
                        End If
                        dr_pesqB.Close()

                        wDados = wDados + 1
                    End While
                    ' After the loop, all four grids are reloaded so that they show the stock
                    ' after the transfer.
                    MessageBox.Show("Transferencia realizada com sucesso.", "Ok", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call CarregaGrid4()
                    CarregaGrid2()
                    CarregaGrid3()
                    Call CarregaGrid()
                Else
                    MessageBox.Show("Transferencia não realizada..", "CANCELAMENTO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                ' Any exception from the loop or the reloads ends up here. The exception message
                ' is appended to a fixed text.
                MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(" & vbCrLf & ex.Message)
            End Try
        Else
            MessageBox.Show("Processo não Permitido")
        End If
    End Sub

    ''' <summary>
    ''' Changing the destination reloads dgv3, the transfer list and the item grid.
    ''' </summary>
    Private Sub cmbDestino_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDestino.SelectedValueChanged
        lblDestino.Text = cmbDestino.Text
        Call CarregaGrid4()
        CarregaGrid2()
        CarregaGrid3()
    End Sub

    Private Sub btnBipar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBipar.Click
        ' Opens BipaTransp modally. No grid is reloaded after it closes.
        BipaTransp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to ValueChanged, so each date change reloads the
    ''' transfer list and its items.
    ''' </summary>
    Private Sub dtpData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpData.ValueChanged
        CarregaGrid2()
        CarregaGrid3()

    End Sub
    Private Sub btnRomaneio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRomaneio.Click
        ' PrintPage reads the header from dgv2.CurrentRow, so a selected transfer is required
        ' before anything prints.
        If dgv2.CurrentRow Is Nothing Then
            MessageBox.Show("Selecione uma transferência.")
            Exit Sub
        End If
        Dim confirm As Integer = MessageBox.Show("Deseja Realizar a Impressão? ", "Emissão de Romaneio de Transferencia", MessageBoxButtons.YesNo)
        ' Yes sends the document straight to the printer, and No opens the preview instead. Both
        ' paths build a new PrintDocument.
        If confirm = DialogResult.Yes Then
            wDados = 0
            paginaAtual = 1
            m_PrintDocument = New Printing.PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            m_PrintDocument.Print()
        Else
            wDados = 0
            paginaAtual = 1
            m_PrintDocument = New Printing.PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Runs at the start of each print job, so printing again from the preview starts from the
    ''' first item and page 1.
    ''' </summary>
    Private Sub m_PrintDocument_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles m_PrintDocument.BeginPrint
        wDados = 0
        paginaAtual = 1
    End Sub

    ''' <summary>
    ''' Draws one page: a fixed header from the selected transfer, then dgv4 items from wDados
    ''' onward, then a footer. It asks for another page while items remain.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage

        Dim linesPerPage As Single = 0
        Dim xLeft, xRight, yTop, yBottom As Single
        Dim yPos As Single
        Dim caneta As New Pen(Drawing.Color.Black, 1.0)

        'Captura dos Limites da página
        xLeft = e.MarginBounds.Left
        ' The item list starts 100 units below the top margin. The header text and the rule are
        ' drawn at fixed y values of 25, 55, 75 and 100.
        yTop = e.MarginBounds.Top + 100
        xRight = e.MarginBounds.Right
        yBottom = e.MarginBounds.Bottom - 10

        Dim m_FontRodapes As New Font("Arial", 9, FontStyle.Bold)
        Dim m_FontTitle As New Font("Verdana", 15, FontStyle.Bold)
        Dim m_FontCorpo As New Font("Arial", 12, FontStyle.Bold)
        Dim m_FontTitleCli As New Font("Arial", 8)
        Dim m_FontLinha As New Font("Arial", 8)
        Dim wLinhasCabec As Integer = 0
        Dim wLinhasTot As Integer = 0
        Dim wLinhaImp As Integer = 0

        wLinhasTot = 0
        wLinhasCabec = 0

        e.Graphics.DrawString("Relatório de Transf. de Mercadorias (Realizadas pela Matriz)", m_FontCorpo, Brushes.Black, xLeft + 80, 25, New StringFormat())
        e.Graphics.DrawString("Usuario.:", m_FontTitleCli, Brushes.Blue, xLeft + 510, 55, New StringFormat())
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, m_FontTitleCli, Brushes.Blue, xLeft + 590, 55, New StringFormat())
        e.Graphics.DrawLine(caneta, xLeft, 100, xRight, 100)

        e.Graphics.DrawString(dgv2.CurrentRow.Cells(0).Value, m_FontTitleCli, Brushes.Black, xLeft, 75, New StringFormat())
        e.Graphics.DrawString("Origem: " & dgv2.CurrentRow.Cells(1).Value, m_FontTitleCli, Brushes.Black, xLeft + 80, 75, New StringFormat())
        e.Graphics.DrawString("Destino: " & dgv2.CurrentRow.Cells(2).Value, m_FontTitleCli, Brushes.Black, xLeft + 330, 75, New StringFormat())
        e.Graphics.DrawString(dtpData.Text, m_FontTitleCli, Brushes.Black, xLeft + 530, 75, New StringFormat())
        e.Graphics.DrawString(dgv2.CurrentRow.Cells(3).Value, m_FontRodapes, Brushes.Black, xLeft + 600, 75, New StringFormat())

        Dim Dt1 = New ClnProduto
        'Linhas para impressão do Relatórios
        linesPerPage = e.MarginBounds.Height / m_FontLinha.GetHeight(e.Graphics) - 9

        ' Each item uses two line slots, one for the text and one for the separator, so with 63
        ' lines the checks at 0, 2, … 62 print 32 items.
        Do While (wLinhasTot < linesPerPage AndAlso wDados <= dgv4.RowCount - 1)
            wLinhaImp = 0
            yPos = yTop + (wLinhasTot * m_FontLinha.GetHeight(e.Graphics))
            ' Cell 5 holds the barcode. It is printed and also used to look up the description,
            ' while cell 4 (quantity) and cell 3 (reference) are printed to its left.
            Dim wBarras = Trim(dgv4.Rows(wDados).Cells(5).Value)
            e.Graphics.DrawString(dgv4.Rows(wDados).Cells(4).Value, m_FontTitleCli, Brushes.Black, xLeft, yPos, New StringFormat())
            e.Graphics.DrawString(dgv4.Rows(wDados).Cells(3).Value, m_FontTitleCli, Brushes.Black, xLeft + 30, yPos, New StringFormat())
            e.Graphics.DrawString(dgv4.Rows(wDados).Cells(5).Value, m_FontTitleCli, Brushes.Black, xLeft + 140, yPos, New StringFormat())
            ' One query per printed item fetches the description. If no product is found, a
            ' placeholder text is printed instead.
            Dim dr_cd As SqlClient.SqlDataReader = Dt1.Pesqui(wBarras)
            If dr_cd.Read() Then
                e.Graphics.DrawString(dr_cd.Item("descricao"), m_FontTitleCli, Brushes.Black, xLeft + 220, yPos, New StringFormat())
            Else
                e.Graphics.DrawString("ITEM NÃO CADASTRADO...", m_FontTitleCli, Brushes.Black, xLeft + 220, yPos, New StringFormat())
            End If
            dr_cd.Close()


            wLinhasTot = wLinhasTot + 1
            ' The separator goes one line below the item text. It uses m_FontTitleCli, which has
            ' the same Arial 8 size as m_FontLinha, so the spacing matches.
            yPos = yTop + (wLinhasTot * m_FontTitleCli.GetHeight(e.Graphics))

            e.Graphics.DrawLine(caneta, xLeft, yPos, xRight, yPos)

            wLinhasTot = wLinhasTot + 1

            wDados = wDados + 1
        Loop
        ' The logo is drawn only when the file exists beside the executable.
        If System.IO.File.Exists(Application.StartupPath & "\fotos\" & "logo.jpg") Then
            Using logo As Image = Image.FromFile(Application.StartupPath & "\fotos\" & "logo.jpg")
                e.Graphics.DrawImage(logo, 20, 10)
            End Using
        End If

        e.Graphics.DrawLine(caneta, xLeft, yBottom, xRight, yBottom)
        e.Graphics.DrawString("Peltebex Up Soluções em Informática", m_FontTitleCli, Brushes.Black, xLeft, yBottom, New StringFormat())
        wLinhasTot = wLinhasTot + m_FontLinha.GetHeight(e.Graphics) + 1
        e.Graphics.DrawString("Pg : " & paginaAtual, m_FontTitleCli, Brushes.Black, xRight - 50, yBottom, New StringFormat())
        paginaAtual = paginaAtual + 1

        ' wDados persists in the field, so when HasMorePages is True the next PrintPage call
        ' continues from the first unprinted item.
        If wDados >= dgv4.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If

        ' The pen and fonts are created on every page, so they are disposed of at the end of every
        ' page.
        caneta.Dispose()
        m_FontRodapes.Dispose()
        m_FontTitle.Dispose()
        m_FontCorpo.Dispose()
        m_FontTitleCli.Dispose()
        m_FontLinha.Dispose()

    End Sub

    Private Sub dgv2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv2.Click

        ' Only a mouse click reloads the items. Moving through dgv2 with the keyboard does not
        ' fire Click, so dgv4 keeps the rows of the previously clicked transfer.
        Call CarregaGrid3()

    End Sub
End Class
