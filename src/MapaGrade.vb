''' <summary>
''' Sales map by family and size position (Q01 to Q10) for one unit or all units over a date range,
''' from ClnVendas.LstVGrade, laid out like MapaVendas: same unit combo ("    Geral" = all units),
''' the grid reloads when the unit or a date changes (on ValueChanged: Mono's DateTimePicker
''' raises no TextChanged), Per is each family's share of the pieces sold.
''' </summary>
Public Class MapaGrade
    Dim wDados As Integer = 0

    Private Sub CarregaGrid()
        Try
            Dim cln As New ClnVendas
            With cln
                .Data = dtpIni.Text
                .Data2 = dtpFin.Text
            End With

            dgv1.DataSource = cln.LstVGrade(cmbEmpresa.Text.Substring(0, 3)).Tables(0)
            dgv1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgv1.Columns("codigo").Width = 40
            dgv1.Columns("descricao").Width = 100
            With dgv1.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            For i As Integer = 2 To 12
                dgv1.Columns(i).Width = 45
                dgv1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            Next

        Catch ex As Exception
        End Try

        ' Pieces of all families, then each family's share of them in Per.
        Dim wTotal As Double = 0
        wDados = 0
        While wDados <= dgv1.RowCount - 1
            For i As Integer = 2 To 11
                wTotal += dgv1.Rows(wDados).Cells(i).Value
            Next
            wDados += 1
        End While
        wDados = 0
        While wDados <= dgv1.RowCount - 1
            Dim wFamilia As Double = 0
            For i As Integer = 2 To 11
                wFamilia += dgv1.Rows(wDados).Cells(i).Value
            Next
            If wTotal > 0 Then
                dgv1.Rows(wDados).Cells(12).Value = Format((wFamilia / wTotal) * 100, "##0.00")
            End If
            wDados += 1
        End While
        lblVendas.Text = Format(wTotal, "###,##0")
    End Sub

    Private Sub MapaGrade_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CR As SqlClient.SqlDataReader

        cmbEmpresa.Items.Clear()
        Dim cln As New ClnFiliais

        If Login.wUnidadeAcesso = "" Then
            CR = cln.ListarFiliais("")
            cmbEmpresa.Enabled = True
            cmbEmpresa.Items.Add("    Geral")
        Else
            CR = cln.ListarUsuario(Login.wUnidadeAcesso)
            cmbEmpresa.Enabled = False
        End If

        While CR.Read
            If CR.Item("estatus") = "A" Then
                cmbEmpresa.Items.Add(CR.Item("cod_fil") & "   " & CR.Item("nomefantasia"))
            End If
        End While
        cmbEmpresa.SelectedIndex = 0
    End Sub

    Private Sub dtpIni_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpIni.ValueChanged
        CarregaGrid()
    End Sub

    Private Sub dtpFin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFin.ValueChanged
        CarregaGrid()
    End Sub

    Private Sub cmbEmpresa_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEmpresa.SelectedValueChanged
        CarregaGrid()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
