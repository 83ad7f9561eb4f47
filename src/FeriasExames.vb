''' <summary>
''' What falls due for the active registered employees on the chosen date: end of the two
''' experience-contract periods, next vacation, and the yearly and two-yearly medical exams, one
''' tab each, filtered by the start of the name.
''' </summary>
Public Class FeriasExames

    ''' <summary>Widths and centred date columns shared by the four grids.</summary>
    Private Sub Formata(ByVal dgv As DataGridView)
        dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        dgv.Columns("Nome").Width = 250
        dgv.Columns("cargo").Width = 130
        dgv.Columns("Codigo").Width = 50
        ' Every column after cargo is a date or the code; the code keeps no date format.
        For i As Integer = 2 To dgv.Columns.Count - 1
            With dgv.Columns(i)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                .DefaultCellStyle.Format = "dd/MM/yyyy"
            End With
        Next
        dgv.Columns("Codigo").DefaultCellStyle.Format = ""
    End Sub

    Private Sub CarregaGrid()
        Dim cln As New clnFuncionarios
        cln.Data = dtpData.Text
        Try
            dgvExp.DataSource = cln.ListaVExp(txtNome.Text).Tables(0)
            Formata(dgvExp)
        Catch ex As Exception

        End Try
        Try
            dgvFerias.DataSource = cln.ListaFerias(txtNome.Text).Tables(0)
            Formata(dgvFerias)
        Catch ex As Exception

        End Try
        Try
            dgvExame.DataSource = cln.ListaExaMed(txtNome.Text).Tables(0)
            Formata(dgvExame)
        Catch ex As Exception

        End Try
        Try
            dgvExame2.DataSource = cln.ListaExaMed2(txtNome.Text).Tables(0)
            Formata(dgvExame2)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FeriasExames_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtpData.Value = Today
        CarregaGrid()
    End Sub

    Private Sub dtpData_ValueChanged(sender As Object, e As EventArgs) Handles dtpData.ValueChanged
        CarregaGrid()
    End Sub

    Private Sub txtNome_TextChanged(sender As Object, e As EventArgs) Handles txtNome.TextChanged
        CarregaGrid()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
