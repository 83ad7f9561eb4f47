Public Class AtivSoft

    ''' <summary>
    ''' Reads the stored key the way Principal_Load does and puts it in Principal.wAtiv, the value
    ''' the timer compares with the key generated for this computer, so a key typed here is
    ''' checked from the next cycle on.
    ''' </summary>
    Private Sub VerificaChave()
        Dim objEmpresa As New ClnVendas
        Dim tabEmp As SqlClient.SqlDataReader = objEmpresa.VerifiEmp("")
        If tabEmp.Read Then
            Principal.wAtiv = Login.Crypt(Trim(tabEmp("chave_key").ToString))
        End If
        tabEmp.Close()
        If Login.wChv_Key.ToString <> Principal.wAtiv.ToUpper Then
            lblSituacao.ForeColor = Color.Red
            lblSituacao.Text = "Esta versão não foi ativada.."
        Else
            lblSituacao.ForeColor = Color.Green
            lblSituacao.Text = "Software Ativado"
        End If
    End Sub

    Private Sub AtivSoft_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The computer is shown as Principal's status bar shows it: host name and key code.
        lblComputador.Text = Principal.ToolStripStatusLabel3.Text
        lblChaveComp.Text = Principal.ToolStripStatusLabel4.Text
        VerificaChave()
        txtChave.Text = Principal.wAtiv
        txtChave.Focus()
    End Sub

    Private Sub btnAtivar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtivar.Click
        ' Stored through Login.Crypt, as Usuarios stores passwords; Principal reads it back with
        ' Crypt.
        Dim objSoft As New ClnVendas
        objSoft.AtuaSoft(Login.Crypt(Trim(txtChave.Text))).Close()

        Dim objDados As New ClnAcerto
        With objDados
            .Observacao = "Chave de Ativação do Software Alterada"
            .Data = CStr(Date.Now)
            .Qtd = CStr(0)
            .Usuario = Login.UsernameTextBox.Text
        End With
        objDados.Gravar()

        VerificaChave()
        MessageBox.Show(lblSituacao.Text, "Ativação de Software")
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
