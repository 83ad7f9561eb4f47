''' <summary>
''' Edits one purchase-order item: on load it copies the selected Compra.dgvItens row and order
''' label into its fields. On confirm it converts the number text, fills a ClnCompra, runs
''' AltDadosPedido then AltDadosEntrega, reloads two Compra grids and closes.
''' </summary>
Public Class AltProd
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub AltProd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Needs Compra open with a current row in dgvItens; grid column 3 is never read.
        lblCorSeq.Text = Compra.dgvItens.CurrentRow.Cells(0).Value
        lblCorPedido.Text = Compra.Label18.Text
        txtCorRefe.Text = Compra.dgvItens.CurrentRow.Cells(1).Value
        txtCorDesc.Text = Compra.dgvItens.CurrentRow.Cells(2).Value
        txtCorQtd.Text = Compra.dgvItens.CurrentRow.Cells(4).Value
        txtCorValor.Text = Compra.dgvItens.CurrentRow.Cells(5).Value
    End Sub

    Private Sub btnConfirmar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirmar.Click
        Dim pValor As String
        pValor = txtCorValor.Text
        If txtCorQtd.Text <> "" Then
            If pValor = "" Then
                ' An empty unit value sets the quantity to 0, which fails the check below, so
                ' nothing is saved.
                txtCorQtd.Text = 0
            Else
                ' Turns text like "1.234,56" into "1234.56" by dropping the dots and then changing
                ' the comma to a point.
                pValor = Replace(pValor, ".", "")
                pValor = Replace(pValor, ",", ".")
            End If
            txtCorQtd.Text = Replace(txtCorQtd.Text, ",", ".")
            ' A non-numeric or zero quantity leaves the form open with nothing saved.
            If IsNumeric(txtCorQtd.Text) AndAlso txtCorQtd.Text <> 0 Then
                Dim oCln As New ClnCompra
                With oCln
                    .Sequencia = Trim(lblCorSeq.Text)
                    .qtd_prod = txtCorQtd.Text
                    .CodPro = txtCorRefe.Text
                    .ValorUni = pValor
                    .Observacao = txtCorDesc.Text
                End With
                oCln.AltDadosPedido()
                oCln.AltDadosEntrega()

                Compra.CarregaGrid2()
                Compra.CarregaGrid4()
                Me.Close()

            End If
        Else
            Exit Sub
        End If
    End Sub
End Class
