''' <summary>
''' Fills this form's grid on load with a stock listing from a ClnFranquias1 query, using
''' FechaFranq's date pickers and the rows selected in its two grids, then sets column widths, row
''' colour and alignment.
''' </summary>
Public Class FechaFranqEst
    Private Sub CarregaGrid()
        Try
            Dim _listar = New ClnFranquias1
            With _listar
                .DatIni = FechaFranq.dtpInicio.Text
                .DatFin = FechaFranq.dtpFinal.Text
                ' If dgvfraEstoque has no current row, CurrentRow is Nothing and this throws, so
                ' control goes to the Catch.
                .Grupo = FechaFranq.dgvfraEstoque.CurrentRow.Cells(0).Value
            End With
            ' The current row of FechaFranq.dgv is passed as text, and only the first table of the
            ' result is bound.
            dgv.DataSource = _listar.LstFraEst(CStr(FechaFranq.dgv.CurrentRow.Cells(0).Value)).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.PaleGoldenrod
            ' These lookups by name throw if the result lacks any of these columns.
            dgv.Columns("Barras").Width = 60
            dgv.Columns("Descricao").Width = 250
            dgv.Columns("Venda").Width = 80
            dgv.Columns("Recebimento").Width = 80
            With dgv.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
            ' The error is shown only when both source grids have a current row, so a missing
            ' selection leaves the grid empty with no message.
            If FechaFranq.dgv.CurrentRow IsNot Nothing AndAlso FechaFranq.dgvfraEstoque.CurrentRow IsNot Nothing Then MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub FechaFranqEst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CarregaGrid()
    End Sub
End Class
