' Part of a statistics form that refreshes grids and labels for the date range in dtpData and
' dtpData2. btnAtualizar_Click drives the refresh. It calls the CarregaGrid routines in a fixed
' order while stepping ProgressBar1 from 0 to 4, then recomputes the total columns of three grids.
' It then loads the size captions for the product selected in dgvProdutos and derives daily
' averages and a stock-coverage figure. Several routines read the current rows of dgvELojas,
' dgvProdutos, dgvRankFor and dgvGPreco, so their results depend on what is selected when they
' run. The form field wdados is reused as the loop index for every totals loop and for the
' supplier search.
Partial Public Class Estatisticas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This fills dgvVenda with sales by size for the selected product at the selected store. It
    ''' needs a current row in both dgvELojas and dgvProdutos. Any exception is shown, which
    ''' leaves the grid empty or only partly formatted.
    ''' </summary>
    Private Sub CarregaGrid8()
        Try
            dgvVenda.DataSource = Nothing
            Dim objProduto As New ClnProduto
            With objProduto
                ' The store code comes from column 7 of the selected store row. If no store row is
                ' current, CurrentRow is Nothing, and the exception goes to the handler below.
                .Filial = dgvELojas.CurrentRow.Cells(7).Value
                .DataIni = dtpData.Text
                .DataFin = dtpData2.Text
                ' Tipo depends on how old the start date is. A start more than 40 days before now
                ' gives "G", and anything more recent gives "M". For example, a start 55 days back
                ' gives "G" and a start 10 days back gives "M". CDate parses the picker text with
                ' the current culture.
                If CDate(dtpData.Text) < Date.Now.AddDays(-40) Then
                    .Tipo = "G"
                Else
                    .Tipo = "M"
                End If
            End With
            ' The product code comes from column 0 of the selected product row, and the first
            ' table of the result is bound. The named columns below must exist in that table, or
            ' Columns(name) returns Nothing and the width assignment throws part way through
            ' formatting.
            dgvVenda.DataSource = objProduto.DetVenLoja(CStr(dgvProdutos.CurrentRow.Cells(0).Value)).Tables(0)
            dgvVenda.AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            dgvVenda.Columns("Descricao").Width = 70
            dgvVenda.Columns("Ult_Entrada").Width = 60
            dgvVenda.Columns("q01").Width = 30
            dgvVenda.Columns("q02").Width = 30
            dgvVenda.Columns("q03").Width = 30
            dgvVenda.Columns("q04").Width = 30
            dgvVenda.Columns("q05").Width = 30
            dgvVenda.Columns("q06").Width = 30
            dgvVenda.Columns("q07").Width = 30
            dgvVenda.Columns("q08").Width = 30
            dgvVenda.Columns("q09").Width = 30
            dgvVenda.Columns("q10").Width = 30
            dgvVenda.Columns("Tot").Width = 30
            ' Alignment is set by position, not by name. Column 0 is left-aligned and columns 1
            ' through 12 are centred, so the table needs at least 13 columns. The totals loop in
            ' btnAtualizar_Click also uses these positions, summing cells 2 to 11 into cell 12.
            With dgvVenda.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
            End With
            With dgvVenda.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(12)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception
            ' The message appears only when both selections exist. With no store or no product
            ' selected, the failure is silent.
            If dgvELojas.CurrentRow IsNot Nothing AndAlso dgvProdutos.CurrentRow IsNot Nothing Then MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Works like CarregaGrid8 but sets no store filter, calls DetVenGeral, and fills dgvVendaG. It
    ''' uses the same column layout, so the same positional totals loop applies to it.
    ''' </summary>
    Private Sub CarregaGrid9()
        Try
            dgvVendaG.DataSource = Nothing
            Dim objProduto As New ClnProduto
            With objProduto
                .DataIni = dtpData.Text
                .DataFin = dtpData2.Text
                ' Uses the same 40-day rule as CarregaGrid8, so both grids get the same Tipo for a
                ' given start date.
                If CDate(dtpData.Text) < Date.Now.AddDays(-40) Then
                    .Tipo = "G"
                Else
                    .Tipo = "M"
                End If
            End With
            dgvVendaG.DataSource = objProduto.DetVenGeral(CStr(dgvProdutos.CurrentRow.Cells(0).Value)).Tables(0)
            dgvVendaG.AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            dgvVendaG.Columns("Descricao").Width = 70
            dgvVendaG.Columns("Ult_Entrada").Width = 60
            dgvVendaG.Columns("q01").Width = 30
            dgvVendaG.Columns("q02").Width = 30
            dgvVendaG.Columns("q03").Width = 30
            dgvVendaG.Columns("q04").Width = 30
            dgvVendaG.Columns("q05").Width = 30
            dgvVendaG.Columns("q06").Width = 30
            dgvVendaG.Columns("q07").Width = 30
            dgvVendaG.Columns("q08").Width = 30
            dgvVendaG.Columns("q09").Width = 30
            dgvVendaG.Columns("q10").Width = 30
            dgvVendaG.Columns("Tot").Width = 30
            With dgvVendaG.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
            End With
            With dgvVendaG.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVendaG.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVendaG.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVendaG.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVendaG.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVendaG.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVendaG.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVendaG.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVendaG.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVendaG.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVendaG.Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVendaG.Columns(12)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception
            ' Only the product selection is checked here, because this grid does not depend on a
            ' store.
            If dgvProdutos.CurrentRow IsNot Nothing Then MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills dgvGPreco from ListaGPreco, called with an empty argument. Any exception is swallowed,
    ''' leaving the grid in whatever state it reached.
    ''' </summary>
    Private Sub CarregaGrid10()
        Try
            Dim objgras As New ClnVendas
            dgvGPreco.DataSource = objgras.ListaGPreco("").Tables(0)
            dgvGPreco.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            ' "C2" formats Valor as currency with two decimals in the current culture.
            dgvGPreco.Columns("Valor").DefaultCellStyle.Format = "C2"

            dgvGPreco.Columns("Valor").Width = 70
            dgvGPreco.Columns("Qtd").Width = 50
            ' Column 0 is right-aligned and column 1 is centred, by position. These style settings
            ' assume the returned table puts its columns in that order.
            With dgvGPreco.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvGPreco.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the detail for the price row currently selected in dgvGPreco, so it must run after
    ''' CarregaGrid10 has bound that grid. With no current row, the exception is swallowed and
    ''' dgvGDetPreco is left as it was.
    ''' </summary>
    Private Sub CarregaGrid11()
        Try
            Dim objgras As New ClnVendas
            ' Column 0 of the selected price row is turned into text, with commas replaced by dots
            ' before it is passed on. For example, "12,50" becomes "12.50".
            dgvGDetPreco.DataSource = objgras.ListaGDetPreco(CStr(dgvGPreco.CurrentRow.Cells(0).Value).Replace(",", ".")).Tables(0)
            dgvGDetPreco.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgvGDetPreco.Columns("Valor").DefaultCellStyle.Format = "C2"

            dgvGDetPreco.Columns("Valor").Width = 70
            dgvGDetPreco.Columns("Barras").Width = 60
            dgvGDetPreco.Columns("Unidade").Width = 160
            dgvGDetPreco.Columns("Qtd").Width = 60

            With dgvGDetPreco.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            ' Only columns 0 and 2 get an explicit alignment here. Column 1 keeps the grid
            ' default.
            With dgvGDetPreco.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Estatisticas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ProgressBar1.Minimum = 0
        ' The range 0 to 4 matches the five progress values set in btnAtualizar_Click.
        ProgressBar1.Maximum = 4
        ProgressBar1.Step = 1
        cmbPesquisa.SelectedIndex = 0

        ' The order matters. CarregaGrid11 reads dgvGPreco.CurrentRow, which exists only after
        ' CarregaGrid10 has bound rows to that grid.
        CarregaGrid10()
        CarregaGrid11()

    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
    Private Sub picFoto_DoubleClick(sender As Object, e As EventArgs) Handles picFoto.DoubleClick
        ' The photo name is column 10 of the selected product, trimmed, plus ".jpg". For example,
        ' "ABC " gives "ABC.jpg" under Login.wLocalFPro & "\FotoPro\". Both form-level fields are
        ' set before CopiarFoto is shown modally.
        wArquivo = Trim(dgvProdutos.CurrentRow.Cells(10).Value) & ".jpg"
        wCaminhoFoto = Login.wLocalFPro & "\FotoPro\" & wArquivo
        CopiarFoto.ShowDialog()
    End Sub

    Private Sub btnAtualizar_Click(sender As Object, e As EventArgs) Handles btnAtualizar.Click
        ' The caption records the period used, taken from the same picker texts the loads read.
        Label1.Text = "Periodo apurado de: " & dtpData.Text & " a " & dtpData2.Text
        ' The bar advances once after each of the first four loads. CarregaGrid4, 7, 8 and 9 run
        ' after the bar has reached its maximum.
        ProgressBar1.Value = 0
        CarregaGrid()
        ProgressBar1.Value = 1
        CarregaGrid2()
        ProgressBar1.Value = 2
        CarregaGrid5()
        ProgressBar1.Value = 3
        CarregaGrid3()
        ProgressBar1.Value = 4
        CarregaGrid4()
        CarregaGrid7()
        ' CarregaGrid8 and CarregaGrid9 read the store and product selections as they stand at
        ' this point in the sequence.
        CarregaGrid8()
        CarregaGrid9()

        wdados = 0
        ' For each row, cell 12 is replaced by the sum of cells 2 through 11, overwriting the Tot
        ' value from the query. For example, sizes 1, 0, 2 and zeros elsewhere give 3. The cell is
        ' then highlighted in gold.
        For wdados = 0 To dgvVenda.RowCount - 1
            dgvVenda.Rows(wdados).Cells(12).Value = dgvVenda.Rows(wdados).Cells(2).Value + dgvVenda.Rows(wdados).Cells(3).Value + dgvVenda.Rows(wdados).Cells(4).Value + dgvVenda.Rows(wdados).Cells(5).Value + dgvVenda.Rows(wdados).Cells(6).Value + dgvVenda.Rows(wdados).Cells(7).Value + dgvVenda.Rows(wdados).Cells(8).Value + dgvVenda.Rows(wdados).Cells(9).Value + dgvVenda.Rows(wdados).Cells(10).Value + dgvVenda.Rows(wdados).Cells(11).Value
            dgvVenda.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next

        wdados = 0
        ' Applies the same positional sum to dgvVendaG: cells 2 to 11 into cell 12.
        For wdados = 0 To dgvVendaG.RowCount - 1
            dgvVendaG.Rows(wdados).Cells(12).Value = dgvVendaG.Rows(wdados).Cells(2).Value + dgvVendaG.Rows(wdados).Cells(3).Value + dgvVendaG.Rows(wdados).Cells(4).Value + dgvVendaG.Rows(wdados).Cells(5).Value + dgvVendaG.Rows(wdados).Cells(6).Value + dgvVendaG.Rows(wdados).Cells(7).Value + dgvVendaG.Rows(wdados).Cells(8).Value + dgvVendaG.Rows(wdados).Cells(9).Value + dgvVendaG.Rows(wdados).Cells(10).Value + dgvVendaG.Rows(wdados).Cells(11).Value
            dgvVendaG.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next

        wdados = 0
        ' This grid has a different layout. Cells 1 through 10 are summed into cell 11, which is
        ' highlighted in lavender.
        For wdados = 0 To dgvEGeralCor.RowCount - 1
            dgvEGeralCor.Rows(wdados).Cells(11).Value = dgvEGeralCor.Rows(wdados).Cells(1).Value + dgvEGeralCor.Rows(wdados).Cells(2).Value + dgvEGeralCor.Rows(wdados).Cells(3).Value + dgvEGeralCor.Rows(wdados).Cells(4).Value + dgvEGeralCor.Rows(wdados).Cells(5).Value + dgvEGeralCor.Rows(wdados).Cells(6).Value + dgvEGeralCor.Rows(wdados).Cells(7).Value + dgvEGeralCor.Rows(wdados).Cells(8).Value + dgvEGeralCor.Rows(wdados).Cells(9).Value + dgvEGeralCor.Rows(wdados).Cells(10).Value
            dgvEGeralCor.Rows(wdados).Cells(11).Style.BackColor = Color.Lavender

        Next
        '========================
        ' Informação de Tamanhos
        '========================
        Try
            Dim objProduto As New ClnProduto
            Dim rsProdutod As SqlClient.SqlDataReader
            ' Looks up the selected product by column 0 to obtain its grade code cGra. ListarGrade
            ' then returns the size names for that grade. If no product is current, the exception
            ' goes to the handler that blanks the labels.
            rsProdutod = objProduto.Pesqui(dgvProdutos.CurrentRow.Cells(0).Value)
            If rsProdutod.Read = True Then
                cGra = rsProdutod!grade
                Dim rsTamanho As SqlClient.SqlDataReader
                rsTamanho = objProduto.ListarGrade(cGra)
                ' Every row read overwrites the labels, so with several rows the last one wins. If
                ' the product is not found, the labels keep the previous product's sizes. If
                ' the read fails, the labels are blanked.
                Do While rsTamanho.Read = True
                    Label19.Text = rsTamanho!tam01
                    Label18.Text = rsTamanho!tam02
                    Label17.Text = rsTamanho!tam03
                    Label15.Text = rsTamanho!tam04
                    Label14.Text = rsTamanho!tam05
                    Label13.Text = rsTamanho!tam06
                    Label12.Text = rsTamanho!tam07
                    Label11.Text = rsTamanho!tam08
                    Label10.Text = rsTamanho!tam09
                    Label9.Text = rsTamanho!tam10
                    Label45.Text = rsTamanho!tam01
                    Label44.Text = rsTamanho!tam02
                    Label43.Text = rsTamanho!tam03
                    Label42.Text = rsTamanho!tam04
                    Label41.Text = rsTamanho!tam05
                    Label40.Text = rsTamanho!tam06
                    Label39.Text = rsTamanho!tam07
                    Label38.Text = rsTamanho!tam08
                    Label37.Text = rsTamanho!tam09
                    Label35.Text = rsTamanho!tam10

                    ' Both sets of lblT captions repeat the same ten size names, taken from the
                    ' second label group. lblT01 and lblT11 both show tam01, and so on up to
                    ' tam10.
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
                Loop
                rsTamanho.Close()
            End If
            rsProdutod.Close()
        Catch ex As Exception
            For Each lbl As Label In New Label() {Label19, Label18, Label17, Label15, Label14, Label13, Label12, Label11, Label10, Label9, Label45, Label44, Label43, Label42, Label41, Label40, Label39, Label38, Label37, Label35, lblT01, lblT02, lblT03, lblT04, lblT05, lblT06, lblT07, lblT08, lblT09, lblT10, lblT11, lblT12, lblT13, lblT14, lblT15, lblT16, lblT17, lblT18, lblT19, lblT20}
                lbl.Text = ""
            Next
        End Try

        wdados = 0
        ' This looks for the supplier row whose column 0 equals column 9 of the selected product.
        ' Setting wdados to RowCount ends the loop on the first match. With no match, the two
        ' supplier figures below are left blank.
        Dim bAchouFor As Boolean = False
        Do While dgvProdutos.CurrentRow IsNot Nothing AndAlso wdados <= dgvRankFor.RowCount - 1
            If CStr(dgvRankFor.Rows(wdados).Cells(0).Value) = CStr(dgvProdutos.CurrentRow.Cells(9).Value) Then
                ' Setting CurrentCell makes the matched row dgvRankFor.CurrentRow, which the
                ' movement and coverage figures below read.
                dgvRankFor.CurrentCell = dgvRankFor(0, wdados)
                bAchouFor = True
                wdados = dgvRankFor.RowCount
            End If
            wdados = wdados + 1
        Loop

        Try
            ' The day count includes both ends: DateDiff plus 1. For example, an end nine days
            ' after the start gives 10 days, and 150 pieces in column 3 of the product then show
            ' as 15.00 per day.
            lblMedPec.Text = Format(Convert.ToDouble(dgvProdutos.CurrentRow.Cells(3).Value / (DateDiff(DateInterval.Day, dtpData.Value, dtpData2.Value) + 1)), "##,##0.00")
            If bAchouFor Then
                ' The supplier's daily movement is column 2 of the matched row divided by the same
                ' inclusive day count.
                lblMovPcDia.Text = Format(Convert.ToDouble(dgvRankFor.CurrentRow.Cells(2).Value / (DateDiff(DateInterval.Day, dtpData.Value, dtpData2.Value) + 1)), "##,##0.00")
                ' Coverage divides column 3 of the supplier row by the text just shown in
                ' lblMovPcDia. It therefore uses the value rounded to two decimals. For example,
                ' 300 divided by 15.00 reads "Est. para 20 Dias".
                lblEstPara.Text = "Est. para " & Format(Convert.ToDouble(dgvRankFor.CurrentRow.Cells(3).Value / lblMovPcDia.Text), "##,##0") & " Dias"
            Else
                lblMovPcDia.Text = ""
                lblEstPara.Text = ""
            End If
        Catch ex As Exception
            ' Any failure blanks all three figures, including the average per piece computed
            ' before the failure.
            lblMedPec.Text = ""
            lblMovPcDia.Text = ""
            lblEstPara.Text = ""
        End Try

    End Sub

End Class
