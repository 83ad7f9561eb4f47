' Event handlers for an NFe form that work from the selected row of dgvItens. Column 11 holds a
' key text of a three-character prefix followed by the 44-digit access key, and txtChavNFe and
' txtUltEvento hold copies of it. The handlers use that key to write an event-print command file,
' open the public consultation page, edit the NCM in column 6, or save an NFe number for the
' selected order.
Imports System.IO


Partial Public Class NFe
    Inherits System.Windows.Forms.Form

    Private Sub btnReenviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReenviar.Click

        ' When the company flag is "S" this only shows a message and returns.
        If Login.wEmpreNFe = "S" Then
            MessageBox.Show("Em processo de Liberação")
            Exit Sub
        End If

    End Sub

    Private Sub dgvItens_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvItens.Click
        Try

            ' Fills the key fields only while fewer than 30 characters are present, so a loaded
            ' key is not replaced by clicking another row.
            If txtChavNFe.Text.Length < 30 Then
                txtChavNFe.Text = Trim(dgvItens.CurrentRow.Cells(11).Value)
                txtUltEvento.Text = Trim(dgvItens.CurrentRow.Cells(11).Value)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgvItens_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvItens.DoubleClick

        If dgvItens.RowCount > 0 Then
            Dim msg = "Informe o Codigo NCM: "
            Dim titulo As String = Convert.ToString(dgvItens.CurrentRow.Cells(6).Value)
            Dim txtPadro As String
            Dim resp
            ' If the cell value cannot become a String, the input box falls back to an empty
            ' default.
            Try
                txtPadro = dgvItens.CurrentRow.Cells(6).Value
            Catch ex As Exception
                txtPadro = ""
            End Try

            resp = InputBox(msg, titulo, txtPadro, 200, 200)

            ' An empty answer, as returned on Cancel, leaves the cell unchanged.
            If resp <> "" Then
                dgvItens.CurrentRow.Cells(6).Value = resp
            End If
        Else
            MessageBox.Show("Verifique se o Pedido esta Selecionado", "Atenção")
        End If

    End Sub

    Private Sub btnUltEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUltEvent.Click

        If Login.wEmpreNFe = "S" Then
            ' A length over 46 means the prefix plus a full key are present, so Substring(3, 44)
            ' is valid.
            If txtUltEvento.Text.Length > 46 Then
                Dim arq As StreamWriter
                ' Overwrites ENT.Txt on each click instead of appending.
                arq = New StreamWriter(Login.wLocalACBr & "\ENT.Txt", False)
                ' The folder is the CNPJ with only digits, then "20" plus key characters 5–6 and
                ' 7–8, the year and month of the key's AAMM field. For example, AAMM 2305 gives
                ' the folder 202305.
                arq.WriteLine("NFe.ImprimirEvento(" & Login.wLocalNFeXML & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Enviado\Autorizados\" & "20" & txtChavNFe.Text.Substring(5, 2) & txtChavNFe.Text.Substring(7, 2) & "\" & txtUltEvento.Text.Substring(3, 44) & "_" & cmbSeqCCe.Text & "-procEventoNFe.xml" & ",,,1,true)")
                arq.Close()
            Else
                MessageBox.Show("Não foram Registrados Eventos nesta Operação", "Opa")
            End If
            Exit Sub
        End If

    End Sub

    Private Sub btnInfNNfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfNNfe.Click

        ' Runs only when column 11 has fewer than 3 characters, meaning no key is registered yet.
        If dgvItens.RowCount > 0 AndAlso CStr(dgvItens.CurrentRow.Cells(11).Value).Length < 3 Then
            Dim obj As New ClnVendas
            Dim msg = "Informe o Numero da NFe: "
            Dim titulo As String = "Registrar Numero de NFe"
            Dim txtPadro As String = dgvItens.CurrentRow.Cells(12).Value
            Dim resp = InputBox(msg, titulo, txtPadro, 200, 200)
            If resp = "" Then
                Exit Sub
            End If

            obj.Observacao = resp
            ' The order sequence comes from the PedFranquias grid's current row, not from
            ' dgvItens.
            obj.Sequencia = PedFranquias.dgv.CurrentRow.Cells(0).Value
            Try
                obj.PedidoAtuNFe()
            Catch ex As Exception
                MessageBox.Show("Operação não realizada", "Atenção")
            End Try
            ' Reloads the grid even when saving failed.
            CarregaGrid()
        Else
            MessageBox.Show("Não é possível realizar esta operação pois este pedido tem uma NFe registrada", "Atenção")
        End If

    End Sub

    Private Sub btnConSefaz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConSefaz.Click

        ' Opens the consultation page only when a full key follows the prefix.
        If txtChavNFe.Text.Length > 46 Then
            Process.Start("http://www.nfe.fazenda.gov.br/portal/consultaRecaptcha.aspx?tipoConteudo=XbSeqxE8pl8=&tipoConsulta=completa&nfe=" & txtChavNFe.Text.Substring(3, 44) & "&")
        End If

    End Sub

End Class
