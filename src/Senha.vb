''' <summary>
''' Alterar Senha: the signed-in user changes their own password. The current password must match
''' the stored one; the new one is stored through Login.Crypt, as Usuarios stores it.
''' </summary>
Public Class Senha

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click

        Dim rd As SqlClient.SqlDataReader
        rd = New ClnLogin().LocalizarUsuario(Login.UsernameTextBox.Text)
        If Not rd.Read OrElse Trim(rd("senha").ToString) <> Trim(Login.Crypt(Trim(txtSenhaAtual.Text))) Then
            rd.Close()
            MessageBox.Show("Senha atual não confere..")
            txtSenhaAtual.Clear()
            txtSenhaAtual.Focus()
            Exit Sub
        End If
        rd.Close()

        If Trim(txtNovaSenha.Text) = "" Then
            MessageBox.Show("Digite a Nova Senha")
            txtNovaSenha.Focus()
            Exit Sub
        End If
        If Trim(txtNovaSenha.Text) <> Trim(txtConfirma.Text) Then
            MessageBox.Show("A confirmação não confere com a Nova Senha")
            txtConfirma.Clear()
            txtConfirma.Focus()
            Exit Sub
        End If

        Dim cln As New ClnLogin
        With cln
            .Usuario = Trim(Login.UsernameTextBox.Text)
            .Senha = Login.Crypt(Trim(txtNovaSenha.Text))
        End With
        cln.AltSen()

        MessageBox.Show("Senha alterada com sucesso")
        Me.Close()

    End Sub

End Class
