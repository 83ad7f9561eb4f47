' Fills the product grid dgv through ClnProduto, picking the lookup from the text of cmbPesquisa
' and passing txtNome as its argument, then sets column widths, formats and alignments. Any
' exception ends the method without a message, leaving the grid as far as it got.
Partial Public Class Produto
    Inherits System.Windows.Forms.Form

    Private Sub CarregaGrid()
        Try
            Dim Dados = New ClnProduto
            ' The match is exact and case-sensitive, so any other text, such as "barras" or an
            ' empty box, falls to Lista.
            If cmbPesquisa.Text = "Barras" Then
                ' Only the first table of the returned DataSet is bound.
                dgv.DataSource = Dados.ListaBarras(txtNome.Text).Tables(0)
            ElseIf cmbPesquisa.Text = "Referencia" Then
                dgv.DataSource = Dados.ListaRefere(txtNome.Text).Tables(0)
            ElseIf cmbPesquisa.Text = "Familia" Then
                dgv.DataSource = Dados.ListaProFam(txtNome.Text).Tables(0)
            ElseIf cmbPesquisa.Text = "Fornecedor" Then
                dgv.DataSource = Dados.ListaProFor(txtNome.Text).Tables(0)
            Else
                dgv.DataSource = Dados.Lista(txtNome.Text).Tables(0)
            End If
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Gainsboro
            ' Columns are found by name. If the bound table lacks one, the exception skips all
            ' later formatting and the reset of wdados.
            dgv.Columns("Barras").Width = 70
            dgv.Columns("Cor").Width = 40
            dgv.Columns("sequencia").Width = 60
            dgv.Columns("referencia").Width = 70
            dgv.Columns("descricao").Width = 260
            dgv.Columns("NomCor").Width = 70
            dgv.Columns("familia").Width = 100
            dgv.Columns("gra").Width = 30
            dgv.Columns("Dig").Width = 30
            ' P2 multiplies by 100, so 0.35 shows as 35.00% with the current culture's symbols. C2
            ' uses that culture's currency.
            dgv.Columns("MarkUp").DefaultCellStyle.Format = "P2"
            dgv.Columns("MarkUp").Width = 70
            dgv.Columns("custo").DefaultCellStyle.Format = "C2"
            dgv.Columns("custo").Width = 70
            dgv.Columns("venda").DefaultCellStyle.Format = "C2"
            dgv.Columns("venda").Width = 80
            dgv.Columns("venda2").DefaultCellStyle.Format = "C2"
            dgv.Columns("venda2").Width = 80
            dgv.Columns("NCM").Width = 60
            ' These indexes depend on the column order of the bound table, not on names.
            With dgv.Columns(2) : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter : End With
            With dgv.Columns(6) : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter : End With
            With dgv.Columns(7) : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter : End With
            With dgv.Columns(8) : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter : End With
            With dgv.Columns(9) : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight : End With
            With dgv.Columns(10) : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight : End With
            With dgv.Columns(11) : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight : End With
            With dgv.Columns(12) : .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter : End With
            ' Reached only when binding and all formatting succeed.
            wdados = 0
        Catch ex As Exception
        End Try
    End Sub
End Class
