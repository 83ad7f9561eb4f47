''' <summary>
''' "Pesquisar Municipios" of Cupom: lists the IBGE municipalities whose name starts with the typed
''' text (ClnVendas.ListaMunicipios) and, on a double-click or Confirmar, writes the chosen UF,
''' municipality code and name into Cupom's NF-e recipient boxes, then closes.
''' </summary>
Public Class Municipios

    Private Sub CarregaGrid()
        Try
            dgv.DataSource = New ClnVendas().ListaMunicipios(txtNome.Text).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgv.Columns("UF").Width = 35
            dgv.Columns("CodigoM").Width = 80
            dgv.Columns("Municipio").Width = 250
            With dgv.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Municipios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtNome.Text = ""
        CarregaGrid()
    End Sub

    Private Sub txtNome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged
        CarregaGrid()
    End Sub

    Private Sub btnConfirmar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirmar.Click, dgv.DoubleClick
        If dgv.CurrentRow Is Nothing Then Exit Sub
        Cupom.txtNFeUF.Text = dgv.CurrentRow.Cells(0).Value
        Cupom.txtNFeCMu.Text = dgv.CurrentRow.Cells(1).Value
        Cupom.txtNFeMun.Text = dgv.CurrentRow.Cells(2).Value
        Me.Close()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
