' Copies a carrier's record into the carrier fields when its row in the grid is clicked. The
' handler passes the first cell of the current row to ClnVendas.BuscaTransportadora and fills
' eight controls from the first returned record. Any exception clears all eight instead.
Partial Public Class NFe
    Inherits System.Windows.Forms.Form


    Private Sub dgvTransportadora_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTransportadora.Click
        Try
            ' With no current row this throws, and the Catch clears the fields.
            Dim identificador As String = dgvTransportadora.CurrentRow.Cells(0).Value
            Dim dr As SqlClient.SqlDataReader

            Dim Cln_Vendas As New ClnVendas
            dr = Cln_Vendas.BuscaTransportadora(identificador)
            Try

                ' With no matching record, the fields keep their previous values.
                If dr.Read = True Then
                    txtIETransp.Text = dr.Item("ie")

                    txtRazaoTransp.Text = dr.Item("razao")

                    txtEndTransp.Text = dr.Item("endereco")

                    txtBairTransp.Text = dr.Item("bairro")

                    txtCidTransp.Text = dr.Item("cidade")

                    txtUFTransp.Text = dr.Item("estado")

                    txtCEPTransp.Text = dr.Item("cep")

                    mskCNPJTransp.Text = dr.Item("cnpj")


                End If
            Finally
                ' Closing here also runs when an assignment throws, for example on a DBNull
                ' column.
                dr.Close()
            End Try

        Catch ex As Exception

            txtIETransp.Text = ""

            txtRazaoTransp.Text = ""

            txtEndTransp.Text = ""

            txtBairTransp.Text = ""

            txtCidTransp.Text = ""

            txtUFTransp.Text = ""

            txtCEPTransp.Text = ""

            mskCNPJTransp.Text = ""

        End Try
    End Sub
End Class
