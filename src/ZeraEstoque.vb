''' <summary>
''' Lists the branches in a combo box when the form loads, each item being the branch code and its
''' trade name. After a Yes confirmation, it zeroes the selected branch's stock through ClnProduto
''' and then records the action as a ClnAcerto entry. The combo text is the shared state: its first
''' three characters pick the branch, and the full text appears in the prompt and in the note.
''' </summary>
Public Class ZeraEstoque

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub ZeraEstoque_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.cmbEmpresa.Items.Clear()
        Dim objdr As SqlClient.SqlDataReader
        Dim objFil As New ClnFiliais
        objdr = objFil.ListarFiliais("")
        Do While objdr.Read = True
            Me.cmbEmpresa.Items.Add(objdr.Item("cod_fil") & "   " & objdr.Item("nomefantasia"))
        Loop
        ' Selects the first branch so the combo text is never empty on confirm.
        Me.cmbEmpresa.SelectedIndex = 0
    End Sub

    Private Sub btnConfirmar_Click(sender As System.Object, e As System.EventArgs) Handles btnConfirmar.Click
        Dim resultado As Integer

        ' CStr of the returned DialogResult gives its numeric string, and CInt turns it back, so
        ' the comparison below still matches.
        resultado = CInt(CStr(MessageBox.Show("Deseja Realmente Zerar o Estoque da unidade: " & Me.cmbEmpresa.Text, "< * Zerar Estoque * >", MessageBoxButtons.YesNo)))
        ' Only a Yes answer continues.
        If resultado = DialogResult.Yes Then
            Dim Produto As New ClnProduto
            ' The branch code is the first three characters of the item text, as in the other
            ' forms; Trim drops the padding after a shorter code.
            Produto.ZeraEstoque(Trim(Me.cmbEmpresa.Text.Substring(0, 3)))

            ' The log entry is written only after ZeraEstoque returns without an exception. Its
            ' quantity is 0, and it records the current time and the user name typed on the login
            ' form.
            Dim objDados As New ClnAcerto
            With objDados
                .Observacao = "Foi Zerado o estoque da unidade: " & Me.cmbEmpresa.Text
                .Data = CStr(Date.Now)
                .Qtd = CStr(0)
                .Usuario = My.Forms.Login.UsernameTextBox.Text
            End With
            objDados.Gravar()

            MessageBox.Show("Processo Concluído", "Resultado", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
End Class
