''' <summary>
''' On load, fills two grids with items due as of today, contracts in one and insurance in the
''' other, each fetched through ClnFiliais by passing today's date as day/month/year text. Each
''' loader shows its grid, binds the first table of the returned data set, then sets column widths
''' by name and alignment by position. A failure in either loader hides only that loader's grid, so
''' the other grid can still be shown.
''' </summary>
Public Class ContraLojas


    Private Sub CarregaGrid()
        Try
            dgvContratos.Visible = True

            Dim Cln As New ClnFiliais()

            dgvContratos.DataSource = Cln.ListaVencCont(Trim(Format(Date.Now, "dd/MM/yyyy"))).Tables(0)
            dgvContratos.DefaultCellStyle.BackColor = Color.Gainsboro

            ' These names must match columns in the returned table; a missing one throws, and the
            ' catch then hides the grid.
            dgvContratos.Columns("Contrato").Width = 80
            dgvContratos.Columns("razao").Width = 260
            dgvContratos.Columns("Vencimento").Width = 80
            dgvContratos.Columns("Negociar").Width = 80


            ' Only positions 0, 2 and 3 are centred, so the second column keeps the default
            ' alignment.
            With dgvContratos.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgvContratos.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgvContratos.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception

            dgvContratos.Visible = False
        End Try
    End Sub


    Private Sub CarregaGrid2()
        Try
            dgvSeguro.Visible = True

            Dim Cln As New ClnFiliais()

            dgvSeguro.DataSource = Cln.ListaVencSegu(Trim(Format(Date.Now, "dd/MM/yyyy"))).Tables(0)
            dgvSeguro.DefaultCellStyle.BackColor = Color.Gainsboro

            ' As in the contracts grid, an absent column name here ends up hiding this grid.
            dgvSeguro.Columns("Data").Width = 70
            dgvSeguro.Columns("Produto").Width = 60
            dgvSeguro.Columns("Vencimento").Width = 70
            dgvSeguro.Columns("Renovar").Width = 70


            With dgvSeguro.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgvSeguro.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgvSeguro.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception


            dgvSeguro.Visible = False
        End Try
    End Sub

    Private Sub ContraLojas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CarregaGrid()
        CarregaGrid2()
    End Sub
End Class
