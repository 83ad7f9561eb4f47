' Fills the statistics form's grids from ClnVendas and ClnProduto queries, then sets each grid's
' column widths, number formats and alignments. The grids feed one another through their selected
' rows. CarregaGrid loads dgvProdutos, and CarregaGrid3, CarregaGrid4 and CarregaGrid7 take the
' product code from cell 0 of that grid's current row; CarregaGrid4 and CarregaGrid also read cell
' 7 of dgvELojas's current row. So dgvProdutos must be loaded before the three detail loaders, and
' dgvELojas before CarregaGrid4, or the missing row makes them fail inside their Try blocks.
' Failures show a message box in CarregaGrid, CarregaGrid3 and CarregaGrid5 and pass silently in
' the others.
Imports System.Drawing.Printing
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Estatisticas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both print documents are declared WithEvents, so procedures of this form can bind to their
    ''' events through Handles clauses instead of AddHandler.
    ''' </summary>
    Private WithEvents m_PrintDocument As System.Drawing.Printing.PrintDocument
    Private WithEvents m_PrintDocument2 As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Loads product statistics into dgvProdutos, picking one of four ClnVendas queries from the
    ''' unit checkbox and from how far back dtpData lies, then lays out the columns. Any exception
    ''' stops the layout where it occurs and is reported in a message box, including a named column
    ''' missing from the returned table.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim CL As New ClnVendas
            With CL
                ' Data receives dtpData2's text, while dtpData's text goes to the query method as
                ' its argument, so the two pickers reach the query by different routes.
                .Data = dtpData2.Text
                Try
                    ' Origem comes from cell 7 of the store grid's current row. When dgvELojas has
                    ' no current row, the access throws and the empty Catch leaves Origem unset,
                    ' so the load still goes ahead.
                    .Origem = dgvELojas.CurrentRow.Cells(7).Value
                Catch ex As Exception

                End Try
            End With
            ' With chkUnidade checked, the Loja variants of the queries are used, otherwise the
            ' general ones. Both branches then choose between the plain and the _45 variant by the
            ' same date test.
            If chkUnidade.Checked = True Then
                ' The picker text is converted to a date for the comparison. For example, with
                ' dtpData 60 days before now, it is earlier than now minus 40 days and the plain
                ' query runs; with dtpData 10 days back, the _45 query runs.
                If dtpData.Text < DateTime.Now.AddDays(-40) Then
                    dgvProdutos.DataSource = CL.LEstProdLoja(dtpData.Text).Tables(0)
                Else
                    dgvProdutos.DataSource = CL.LEstProd_45Loja(dtpData.Text).Tables(0)
                End If
            Else
                If dtpData.Text < DateTime.Now.AddDays(-40) Then
                    dgvProdutos.DataSource = CL.LEstProd(dtpData.Text).Tables(0)
                Else
                    dgvProdutos.DataSource = CL.LEstProd_45(dtpData.Text).Tables(0)
                End If
            End If


            ' The sizing below looks columns up by name, so each named column has to exist in the
            ' returned table. A missing name yields Nothing, and setting its Width throws, ending
            ' the layout at that point.
            dgvProdutos.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgvProdutos.Columns("codigo").Width = 70
            dgvProdutos.Columns("Descricao").Width = 180
            dgvProdutos.Columns("Fornecedor").Width = 90
            dgvProdutos.Columns("Vendas").Width = 50
            dgvProdutos.Columns("Estoq").Width = 60
            ' C2 shows currency with two decimals in the current culture, so a custo of 12.5
            ' appears as 12.50 with the culture's currency symbol and separators.
            dgvProdutos.Columns("custo").DefaultCellStyle.Format = "C2"
            dgvProdutos.Columns("custo").Width = 70
            dgvProdutos.Columns("venda").DefaultCellStyle.Format = "C2"
            dgvProdutos.Columns("venda").Width = 70
            dgvProdutos.Columns("Tot_Venda_Liq").DefaultCellStyle.Format = "C2"
            dgvProdutos.Columns("Tot_Venda_Liq").Width = 90
            ' P2 multiplies by 100 before showing two decimals, so MarkUp is expected as a
            ' fraction: 0.35 appears as 35.00 percent.
            dgvProdutos.Columns("MarkUp").DefaultCellStyle.Format = "P2"
            dgvProdutos.Columns("MarkUp").Width = 70
            dgvProdutos.Columns("Fornec").Width = 50
            dgvProdutos.Columns("Refer").Width = 70
            ' Alignment is set by position, not by name, so it depends on the column order of the
            ' query's result; columns 0 to 2 keep the default alignment.
            With dgvProdutos.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvProdutos.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvProdutos.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvProdutos.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvProdutos.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvProdutos.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Loads dgvEntradas from LEstProd2, with dtpData's text as the argument and dtpData2's text in
    ''' Data, and without the date-based choice of variant used elsewhere. The empty Catch means any
    ''' failure leaves the grid as far as it got, with no message.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try
            Dim CL As New ClnVendas

            With CL
                .Data = dtpData2.Text
            End With

            dgvEntradas.DataSource = CL.LEstProd2(dtpData.Text).Tables(0)
            dgvEntradas.AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            dgvEntradas.Columns("codigo").Width = 50
            dgvEntradas.Columns("Descricao").Width = 210
            dgvEntradas.Columns("Unid").Width = 40
            dgvEntradas.Columns("Qtd").Width = 60
            dgvEntradas.Columns("Loc").Width = 60
            dgvEntradas.Columns("Soma").Width = 60
            dgvEntradas.Columns("total").DefaultCellStyle.Format = "C2"
            dgvEntradas.Columns("total").Width = 90

            ' Column 2 is centred and columns 3 to 6 are right-aligned, again by position in the
            ' result.
            With dgvEntradas.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvEntradas.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvEntradas.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvEntradas.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvEntradas.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Loads the per-store breakdown into dgvELojas for the product selected in dgvProdutos,
    ''' sending dtpData's text as DataIni and dtpData2's as DataFin. It needs a current row in
    ''' dgvProdutos, and its own result supplies the cell 7 value that CarregaGrid and CarregaGrid4
    ''' read.
    ''' </summary>
    Private Sub CarregaGrid3()
        Try
            Dim CL As New ClnProduto
            With CL
                .DataIni = dtpData.Text
                .DataFin = dtpData2.Text
            End With

            ' The product code is cell 0 of dgvProdutos's current row. With no current row this
            ' throws, and CStr also throws if the cell holds DBNull; both cases go to the Catch
            ' below.
            dgvELojas.DataSource = CL.Lista2(CStr(dgvProdutos.CurrentRow.Cells(0).Value)).Tables(0)
            dgvELojas.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgvELojas.Columns("Unidade").Width = 105
            dgvELojas.Columns("Vendas").Width = 50
            dgvELojas.Columns("Ult_Entrada").Width = 70
            dgvELojas.Columns("Entradas").Width = 50
            dgvELojas.Columns("Saidas").Width = 50
            dgvELojas.Columns("Receb").Width = 50
            dgvELojas.Columns("Saldo").Width = 50
            dgvELojas.Columns("Num").Width = 30
            With dgvELojas.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception
            ' On any failure the grid is emptied, so rows from a previously selected product do
            ' not stay on screen.
            dgvELojas.DataSource = Nothing
            ' The message is shown only when a product row is selected, so an empty dgvProdutos
            ' just clears the store grid without an error box.
            If dgvProdutos.CurrentRow IsNot Nothing Then MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Loads dgvDetLoja for the selected product at the store given by cell 7 of dgvELojas's
    ''' current row, so it depends on CarregaGrid3 having filled that grid. Any exception is dropped
    ''' silently, leaving the grid unchanged or partly laid out.
    ''' </summary>
    Private Sub CarregaGrid4()
        Try
            Dim CL As New ClnProduto
            With CL
                ' The cell value is assigned as an Object and converted implicitly to Filial's
                ' type. A missing current row throws here, before any query is made.
                .Filial = dgvELojas.CurrentRow.Cells(7).Value
            End With

            dgvDetLoja.DataSource = CL.DetEstLoja(CStr(dgvProdutos.CurrentRow.Cells(0).Value)).Tables(0)
            dgvDetLoja.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            dgvDetLoja.Columns("Descricao").Width = 90
            dgvDetLoja.Columns("qtd01").Width = 30
            dgvDetLoja.Columns("qtd02").Width = 30
            dgvDetLoja.Columns("qtd03").Width = 30
            dgvDetLoja.Columns("qtd04").Width = 30
            dgvDetLoja.Columns("qtd05").Width = 30
            dgvDetLoja.Columns("qtd06").Width = 30
            dgvDetLoja.Columns("qtd07").Width = 30
            dgvDetLoja.Columns("qtd08").Width = 30
            dgvDetLoja.Columns("qtd09").Width = 30
            dgvDetLoja.Columns("qtd10").Width = 30
            dgvDetLoja.Columns("Tot").Width = 30
            dgvDetLoja.Columns("TG").Width = 30
            ' Column 0 is left-aligned and columns 1 to 12 are centred by position. If the result
            ' carries Descricao, then qtd01 to qtd10, Tot and TG in that order, these indexes
            ' cover all thirteen named columns.
            With dgvDetLoja.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
            End With
            With dgvDetLoja.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(12)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the supplier ranking into dgvRankFor, choosing LEstForcR or LEstForcR_45 by the same
    ''' 40-day test on dtpData as CarregaGrid, but with no unit option.
    ''' </summary>
    Private Sub CarregaGrid5()
        Try
            Dim CL As New ClnVendas
            With CL
                .Data = dtpData2.Text
            End With
            If dtpData.Text < DateTime.Now.AddDays(-40) Then
                dgvRankFor.DataSource = CL.LEstForcR(dtpData.Text).Tables(0)
            Else
                dgvRankFor.DataSource = CL.LEstForcR_45(dtpData.Text).Tables(0)
            End If

            dgvRankFor.AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            dgvRankFor.Columns("Cod_for").Width = 50
            dgvRankFor.Columns("Fornecedor").Width = 150
            dgvRankFor.Columns("qtd").Width = 60
            dgvRankFor.Columns("Est").Width = 60
            ' Lucratividade is shown as a percentage, so a stored 0.2 reads as 20.00 percent.
            dgvRankFor.Columns("Lucratividade").DefaultCellStyle.Format = "P2"
            dgvRankFor.Columns("Lucratividade").Width = 80

            ' Column 1 is skipped and keeps the default alignment; columns 0, 2 and 3 are centred
            ' and column 4 is right-aligned.
            With dgvRankFor.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvRankFor.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvRankFor.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvRankFor.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Loads dgvEGeralCor for the product selected in dgvProdutos, with no date or store property
    ''' set on ClnProduto before the call. Failures such as a missing product row are swallowed and
    ''' leave the grid as it was or partly formatted.
    ''' </summary>
    Private Sub CarregaGrid7()
        Try
            Dim CL As New ClnProduto
            dgvEGeralCor.DataSource = CL.LstGeralCor(CStr(dgvProdutos.CurrentRow.Cells(0).Value)).Tables(0)
            dgvEGeralCor.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            dgvEGeralCor.Columns("Descricao").Width = 120
            dgvEGeralCor.Columns("qtd01").Width = 30
            dgvEGeralCor.Columns("qtd02").Width = 30
            dgvEGeralCor.Columns("qtd03").Width = 30
            dgvEGeralCor.Columns("qtd04").Width = 30
            dgvEGeralCor.Columns("qtd05").Width = 30
            dgvEGeralCor.Columns("qtd06").Width = 30
            dgvEGeralCor.Columns("qtd07").Width = 30
            dgvEGeralCor.Columns("qtd08").Width = 30
            dgvEGeralCor.Columns("qtd09").Width = 30
            dgvEGeralCor.Columns("qtd10").Width = 30
            dgvEGeralCor.Columns("TG").Width = 30

            ' Alignment covers indexes 0 to 13, one more than the twelve columns sized by name, so
            ' the result is expected to hold at least fourteen columns. With fewer, the index
            ' access throws and the empty Catch ends the layout there.
            With dgvEGeralCor.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
            End With
            With dgvEGeralCor.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvEGeralCor.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvEGeralCor.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvEGeralCor.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvEGeralCor.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvEGeralCor.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvEGeralCor.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvEGeralCor.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvEGeralCor.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvEGeralCor.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvEGeralCor.Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvEGeralCor.Columns(12)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvEGeralCor.Columns(13)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try

    End Sub

End Class
