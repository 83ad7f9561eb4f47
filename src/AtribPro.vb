''' <summary>
''' Incluir Atributos (Produto, btnAtrib): liga atributos da família do produto mostrado em
''' Produto (AtribFam) ao seu código de barras (AtribPro) e atualiza a grade de Produto.
''' </summary>
Public Class AtribPro

    Private Sub AtribPro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblProduto.Text = Produto.txtCodiBar.Text & "  " & Produto.txtDescricao.Text
        Try
            Dim p As New ClnProduto
            ' Itens de cmbFamilia: descrição em 15 colunas + código da família (Produto.CancelarDuplicar.vb).
            dgvAtributo.DataSource = p.ListAtrFam(Trim(Produto.cmbFamilia.Text.Substring(15, 4))).Tables(0)
            dgvAtributo.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.Silver
            dgvAtributo.Columns("Seq").Width = 40
            dgvAtributo.Columns("Atributo").Width = 170
            With dgvAtributo.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnIncluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIncluir.Click
        Dim cln As New ClnProduto
        cln.CodigoBar = Trim(Produto.txtCodiBar.Text)
        For Each linha As DataGridViewRow In dgvAtributo.SelectedRows
            cln.GravarAtrPro(linha.Cells(0).Value)
        Next
        Produto.CarregaGrid7()
        Me.Close()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
