''' <summary>
''' Loads the table returned by ClnContas.ListaRank into dgvVendedores and formats its columns. The
''' two date pickers set the current period, and the same period shifted back 30 days gives the
''' comparison dates. Nothing loads until btnAtualizar is clicked, and Button1 closes the form.
''' </summary>
Public Class RankFunc

    Private Sub CarregaGrid()

        Try

            Dim cln As New ClnContas

            With cln
                .DataIni = dtpData.Text
                .DataFin = dtpData2.Text
                ' The comparison dates are exactly 30 calendar days earlier, not the same days of
                ' the previous month. They are formatted day-first to match the picker text.
                .Data1 = Format(CDate(dtpData.Text).AddDays(-30), "dd/MM/yyyy")
                .Data2 = Format(CDate(dtpData2.Text).AddDays(-30), "dd/MM/yyyy")
            End With
            dgvVendedores.DataSource = cln.ListaRank("").Tables(0)
            dgvVendedores.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            ' These lookups by name throw if the returned table lacks a column. The Catch then
            ' reports it and leaves the grid partly formatted.
            dgvVendedores.Columns("Num").Width = 40
            With dgvVendedores
                With .Columns("Loja")
                    .Width = 105
                End With
                With .Columns("nome")
                    .Width = 110
                End With
                With .Columns("cargo")
                    .Width = 110
                End With
                With .Columns("Vendas")
                    .DefaultCellStyle.Format = "C2"
                    .Width = 90
                End With
                With .Columns("V_Mes_Pas")
                    .DefaultCellStyle.Format = "C2"
                    .Width = 90
                End With
            End With
            ' Alignment goes by column position, so it depends on the column order the query
            ' returns.
            With dgvVendedores.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVendedores.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVendedores.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvVendedores.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub btnAtualizar_Click(sender As System.Object, e As System.EventArgs) Handles btnAtualizar.Click
        ' Each click runs the query again and rebinds the grid.
        CarregaGrid()
    End Sub
End Class
