' Refreshes the store statistics shown on the Estatisticas form and recomputes values derived from
' its grids. A chkUnidade click runs the full pipeline: CarregaGrid, CarregaGrid2 and
' CarregaGrid5; then CarregaGrid4, 7, 8 and 9; then row totals, the size labels for the selected
' product's grade, selecting the matching dgvRankFor row, and the daily averages. A dgvELojas
' click repeats only the second half, without the supplier search. A dgvRankFor click only
' recomputes the averages, and a dgvGPreco click reloads CarregaGrid11. All handlers share the
' form fields wdados (loop counter) and cGra (the grade code read for the product).
Option Explicit On
Imports System.Data.SqlClient

Partial Public Class Estatisticas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads four grids and rebuilds the derived totals and size labels for the product currently
    ''' selected in dgvProdutos. It does not redo the dgvRankFor search or the averages, so those
    ''' labels keep their previous values.
    ''' </summary>
    Private Sub dgvELojas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvELojas.Click

        CarregaGrid4()
        CarregaGrid7()
        CarregaGrid8()
        CarregaGrid9()

        wdados = 0
        ' Column 12 of each row receives the sum of columns 2 to 11. For example, values 3, 0, 5
        ' and zeros elsewhere give 8. The loop runs zero times when the grid is empty.
        For wdados = 0 To dgvVenda.RowCount - 1
            Me.dgvVenda.Rows(wdados).Cells(12).Value = dgvVenda.Rows(wdados).Cells(2).Value + dgvVenda.Rows(wdados).Cells(3).Value + dgvVenda.Rows(wdados).Cells(4).Value + dgvVenda.Rows(wdados).Cells(5).Value + dgvVenda.Rows(wdados).Cells(6).Value + dgvVenda.Rows(wdados).Cells(7).Value + dgvVenda.Rows(wdados).Cells(8).Value + dgvVenda.Rows(wdados).Cells(9).Value + dgvVenda.Rows(wdados).Cells(10).Value + dgvVenda.Rows(wdados).Cells(11).Value
            Me.dgvVenda.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next


        '--------------------------
        wdados = 0
        ' Same layout as dgvVenda: columns 2 to 11 are summed into column 12, which is painted
        ' gold.
        For wdados = 0 To dgvVendaG.RowCount - 1
            Me.dgvVendaG.Rows(wdados).Cells(12).Value = dgvVendaG.Rows(wdados).Cells(2).Value + dgvVendaG.Rows(wdados).Cells(3).Value + dgvVendaG.Rows(wdados).Cells(4).Value + dgvVendaG.Rows(wdados).Cells(5).Value + dgvVendaG.Rows(wdados).Cells(6).Value + dgvVendaG.Rows(wdados).Cells(7).Value + dgvVendaG.Rows(wdados).Cells(8).Value + dgvVendaG.Rows(wdados).Cells(9).Value + dgvVendaG.Rows(wdados).Cells(10).Value + dgvVendaG.Rows(wdados).Cells(11).Value
            Me.dgvVendaG.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next
        '--

        wdados = 0
        ' This grid is shifted one column to the left. Columns 1 to 10 are summed into column 11,
        ' which is highlighted in lavender instead of gold.
        For wdados = 0 To dgvEGeralCor.RowCount - 1
            Me.dgvEGeralCor.Rows(wdados).Cells(11).Value = dgvEGeralCor.Rows(wdados).Cells(1).Value + dgvEGeralCor.Rows(wdados).Cells(2).Value + dgvEGeralCor.Rows(wdados).Cells(3).Value + dgvEGeralCor.Rows(wdados).Cells(4).Value + dgvEGeralCor.Rows(wdados).Cells(5).Value + dgvEGeralCor.Rows(wdados).Cells(6).Value + dgvEGeralCor.Rows(wdados).Cells(7).Value + dgvEGeralCor.Rows(wdados).Cells(8).Value + dgvEGeralCor.Rows(wdados).Cells(9).Value + dgvEGeralCor.Rows(wdados).Cells(10).Value
            Me.dgvEGeralCor.Rows(wdados).Cells(11).Style.BackColor = Color.Lavender
        Next


        '-----------------
        Try
            Dim dc As New ClnProduto
            ' The product is looked up by the code in column 0 of the current row. If that fails,
            ' the Catch clears the size labels.
            Using dr As SqlDataReader = dc.Pesqui(Me.dgvProdutos.CurrentRow.Cells(0).Value)
            ' Only the first product row is used. If the lookup returns no row, the labels are not
            ' touched and keep whatever the previous selection left in them.
            If dr.Read Then
                ' The grade code is kept in the form field cGra, so other code on the form can see
                ' the grade that was loaded last.
                Me.cGra = dr("grade")
                Using drg As SqlDataReader = dc.ListarGrade(Me.cGra)
                ' Each grade row overwrites all the labels, so if ListarGrade returns several
                ' rows, the last one is what stays on screen.
                While drg.Read
                    'Labels para sortPreco
                    Label45.Text = drg("tam01")
                    Label44.Text = drg("tam02")
                    Label43.Text = drg("tam03")
                    Label42.Text = drg("tam04")
                    Label41.Text = drg("tam05")
                    Label40.Text = drg("tam06")
                    Label39.Text = drg("tam07")
                    Label38.Text = drg("tam08")
                    Label37.Text = drg("tam09")
                    Label35.Text = drg("tam10")

                    'Labels para Grade Estocada
                    lblT01.Text = Label45.Text
                    ' lblT01 to lblT10 are copied from the ten labels just filled, which map tam01
                    ' to tam10 onto Label45 down to Label35, skipping Label36. The labels must
                    ' therefore be filled before these copies run.
                    lblT02.Text = Label44.Text
                    lblT03.Text = Label43.Text
                    lblT04.Text = Label42.Text
                    lblT05.Text = Label41.Text
                    lblT06.Text = Label40.Text
                    lblT07.Text = Label39.Text
                    lblT08.Text = Label38.Text
                    lblT09.Text = Label37.Text
                    lblT10.Text = Label35.Text
                    'Labels para Grade Estocada
                    lblT11.Text = Label45.Text
                    ' The second set, lblT11 to lblT20, repeats the same ten sizes in the same
                    ' order, so both stock blocks show identical headers.
                    lblT12.Text = Label44.Text
                    lblT13.Text = Label43.Text
                    lblT14.Text = Label42.Text
                    lblT15.Text = Label41.Text
                    lblT16.Text = Label40.Text
                    lblT17.Text = Label39.Text
                    lblT18.Text = Label38.Text
                    lblT19.Text = Label37.Text
                    lblT20.Text = Label35.Text
                End While
                End Using
            End If
            End Using
        Catch ex As Exception
            ' Any exception clears all thirty labels, including the NullReferenceException raised
            ' when dgvProdutos has no current row. This keeps stale sizes from a previous product
            ' off the screen.
            For Each lbl As System.Windows.Forms.Control In New System.Windows.Forms.Control() {Label45, Label44, Label43, Label42, Label41, Label40, Label39, Label38, Label37, Label35, lblT01, lblT02, lblT03, lblT04, lblT05, lblT06, lblT07, lblT08, lblT09, lblT10, lblT11, lblT12, lblT13, lblT14, lblT15, lblT16, lblT17, lblT18, lblT19, lblT20}
                lbl.Text = ""
            Next
        End Try
    End Sub

    Private Sub picFoto_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFoto.MouseHover

        ' ShowDialog opens FotoProduto modally, so this handler does not return until that window
        ' is closed.
        FotoProduto.ShowDialog()

    End Sub

    Private Sub dgvRankFor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvRankFor.Click
        'Uso de datas para determinar a média de vendas para caldular tempo de estoque total.

        Try
            '+ 1 para garantir o dia da compra inicial.
            lblMedPec.Text = Format(Convert.ToDouble(dgvProdutos.CurrentRow.Cells(3).Value / (DateDiff(DateInterval.Day, dtpData.Value, dtpData2.Value) + 1)), "##,##0.00")
            ' Daily movement uses column 2 of the selected dgvRankFor row and the same inclusive
            ' day count. For a 30-day span, DateDiff gives 29, the divisor is 30, and 90 pieces
            ' becomes 3,00.
            lblMovPcDia.Text = Format(Convert.ToDouble(dgvRankFor.CurrentRow.Cells(2).Value / (DateDiff(DateInterval.Day, dtpData.Value, dtpData2.Value) + 1)), "##,##0.00")
            ' Stock duration divides column 3 by the text of lblMovPcDia. That text is converted
            ' back to a number, so the rounded two-decimal value is what gets used: 60 / 3,00
            ' gives 20, shown as "Est. para 20 Dias".
            lblEstPara.Text = "Est. para " & Format(Convert.ToDouble(dgvRankFor.CurrentRow.Cells(3).Value / lblMovPcDia.Text), "##,##0") & " Dias"
        Catch ex As Exception

            ' If any of the three calculations throws, all three labels are blanked together
            ' rather than leaving some of them partly updated.
            lblMedPec.Text = ""
            lblMovPcDia.Text = ""
            lblEstPara.Text = ""

        End Try

    End Sub

    Private Sub dgvGPreco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvGPreco.Click
        ' A click anywhere on dgvGPreco reloads CarregaGrid11. It does not check which cell was
        ' clicked.
        CarregaGrid11()
    End Sub

    Private Sub btnExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportar.Click

    End Sub

    ''' <summary>
    ''' Runs the full refresh for the period between dtpData and dtpData2. The order matters: the
    ''' last steps read CurrentRow from grids filled or positioned by the earlier ones.
    ''' </summary>
    Private Sub chkUnidade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnidade.Click

        ' The period text uses the pickers' displayed Text, so it follows their display format.
        Label1.Text = "Periodo apurado de: " & Me.dtpData.Text & " a " & Me.dtpData2.Text

        'Exibe o progresso da carga
        ProgressBar1.Value = 0
        CarregaGrid()
        ' The progress bar is stepped after each of the first three loads and ends at 4 before the
        ' colour grids are loaded.
        ProgressBar1.Value = 1
        CarregaGrid2()
        ProgressBar1.Value = 2
        CarregaGrid5()
        ProgressBar1.Value = 3
        ProgressBar1.Value = 4

        '----------Carrega as cores para a grid EM CADA GRID
        CarregaGrid4()
        CarregaGrid7()
        CarregaGrid8()
        CarregaGrid9()

        wdados = 0
        For wdados = 0 To dgvVenda.RowCount - 1
            Me.dgvVenda.Rows(wdados).Cells(12).Value = dgvVenda.Rows(wdados).Cells(2).Value + dgvVenda.Rows(wdados).Cells(3).Value + dgvVenda.Rows(wdados).Cells(4).Value + dgvVenda.Rows(wdados).Cells(5).Value + dgvVenda.Rows(wdados).Cells(6).Value + dgvVenda.Rows(wdados).Cells(7).Value + dgvVenda.Rows(wdados).Cells(8).Value + dgvVenda.Rows(wdados).Cells(9).Value + dgvVenda.Rows(wdados).Cells(10).Value + dgvVenda.Rows(wdados).Cells(11).Value
            Me.dgvVenda.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next


        '--------------------------
        wdados = 0
        For wdados = 0 To dgvVendaG.RowCount - 1
            Me.dgvVendaG.Rows(wdados).Cells(12).Value = dgvVendaG.Rows(wdados).Cells(2).Value + dgvVendaG.Rows(wdados).Cells(3).Value + dgvVendaG.Rows(wdados).Cells(4).Value + dgvVendaG.Rows(wdados).Cells(5).Value + dgvVendaG.Rows(wdados).Cells(6).Value + dgvVendaG.Rows(wdados).Cells(7).Value + dgvVendaG.Rows(wdados).Cells(8).Value + dgvVendaG.Rows(wdados).Cells(9).Value + dgvVendaG.Rows(wdados).Cells(10).Value + dgvVendaG.Rows(wdados).Cells(11).Value
            Me.dgvVendaG.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next
        '--

        wdados = 0
        For wdados = 0 To dgvEGeralCor.RowCount - 1
            Me.dgvEGeralCor.Rows(wdados).Cells(11).Value = dgvEGeralCor.Rows(wdados).Cells(1).Value + dgvEGeralCor.Rows(wdados).Cells(2).Value + dgvEGeralCor.Rows(wdados).Cells(3).Value + dgvEGeralCor.Rows(wdados).Cells(4).Value + dgvEGeralCor.Rows(wdados).Cells(5).Value + dgvEGeralCor.Rows(wdados).Cells(6).Value + dgvEGeralCor.Rows(wdados).Cells(7).Value + dgvEGeralCor.Rows(wdados).Cells(8).Value + dgvEGeralCor.Rows(wdados).Cells(9).Value + dgvEGeralCor.Rows(wdados).Cells(10).Value
            Me.dgvEGeralCor.Rows(wdados).Cells(11).Style.BackColor = Color.Lavender
        Next


        '-----------------
        Try
            ' Unlike the dgvELojas handler, this Catch is empty, so a failed lookup leaves all
            ' size labels showing the previous product's values.
            Dim dc As New ClnProduto
            Using dr As SqlDataReader = dc.Pesqui(Me.dgvProdutos.CurrentRow.Cells(0).Value)
            If dr.Read Then
                Me.cGra = dr("grade")
                Using drg As SqlDataReader = dc.ListarGrade(Me.cGra)
                While drg.Read
                    ' This path also fills Label19 down to Label9 (skipping Label16) with tam01 to
                    ' tam10. These labels are not updated on a dgvELojas click.
                    Label19.Text = drg("tam01")
                    Label18.Text = drg("tam02")
                    Label17.Text = drg("tam03")
                    Label15.Text = drg("tam04")
                    Label14.Text = drg("tam05")
                    Label13.Text = drg("tam06")
                    Label12.Text = drg("tam07")
                    Label11.Text = drg("tam08")
                    Label10.Text = drg("tam09")
                    Label9.Text = drg("tam10")
                    'Labels para sortPreco
                    Label45.Text = drg("tam01")
                    Label44.Text = drg("tam02")
                    Label43.Text = drg("tam03")
                    Label42.Text = drg("tam04")
                    Label41.Text = drg("tam05")
                    Label40.Text = drg("tam06")
                    Label39.Text = drg("tam07")
                    Label38.Text = drg("tam08")
                    Label37.Text = drg("tam09")
                    Label35.Text = drg("tam10")

                    'Labels para Grade Estocada
                    lblT01.Text = Label45.Text
                    lblT02.Text = Label44.Text
                    lblT03.Text = Label43.Text
                    lblT04.Text = Label42.Text
                    lblT05.Text = Label41.Text
                    lblT06.Text = Label40.Text
                    lblT07.Text = Label39.Text
                    lblT08.Text = Label38.Text
                    lblT09.Text = Label37.Text
                    lblT10.Text = Label35.Text
                    'Labels para Grade Estocada
                    lblT11.Text = Label45.Text
                    lblT12.Text = Label44.Text
                    lblT13.Text = Label43.Text
                    lblT14.Text = Label42.Text
                    lblT15.Text = Label41.Text
                    lblT16.Text = Label40.Text
                    lblT17.Text = Label39.Text
                    lblT18.Text = Label38.Text
                    lblT19.Text = Label37.Text
                    lblT20.Text = Label35.Text
                End While
                End Using
            End If
            End Using
        Catch ex As Exception
        End Try

        'Executa a pesquisa de fornecedor
        '*== Pesquisar código do fornecedor para colocar a cor
        wdados = 0
        ' Linear search for the first dgvRankFor row whose column 0 equals column 9 of the
        ' selected product. It is skipped when dgvProdutos has no current row.
        While dgvProdutos.CurrentRow IsNot Nothing AndAlso wdados <= dgvRankFor.RowCount - 1
            If dgvRankFor.Rows(wdados).Cells(0).Value = dgvProdutos.CurrentRow.Cells(9).Value Then
                ' Moving CurrentCell changes dgvRankFor.CurrentRow, which the averages below read.
                ' If no row matches, the previously current supplier row is used instead.
                dgvRankFor.CurrentCell = dgvRankFor.Item(0, wdados)
                ' Setting wdados to RowCount makes the following increment push it past the last
                ' index, so the While ends right after the first match.
                wdados = dgvRankFor.RowCount
            End If
            wdados = wdados + 1
        End While
        '*===
        'Calcula média / pç por dia

        Try
            '+ 1 para garantir o dia da compra inicial.
            lblMedPec.Text = Format(Convert.ToDouble(dgvProdutos.CurrentRow.Cells(3).Value / (DateDiff(DateInterval.Day, dtpData.Value, dtpData2.Value) + 1)), "##,##0.00")
            ' These are the same formulas as in dgvRankFor_Click, evaluated after the search so
            ' they use the supplier row it selected. Any failure blanks all three labels.
            lblMovPcDia.Text = Format(Convert.ToDouble(dgvRankFor.CurrentRow.Cells(2).Value / (DateDiff(DateInterval.Day, dtpData.Value, dtpData2.Value) + 1)), "##,##0.00")
            lblEstPara.Text = "Est. para " & Format(Convert.ToDouble(dgvRankFor.CurrentRow.Cells(3).Value / lblMovPcDia.Text), "##,##0") & " Dias"
        Catch ex As Exception

            lblMedPec.Text = ""
            lblMovPcDia.Text = ""
            lblEstPara.Text = ""

        End Try


    End Sub

End Class
