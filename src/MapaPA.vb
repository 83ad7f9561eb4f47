''' <summary>
''' PA per unit for a date range: customers served, pieces sold, PA (pieces per customer), average
''' piece price and revenue, from ClnVendas.MapaPa, with the chain totals underneath. Formatted like
''' FecCaixa's PA grid; the grid reloads when a date changes, as in MapaVendas
''' (on ValueChanged: Mono's DateTimePicker raises no TextChanged).
''' </summary>
Public Class MapaPA
    ''' <summary>
    ''' Holds the row index for the totals loop in CarregaGrid, which runs on load and again
    ''' whenever either date picker changes. CarregaGrid passes both picker texts to ClnVendas,
    ''' binds the first table from MapaPa to the grid, and sets column widths, formats and
    ''' alignments. It then rewrites each row's PA cell and sums customers, pieces and revenue,
    ''' using the total labels themselves as running accumulators before formatting them for
    ''' display.
    ''' </summary>
    Dim wDados As Integer = 0

    Private Sub CarregaGrid()
        Try
            Dim aln As New ClnVendas
            With aln
                .Data = dtpIni.Text
                .Data2 = dtpFin.Text
            End With

            ' A failed fetch or a missing column name is swallowed, so the totals below still run
            ' over whatever rows the grid then holds.
            dgv.DataSource = aln.MapaPa("").Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSkyBlue
            dgv.Columns("Seq").Width = 30
            dgv.Columns("Unidades").Width = 115
            dgv.Columns("Clientes").Width = 50
            dgv.Columns("Peças").Width = 50
            dgv.Columns("PA").DefaultCellStyle.Format = "###.00"
            dgv.Columns("PA").Width = 50
            dgv.Columns("Pç_Médio").DefaultCellStyle.Format = "C2"
            dgv.Columns("Pç_Médio").Width = 75
            dgv.Columns("Total").DefaultCellStyle.Format = "C2"
            dgv.Columns("Total").Width = 90
            ' Alignments go by position, like the cell indexes in the loop below, so both depend
            ' on the column order MapaPa returns.
            With dgv.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

        Catch ex As Exception

        End Try

        ' PA of each unit (pieces / customers, as FecCaixa fills it) and the totals.
        wDados = 0
        ' Reset first, because each reload sums again from zero into the same labels.
        lblClientes.Text = 0
        lblPecas.Text = 0
        lblTotal.Text = 0
        While wDados <= dgv.RowCount - 1
            ' A row with zero customers keeps the PA it came with; otherwise 30 pieces over 12
            ' customers gives 2.50.
            If dgv.Rows(wDados).Cells(2).Value > 0 Then
                dgv.Rows(wDados).Cells(4).Value = Format(dgv.Rows(wDados).Cells(3).Value / dgv.Rows(wDados).Cells(2).Value, "##0.00")
            End If
            lblClientes.Text = CDbl(lblClientes.Text) + CDbl(dgv.Rows(wDados).Cells(2).Value)
            lblPecas.Text = CDbl(lblPecas.Text) + CDbl(dgv.Rows(wDados).Cells(3).Value)
            lblTotal.Text = CDbl(lblTotal.Text) + CDbl(dgv.Rows(wDados).Cells(6).Value)
            wDados += 1
        End While
        ' The chain PA divides the summed pieces by the summed customers rather than averaging the
        ' unit PAs.
        If CDbl(lblClientes.Text) > 0 Then
            lblPA.Text = Format(CDbl(lblPecas.Text) / CDbl(lblClientes.Text), "##0.00")
        Else
            lblPA.Text = "0,00"
        End If
        ' Formatting comes last, after all arithmetic has read the labels as plain numbers.
        lblClientes.Text = Format(Convert.ToDouble(lblClientes.Text), "###,##0")
        lblPecas.Text = Format(Convert.ToDouble(lblPecas.Text), "###,##0")
        lblTotal.Text = Format(Convert.ToDouble(lblTotal.Text), "C2")
    End Sub

    Private Sub MapaPA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CarregaGrid()
    End Sub

    Private Sub dtpIni_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpIni.ValueChanged
        CarregaGrid()
    End Sub

    Private Sub dtpFin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFin.ValueChanged
        CarregaGrid()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
