' Screen for receiving goods into a branch and for reviewing transfer notes by date. Typing a
' product reference fills the description, size and supplier labels and reloads four grids. dgv
' holds that reference's per-size quantities and dgv2 the transfer notes for the date in dtpData.
' dgv3 and dgv4 show the detail of dgv2's current row, so they reflect whatever dgv2 holds when
' they run. Confirming writes one movement per dgv row to the chosen branch, and checking a note
' in dgv2 marks it. Both actions then reload every grid.
Imports System
Imports System.IO
Imports System.Drawing.Font
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Graphics
Imports System.Data.SqlClient
Public Class EntMercadoria
    ''' <summary>
    ''' Row cursor reused by the total loops, the entry loop in btnConfirma_Click and the paged
    ''' report. Each of these resets it to 0 before starting. During printing it must keep its value
    ''' between PrintPage calls so the next page resumes at the first row not yet drawn.
    ''' </summary>
    Private wDados As Integer = 0
    ''' <summary>
    ''' Page number shown in the report footer. A value of 1 tells PrintPage to restart the row
    ''' cursor.
    ''' </summary>
    Private paginaAtual As Integer = 1
    Private wLinhas As Integer = 0
    ''' <summary>
    ''' Declared WithEvents so the BeginPrint and PrintPage handlers attach to whichever
    ''' PrintDocument is assigned here, including the new one created for each report.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument

