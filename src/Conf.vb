''' <summary>
''' Shows the stored company record and this machine's local settings, and lets the user change and
''' save only the system update date. The load reads the first row from ClnVendas.VerifiEmp and
''' copies values from Login's fields. Saving first writes the date through AtuDadosLoja, then logs
''' the change with ClnAcerto, and only then reports success.
''' </summary>
Public Class Conf

    Private Sub Conf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objEmpresa As New ClnVendas
        ' VerifiEmp is called with an empty filter, and only the first row is used. With no row,
        ' every box keeps its designer value.
        Dim tabEmp As SqlClient.SqlDataReader = objEmpresa.VerifiEmp("")
        If tabEmp.Read Then
            txtRazao.Text = Trim(tabEmp("razao").ToString)
            txtCNPJ.Text = Trim(tabEmp("cnpj").ToString)
            txtEndereco.Text = Trim(tabEmp("endereco").ToString)
            txtNumero.Text = Trim(tabEmp("numero").ToString)
            txtGrupo.Text = Trim(tabEmp("grupo").ToString)
            txtNFe.Text = Trim(tabEmp("nfe").ToString)
            txtModoNFe.Text = Trim(tabEmp("modonfe").ToString)
            txtEmail.Text = Trim(tabEmp("email").ToString)
            txtSMTP.Text = Trim(tabEmp("smtp").ToString)
            txtPorta.Text = Trim(tabEmp("porta").ToString)
            ' The key is kept in Crypt form (see AtivSoft); it is shown as typed.
            txtChave.Text = Login.Crypt(Trim(tabEmp("chave_key").ToString))
            ' The IsDate guard keeps a null or non-date value from throwing, so the picker then
            ' keeps its current value.
            If IsDate(tabEmp("atualizacao")) Then dtpAtualizacao.Value = tabEmp("atualizacao")
        End If
        tabEmp.Close()

        ' Local settings Login read from WeldaVex.cfg.
        txtInstalacao.Text = Login.wLinha1
        txtServidor.Text = Login.wLinha2
        ' The host name is read live from the machine, not from stored settings.
        txtComputador.Text = System.Net.Dns.GetHostName()
        txtLocalACBr.Text = Login.wLocalACBr
        txtLocalFPro.Text = Login.wLocalFPro
        txtLocalImp.Text = Login.wLocalImp
        txtLocalNFe.Text = Login.wLocalNFe
        txtLocalNFeXML.Text = Login.wLocalNFeXML
        txtLocalNFePDF.Text = Login.wLocalNFePDF
        txtLocalNFeVali.Text = Login.wLocalNFeVali
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        ' Only the update date is written: Empresa.Atualizacao, which Login reads as wVerSistema.
        Dim objEmpresa As New ClnVendas
        ' The date is sent as day-first text with zero-padded day and month.
        objEmpresa.Atuali = Format(dtpAtualizacao.Value, "dd/MM/yyyy")
        objEmpresa.AtuDadosLoja()

        Dim objDados As New ClnAcerto
        With objDados
            .Observacao = "Data de Atualização do Sistema Alterada para " & Format(dtpAtualizacao.Value, "dd/MM/yyyy")
            ' CStr of Date.Now uses the current culture's format, unlike the fixed pattern used
            ' for the update date.
            .Data = CStr(Date.Now)
            .Qtd = CStr(0)
            .Usuario = Login.UsernameTextBox.Text
        End With
        ' The log entry is written only after AtuDadosLoja returns without throwing. Nothing is
        ' caught here, so a failure in either call skips the success message.
        objDados.Gravar()

        MessageBox.Show("Registro gravado com sucesso", "Registro do Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
