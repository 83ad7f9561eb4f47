''' <summary>
''' Shows ClnAcerto.Lista4 entries between the two picked dates in dgv, reloading on form load and
''' on every change of either picker. The start date goes as the argument and the end bound through
''' the Data property; if the query throws, the empty Catch leaves the grid as it was.
''' </summary>
Public Class RegAtivExc

    Private Sub CarregaGrid()
        Try
            Dim objAcerto As New ClnAcerto
            ' TabExc.data holds date and time, so the end bound takes the whole final day.
            objAcerto.Data = Format(dtpDatFin.Value, "dd/MM/yyyy") & " 23:59:59"
            dgv.DataSource = objAcerto.Lista4(Format(dtpDatIni.Value, "dd/MM/yyyy")).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            ' Columns are sized by name, so a result without Data, Registro or Usuario ends the
            ' method silently.
            dgv.Columns.Item("Data").Width = 130
            dgv.Columns.Item("Registro").Width = 470
            dgv.Columns.Item("Usuario").Width = 90
            With dgv.Columns.Item(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RegAtivExc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CarregaGrid()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub dtpDatFin_ValueChanged(sender As Object, e As EventArgs) Handles dtpDatFin.ValueChanged
        CarregaGrid()
    End Sub

    Private Sub dtpDatIni_ValueChanged(sender As Object, e As EventArgs) Handles dtpDatIni.ValueChanged
        CarregaGrid()
    End Sub

End Class