#Region "Localizar casos"
    ''' <summary>
    ''' Binds dgv to the first table returned by Lista5 for the trimmed reference. Widths are set by
    ''' column name, but alignment is set by position, so positions 4 to 13 must stay the ten
    ''' quantity columns that the total handlers and btnConfirma_Click read by index. Any exception,
    ''' such as a missing column name, is swallowed and leaves the grid partly formatted.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim vendas As New ClnProduto

            dgv.DataSource = vendas.Lista5(Trim(txtReferencia.Text)).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgv.Columns("codBarras").Width = 70
            dgv.Columns("referencia").Width = 60
            dgv.Columns("cor").Width = 50
            dgv.Columns("Descricao").Width = 90
            dgv.Columns("qtd01").Width = 40
            dgv.Columns("qtd02").Width = 40
            dgv.Columns("qtd03").Width = 40
            dgv.Columns("qtd04").Width = 40
            dgv.Columns("qtd05").Width = 40
            dgv.Columns("qtd06").Width = 40
            dgv.Columns("qtd07").Width = 40
            dgv.Columns("qtd08").Width = 40
            dgv.Columns("qtd09").Width = 40
            dgv.Columns("qtd10").Width = 40
            dgv.Columns("Produto").Width = 190

            With dgv.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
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
        Catch ex As Exception

        End Try

    End Sub
    Private Sub CarregaGrid2()
        Try
            Dim venda1 As New ClnVendas

            ' The date is passed as text in day/month/year form with two-digit day and month, not
            ' as a DateTime, so the query receives that exact string layout.
            dgv2.DataSource = venda1.LTransfer(Trim(Format(dtpData.Value, "dd/MM/yyyy"))).Tables(0)
            dgv2.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv2.Columns("Nota").Width = 70
            dgv2.Columns("Nume").Width = 40
            dgv2.Columns("unidade").Width = 180
            dgv2.Columns("Data").Width = 80
            dgv2.Columns("Qtd").Width = 50
            dgv2.Columns("St").Width = 30

            ' Columns 0, 1 and 3 to 5 are centred by position. Column 2 is left as is, and in the
            ' report it holds the unit text.
            With dgv2.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv2.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv2.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv2.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv2.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception
        End Try

    End Sub
    Private Sub CarregaGrid3()
        ' This only runs when dgv2 has rows; otherwise dgv3 is cleared. The selected transfer
        ' note's number and destination scope the detail query.
        If dgv2.RowCount - 1 >= 0 Then
            Try
                Dim vendas As New ClnVendas
                With vendas
                    ' Concatenating with " " before Trim turns a DBNull cell into an empty string
                    ' instead of raising.
                    .NumPedido = Trim(dgv2.CurrentRow.Cells(0).Value & " ")
                    .Destino = Trim(dgv2.CurrentRow.Cells(1).Value & " ")
                End With

                ' LTransfDet2 fills dgv3 for the note and destination set above on the same
                ' ClnVendas instance, limited to the chosen date.
                dgv3.DataSource = vendas.LTransfDet2(Trim(Format(dtpData.Value, "dd/MM/yyyy"))).Tables(0)
                dgv3.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
                dgv3.Columns("Barras").Width = 70
                dgv3.Columns("destino").Width = 40
                dgv3.Columns("descricao").Width = 370
                dgv3.Columns("nomefantasia").Width = 150
                dgv3.Columns("Data").Width = 80
                dgv3.Columns("Refer").Width = 80
                dgv3.Columns("Total").Width = 40

                With dgv3.Columns(0)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                End With

                With dgv3.Columns(1)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                End With
                With dgv3.Columns(4)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                End With

                With dgv3.Columns(5)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                End With
                With dgv3.Columns(6)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                End With

            Catch ex As Exception

            End Try
        Else
            dgv3.DataSource = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Loads dgv4 with the per-size lines (qtd01 to qtd10) of the note selected in dgv2, using
    ''' LTransfDet with the same note, destination and date keys that CarregaGrid3 uses.
    ''' </summary>
    Private Sub CarregaGrid4()
        ' With dgv2 empty there is no current row, so dgv4 is cleared and nothing is queried.
        If dgv2.CurrentRow Is Nothing Then
            dgv4.DataSource = Nothing
            Exit Sub
        End If
        Try
            Dim vendas As New ClnVendas
            With vendas
                ' Cell values are assigned as they are, without the Trim and concatenation that
                ' CarregaGrid3 applies.
                .NumPedido = dgv2.CurrentRow.Cells(0).Value
                .Destino = dgv2.CurrentRow.Cells(1).Value
            End With

            dgv4.DataSource = vendas.LTransfDet(Trim(Format(dtpData.Value, "dd/MM/yyyy"))).Tables(0)
            dgv4.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv4.Columns("pedido").Width = 80
            dgv4.Columns("origem").Width = 40
            dgv4.Columns("destino").Width = 40
            dgv4.Columns("descricao").Width = 220
            dgv4.Columns("Data").Width = 80
            dgv4.Columns("Refer").Width = 70

            dgv4.Columns("qtd01").Width = 30
            dgv4.Columns("qtd02").Width = 30
            dgv4.Columns("qtd03").Width = 30
            dgv4.Columns("qtd04").Width = 30
            dgv4.Columns("qtd05").Width = 30
            dgv4.Columns("qtd06").Width = 30
            dgv4.Columns("qtd07").Width = 30
            dgv4.Columns("qtd08").Width = 30
            dgv4.Columns("qtd09").Width = 30
            dgv4.Columns("qtd10").Width = 30

            ' Column 1, column 2 and columns 4 to 15 are centred by position, which covers the
            ' date, reference and ten quantity columns in the order LTransfDet returns them.
            With dgv4.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv4.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            
            With dgv4.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv4.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv4.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv4.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv4.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv4.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv4.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv4.Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv4.Columns(12)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv4.Columns(13)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv4.Columns(14)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv4.Columns(15)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception

        End Try
    End Sub
#End Region

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Recomputes the grand total of the ten quantity cells (indexes 4 to 13) over every dgv row.
    ''' Each cell goes through &amp; "" and Val, so a null or blank cell counts as 0. For example,
    ''' rows with 2 and 3 in two size columns and 1 in another give 6.
    ''' </summary>
    Private Sub EntMercadoria_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        wDados = 0
        lblTot.Text = 0
        While wDados <= dgv.RowCount - 1
            lblTot.Text = Val(lblTot.Text) + Val(dgv.Rows(wDados).Cells(4).Value & "") + Val(dgv.Rows(wDados).Cells(5).Value & "") + Val(dgv.Rows(wDados).Cells(6).Value & "") + Val(dgv.Rows(wDados).Cells(7).Value & "") + Val(dgv.Rows(wDados).Cells(8).Value & "") + Val(dgv.Rows(wDados).Cells(9).Value & "") + Val(dgv.Rows(wDados).Cells(10).Value & "") + Val(dgv.Rows(wDados).Cells(11).Value & "") + Val(dgv.Rows(wDados).Cells(12).Value & "") + Val(dgv.Rows(wDados).Cells(13).Value & "")
            wDados = wDados + 1
        End While
    End Sub

    ''' <summary>
    ''' Grids load in order 1 to 4, so dgv2 is filled before dgv3 and dgv4 read its current row.
    ''' Document, note and cost start at zero.
    ''' </summary>
    Private Sub EntMercadoria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbUnidade.Items.Clear()
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()

        txtDocumento.Text = 0
        txtNota.Text = 0
        txtCusto.Text = 0D

        Dim dr As SqlDataReader
        Dim ClnFilial As New ClnFiliais
        dr = ClnFilial.ListarFiliais("")
        ' Only branches with status "A" are listed. Each entry is the code, three spaces, then the
        ' trade name. btnConfirma_Click later cuts the first three characters back out as the
        ' branch code.
        While dr.Read
            If dr.Item("estatus") = "A" Then
                cmbUnidade.Items.Add(dr.Item("cod_fil") & "   " & dr.Item("nomefantasia"))
            End If
        End While
        dr.Close()
        ' Preselects the first active branch. With no active branch the list is empty, and setting
        ' index 0 throws.
        cmbUnidade.SelectedIndex = 0
    End Sub

    Private Sub btnConfirma_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfirma.Click
        Dim vConfirma As String
        Try
            vConfirma = MessageBox.Show("Confirma o Entrada de Mercadoria na Unidade: " & cmbUnidade.Text & "?", "Entrada do Pedido: " & txtDocumento.Text, MessageBoxButtons.YesNo)
            ' The dialog result is held in a String, so the comparison relies on late-bound
            ' conversion back to the enum's numeric value.
            If vConfirma = DialogResult.Yes Then
                Dim ClnProduto As New ClnProduto
                Dim drProduto As SqlDataReader
                wDados = 0
                ' While typing, txtCusto_KeyPress turns the decimal mark into a comma. Here it is
                ' swapped for a dot before saving, so "12,50" is stored as "12.50".
                txtCusto.Text = Replace(txtCusto.Text, ",", ".")
                While wDados <= dgv.RowCount - 1
                    With ClnProduto
                        ' The branch code is the first three characters of the combo text,
                        ' trimmed. "001   Name" gives "001". A two-character code such as "12 "
                        ' trims to "12".
                        .Desti = Trim(cmbUnidade.Text.Substring(0, 3))
                        .FilialE = Trim(cmbUnidade.Text.Substring(0, 3))
                        .Filial = 0
                        .NumPedido = Trim(txtDocumento.Text)
                        .NumNota = Trim(txtNota.Text)

                        .referencia = Trim(txtReferencia.Text)
                        .Codigo = Trim(dgv.Rows(wDados).Cells(0).Value)
                        ' Codigo and CodigoBar both take cell 0. The Tam fields below receive the
                        ' same quantity cells as the Qtd fields.
                        .CodigoBar = Trim(dgv.Rows(wDados).Cells(0).Value)
                        .Cor = Trim(dgv.Rows(wDados).Cells(2).Value)
                        .Data = dtpData.Text
                        ' Unlike the total handler, these cells are not concatenated with "". A
                        ' null quantity cell therefore fails the conversion and sends control to
                        ' the Catch, after earlier rows have already been processed.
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
                        
                        .Tam01 = Trim(dgv.Rows(wDados).Cells(4).Value)
                        .Tam02 = Trim(dgv.Rows(wDados).Cells(5).Value)
                        .Tam03 = Trim(dgv.Rows(wDados).Cells(6).Value)
                        .Tam04 = Trim(dgv.Rows(wDados).Cells(7).Value)
                        .Tam05 = Trim(dgv.Rows(wDados).Cells(8).Value)
                        .Tam06 = Trim(dgv.Rows(wDados).Cells(9).Value)
                        .Tam07 = Trim(dgv.Rows(wDados).Cells(10).Value)
                        .Tam08 = Trim(dgv.Rows(wDados).Cells(11).Value)
                        .Tam09 = Trim(dgv.Rows(wDados).Cells(12).Value)
                        .Tam10 = Trim(dgv.Rows(wDados).Cells(13).Value)

                        .Usuario = Login.UsernameTextBox.Text
                        .estatus = "A"
                        .Entrega = "/"
                        .Custo = txtCusto.Text
                    End With
                    ' GravMov writes the movement for this row first. The lookup below then
                    ' decides whether the per-unit stock record is updated or created.
                    ClnProduto.GravMov()

                    ' PesqProd3 is keyed on cell 2, the colour column. A hit calls AtuaTEntLoj and
                    ' a miss calls GraProUni. The reader is closed before the next row so a new
                    ' one can be opened.
                    drProduto = ClnProduto.PesqProd3(Trim(dgv.Rows(wDados).Cells(2).Value))
                    If drProduto.Read Then
                        ClnProduto.AtuaTEntLoj()
                    Else
                        ClnProduto.GraProUni()
                    End If
                    drProduto.Close()
                    wDados = wDados + 1
                End While
                MessageBox.Show("Entrada realizada com sucesso.", "Ok", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' After the entries, grids reload from 4 down to 1, so dgv3 and dgv4 are filled
                ' before dgv2 is requeried.
                CarregaGrid4()
                CarregaGrid3()
                CarregaGrid2()
                CarregaGrid()
            Else
                MessageBox.Show("Entrada não realizada..", "CANCELAMENTO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Every failure in this handler, including the branch substring and the row writes,
            ' ends in this single generic message.
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
    End Sub

    Private Sub txtReferencia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReferencia.KeyPress
        ' Enter (character 13) is consumed so it is not passed on as input. The grids are reloaded
        ' and focus stays in the reference box.
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            CarregaGrid()
            CarregaGrid2()
            CarregaGrid3()
            CarregaGrid4()
            txtReferencia.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This runs on every keystroke: three lookups plus four grid reloads. The description, size and
    ''' supplier labels are cleared first. lblFornecedor is set only when the supplier query returns
    ''' rows, so otherwise it stays empty.
    ''' </summary>
    Private Sub txtReferencia_TextChanged(sender As Object, e As System.EventArgs) Handles txtReferencia.TextChanged
        Dim ClnProduto As New ClnProduto
        Dim objFornecedor As clnFornecedor

        Dim dr, drFornec As SqlDataReader
        Dim grade As String = ""
        Dim Fornec As String = ""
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
        lblFornecedor.Text = ""
        ' If no reference matches, grade and Fornec stay empty, and the size and supplier lookups
        ' still run with those empty keys.
        dr = ClnProduto.PesqRef(Trim(txtReferencia.Text))

        If dr.Read Then
            lblDescricao.Text = dr.Item("descricao")
            grade = dr.Item("grade")
            Fornec = dr.Item("fornecedor")
        End If
        dr.Close()

        dr = ClnProduto.PesqGra(Trim(grade))
        If dr.Read Then
            lblGra01.Text = dr.Item("Tam01")
            lblGra02.Text = dr.Item("Tam02")
            lblGra03.Text = dr.Item("Tam03")
            lblGra04.Text = dr.Item("Tam04")
            lblGra05.Text = dr.Item("Tam05")
            lblGra06.Text = dr.Item("Tam06")
            lblGra07.Text = dr.Item("Tam07")
            lblGra08.Text = dr.Item("Tam08")
            lblGra09.Text = dr.Item("Tam09")
            lblGra10.Text = dr.Item("Tam10")
        End If
        dr.Close()

        objFornecedor = New clnFornecedor()
        drFornec = objFornecedor.PesquisaFornec(Trim(Fornec))
        ' Every supplier row overwrites the label, so the last row returned is the one shown.
        While drFornec.Read
            lblFornecedor.Text = drFornec.Item("Razao")
        End While
        drFornec.Close()

        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
    End Sub

    ''' <summary>
    ''' Restricts the cost box to digits, backspace and a single decimal comma. Typing "." is turned
    ''' into ",", so "12.5" appears as "12,5". A second comma is rejected because InStr finds one
    ''' already in the text. Rejected keys are overwritten through KeyChar.
    ''' </summary>
    Private Sub txtCusto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCusto.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = "," And InStr(txtCusto.Text, ",") <> 0 Then
            e.KeyChar = ""
        Else
            If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> Chr(8) And Not e.KeyChar = "," Then
                e.KeyChar = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the cursor and page, attaches a fresh portrait PrintDocument to the preview dialog
    ''' and shows it. Showing the preview raises BeginPrint and then PrintPage until HasMorePages is
    ''' False.
    ''' </summary>
    Private Sub btnImpRel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImpRel.Click
        wDados = 0
        paginaAtual = 1

        Me.m_PrintDocument = New PrintDocument
        PrintPreviewDialog1.Text = "Vizualizando Impressão"
        m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False

        PrintPreviewDialog1.Document() = m_PrintDocument
        PrintPreviewDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Printing from the preview window renders the document again. Resetting here lets that second
    ''' pass start from the first dgv2 row instead of from where the preview stopped.
    ''' </summary>
    Private Sub m_PrintDocument_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles m_PrintDocument.BeginPrint
        wDados = 0
        paginaAtual = 1
    End Sub

    ''' <summary>
    ''' Draws one report page of dgv2 transfer notes: a title and the user name at the top, a rule
    ''' at y 100, then rows from y 130. Each row uses 40 units, 20 for its text and 20 after its
    ''' separator line.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        Dim lineStart As Single
        Dim lineAtual As Single
        Dim lineEnd As Single
        Dim lineBot As Single
        Dim stringH As Single = 0
        Dim cont As Integer = 0
        Dim contador As Integer = 0
        Dim grafico As Integer = 0
        Dim pen As System.Drawing.Pen
        Dim wFontTitulo As System.Drawing.Font
        Dim wFontTitulo2 As System.Drawing.Font
        Dim wFontTitulo3 As System.Drawing.Font
        Dim wFontSubTit As System.Drawing.Font

        lineStart = e.MarginBounds.Left
        lineAtual = e.MarginBounds.Top + 100
        lineEnd = e.MarginBounds.Right
        lineBot = e.MarginBounds.Bottom

        pen = New System.Drawing.Pen(System.Drawing.Color.Black, 1.0F)

        ' The left edge is fixed at 20 regardless of the page margin, and every column offset
        ' below is measured from it.
        lineStart = 20
        wFontTitulo = New System.Drawing.Font("Verdana", 10, FontStyle.Bold)
        wFontTitulo2 = New System.Drawing.Font("Verdana", 15, FontStyle.Bold)
        wFontTitulo3 = New System.Drawing.Font("Verdana", 12, FontStyle.Bold)
        wFontSubTit = New System.Drawing.Font("Verdana", 9)

        Dim wFontProduto As System.Drawing.Font
        wFontProduto = New System.Drawing.Font("Verdana", 10)

        cont = 0
        contador = 0

        e.Graphics.DrawString("Relatório de Movimentação de Mercadorias", wFontTitulo3, System.Drawing.Brushes.Black, lineStart + 80, 35, New System.Drawing.StringFormat)
        e.Graphics.DrawString("Usuario.:", wFontSubTit, Brushes.Blue, lineStart + 510, 25, New StringFormat)
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, wFontSubTit, Brushes.Blue, lineStart + 590, 25, New StringFormat)
        e.Graphics.DrawLine(pen, lineStart, 100, lineEnd, 100)

        lineAtual = 130

        If paginaAtual = 1 Then wDados = 0
        ' A row is drawn only while its text line fits above the bottom margin. For example, if
        ' MarginBounds.Bottom is 1000, rows start at 130 + 40n and n runs 0 to 21, so 22 rows fit
        ' on the page.
        While wDados <= dgv2.RowCount - 1 AndAlso lineAtual + 20 <= lineBot
            contador = 0
            e.Graphics.DrawString(dgv2.Rows(wDados).Cells(0).Value, wFontSubTit, Brushes.Black, lineStart, lineAtual, New System.Drawing.StringFormat)
            e.Graphics.DrawString(dgv2.Rows(wDados).Cells(2).Value, wFontSubTit, Brushes.Black, lineStart + 100, lineAtual, New System.Drawing.StringFormat)
            e.Graphics.DrawString(dgv2.Rows(wDados).Cells(3).Value, wFontSubTit, Brushes.Black, lineStart + 350, lineAtual, New System.Drawing.StringFormat)
            e.Graphics.DrawString(dgv2.Rows(wDados).Cells(4).Value, wFontSubTit, Brushes.Black, lineStart + 550, lineAtual, New System.Drawing.StringFormat)
            ' The status cell (index 5) equal to "/" prints as confirmed. Any other value prints
            ' as not confirmed.
            If dgv2.Rows(wDados).Cells(5).Value = "/" Then
                e.Graphics.DrawString("* Confirmado *", wFontSubTit, Brushes.Black, lineStart + 600, lineAtual, New System.Drawing.StringFormat)
            Else
                e.Graphics.DrawString("Não Confirmado", wFontSubTit, Brushes.Black, lineStart + 600, lineAtual, New System.Drawing.StringFormat)
            End If
            lineAtual = lineAtual + 20
            wLinhas = wLinhas + 1
            e.Graphics.DrawLine(pen, lineStart, lineAtual, lineEnd, lineAtual)
            lineAtual = lineAtual + 20
            cont = cont + 1
            wDados = wDados + 1
        End While

        ' The logo is drawn only when the file exists under the application's fotos folder. Using
        ' disposes the image after each page.
        If System.IO.File.Exists(Application.StartupPath & "\fotos\logo.jpg") Then
            Using logo As Image = Image.FromFile(Application.StartupPath & "\fotos\logo.jpg")
                e.Graphics.DrawImage(logo, 20, 10)
            End Using
        End If

        e.Graphics.DrawLine(pen, lineStart, lineBot, lineEnd, lineBot)
        e.Graphics.DrawString("Sistemas Modelo - suporte@sistemas-modelo.example", wFontSubTit, Brushes.Black, lineStart, lineBot, New StringFormat)
        cont = cont + wFontProduto.GetHeight(e.Graphics)
        cont = cont + 1
        ' The page number is drawn before paginaAtual advances, so the first page shows 1.
        e.Graphics.DrawString("Pg : " & paginaAtual, wFontSubTit, Brushes.Black, lineEnd - 50, lineBot, New System.Drawing.StringFormat)
        paginaAtual = paginaAtual + 1
        pen.Dispose()
        wFontTitulo.Dispose()
        wFontTitulo2.Dispose()
        wFontTitulo3.Dispose()
        wFontSubTit.Dispose()
        wFontProduto.Dispose()
        ' The report continues on another page while dgv2 rows remain to be drawn.
        e.HasMorePages = wDados <= dgv2.RowCount - 1
    End Sub

    ''' <summary>
    ''' Rebuilds the total from the ten quantity cells (indexes 4 to 13) on every edit and prefixes
    ''' the label with "Total: ". Cell values are added directly rather than through Val as in the
    ''' form KeyPress handler.
    ''' </summary>
    Private Sub dgv_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellValueChanged
        wDados = 0
        lblTot.Text = 0
        While wDados <= dgv.RowCount - 1
            lblTot.Text = lblTot.Text + dgv.Rows(wDados).Cells(4).Value + dgv.Rows(wDados).Cells(5).Value + dgv.Rows(wDados).Cells(6).Value + dgv.Rows(wDados).Cells(7).Value + dgv.Rows(wDados).Cells(8).Value + dgv.Rows(wDados).Cells(9).Value + dgv.Rows(wDados).Cells(10).Value + dgv.Rows(wDados).Cells(11).Value + dgv.Rows(wDados).Cells(12).Value + dgv.Rows(wDados).Cells(13).Value
            wDados = wDados + 1
        End While
        lblTot.Text = "Total: " & lblTot.Text
    End Sub

    ''' <summary>
    ''' A new date only changes the transfer list and its details. dgv depends on the reference
    ''' alone and is not reloaded.
    ''' </summary>
    Private Sub dtpData_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpData.ValueChanged
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
    End Sub

    ''' <summary>
    ''' Clicking dgv2 changes its current row, so both detail grids are requeried for the newly
    ''' selected note.
    ''' </summary>
    Private Sub dgv2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv2.Click
        CarregaGrid3()
        CarregaGrid4()
    End Sub

    ''' <summary>
    ''' Marks the note in dgv2's current row as checked by passing its destination (cell 1), note
    ''' number (cell 0) and date (cell 3) to ConferidoEntrada. With no current row, building the
    ''' prompt throws and only the generic message appears.
    ''' </summary>
    Private Sub btnConferido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferido.Click
        Dim vConfirma As Double
        Try
            vConfirma = MessageBox.Show("Confirma Conferência da Nota: " & dgv2.CurrentRow.Cells(0).Value & "?", "C O N F E R Ê N C I A", MessageBoxButtons.YesNo)

            If vConfirma = DialogResult.Yes Then
                Dim ClnVendas As New ClnVendas
                With ClnVendas
                    .Destino = Trim(dgv2.CurrentRow.Cells(1).Value)
                    .NumPedido = Trim(dgv2.CurrentRow.Cells(0).Value)
                    .Data = dgv2.CurrentRow.Cells(3).Value
                End With
                ClnVendas.ConferidoEntrada()
                MessageBox.Show("* * Conferido * *", "Ok", MessageBoxButtons.OK, MessageBoxIcon.Information)
                CarregaGrid4()
                CarregaGrid3()
                CarregaGrid2()
                CarregaGrid()
            End If
        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
    End Sub
End Class
