Imports System.Data.SqlClient

''' <summary>
''' Cadastro de Transportadoras. NFe copies ie, razao, endereco, bairro, cidade, estado, cep and
''' cnpj of the chosen carrier into the invoice, so every field is saved as text, never NULL, and
''' the CNPJ is saved as digits only.
''' </summary>
Public Class Transportadoras

    ''' <summary>
    ''' Set to 1 by btnNovo and to 2 by btnAlterar, and read by btnGravar, where any value other
    ''' than 1 takes the update path and skips the duplicate CNPJ check.
    ''' </summary>
    Dim V_TipoGravacao As Integer ' 1 - Inclusão / 2 - Alteração

    Sub CarregaGrid()
        Try
            Dim cln As New ClnTranportadoras
            ' Only the exact text "CNPJ" switches to LstTranspCNPJ; any other choice searches
            ' through Lista, both with the typed filter.
            If cmbPesquisa.Text = "CNPJ" Then
                dgv.DataSource = cln.LstTranspCNPJ(txtNomes.Text).Tables(0)
            Else
                dgv.DataSource = cln.Lista(txtNomes.Text).Tables(0)
            End If

            dgv.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Silver

            dgv.Columns("Razao").Width = 220
            dgv.Columns("Telefone").Width = 90
            dgv.Columns("CNPJ").Width = 100
            dgv.Columns("IE").Width = 50
            dgv.Columns("codigo").Width = 45

            ' Index 4 is the column dgv_Click reads as the carrier key, so the query's column
            ' order must keep it there.
            With dgv.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Label4, which holds the code, is not in this list, and btnAlterar locks two of these fields
    ''' again after calling it.
    ''' </summary>
    Private Sub Campos(ByVal habilita As Boolean)
        txtNome.Enabled = habilita
        txtEndereco.Enabled = habilita
        txtBairro.Enabled = habilita
        txtCidade.Enabled = habilita
        cmbEstado.Enabled = habilita
        mskCEP.Enabled = habilita
        mskCNPJ.Enabled = habilita
        txtIE.Enabled = habilita
        txtIM.Enabled = habilita
        mskTelefone.Enabled = habilita
        mskFax.Enabled = habilita
        txtEmail.Enabled = habilita
        txtSite.Enabled = habilita
        txtContato.Enabled = habilita
        dtpData.Enabled = habilita
    End Sub

    Private Sub Transportadoras_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both combos start on their first item before the first load, so the search mode is set
        ' when CarregaGrid reads it.
        cmbPesquisa.SelectedIndex = 0
        cmbEstado.SelectedIndex = 0
        CarregaGrid()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every keystroke in the filter box queries again.
    ''' </summary>
    Private Sub txtNomes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomes.TextChanged
        CarregaGrid()
    End Sub

    Private Sub cmbPesquisa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPesquisa.SelectedIndexChanged
        ' Changing the search mode starts from an empty filter.
        txtNomes.Clear()
        CarregaGrid()
    End Sub

    Private Sub dgv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.Click
        Try
            ' The key comes from cell 4 of the clicked row; with no current row the Catch leaves
            ' the form as it was.
            Dim reader As SqlDataReader = New ClnTranportadoras().ListarUsuario(dgv.CurrentRow.Cells(4).Value)

            If reader.Read Then
                ' Each column is assigned straight from the reader, so a NULL value throws. The
                ' Catch then skips the remaining fields, the locking of the fields and the button
                ' changes.
                Label4.Text = reader("cod_tra")
                txtNome.Text = reader("razao")
                txtEndereco.Text = reader("endereco")
                txtBairro.Text = reader("bairro")
                txtCidade.Text = reader("cidade")
                cmbEstado.Text = reader("estado")
                mskCEP.Text = reader("cep")
                mskCNPJ.Text = reader("cnpj")
                txtIE.Text = reader("ie")
                txtIM.Text = reader("im")
                ' Spaces are removed before the value reaches the masked box.
                mskTelefone.Text = CStr(reader("telefone")).Replace(" ", "")
                mskFax.Text = CStr(reader("fax")).Replace(" ", "")
                txtEmail.Text = reader("email")
                txtSite.Text = reader("site")
                txtContato.Text = reader("contato")
                dtpData.Value = reader("data")
            End If
            reader.Close()

            Campos(False)
            btnGravar.Enabled = False
            btnNovo.Enabled = True
            ' Editing and deletion open only from access level 3 up; Val gives 0 for an empty
            ' level.
            If Val(Login.wAcesso) >= 3 Then
                btnAlterar.Enabled = True
                btnExcluir.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.DoubleClick
        TabControl1.SelectedIndex = 1
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        ' Code 0 marks an unsaved record: btnExcluir refuses it, and btnGravar saves it with
        ' codigo 0 before reading the new code back.
        Label4.Text = 0
        txtNome.Clear()
        txtEndereco.Clear()
        txtBairro.Clear()
        txtCidade.Clear()
        mskCEP.Clear()
        mskCNPJ.Clear()
        txtIE.Clear()
        txtIM.Clear()
        mskTelefone.Clear()
        mskFax.Clear()
        txtEmail.Clear()
        txtSite.Clear()
        txtContato.Clear()
        cmbEstado.SelectedIndex = 0
        dtpData.Value = Date.Now

        Campos(True)
        btnNovo.Enabled = False
        btnGravar.Enabled = True
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        TabControl1.SelectedIndex = 1
        txtNome.Focus()

        V_TipoGravacao = 1
    End Sub

    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        Campos(True)
        ' Alterar does not write contato or fax, so they stay locked while editing.
        txtContato.Enabled = False
        mskFax.Enabled = False
        btnNovo.Enabled = False
        btnGravar.Enabled = True
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        TabControl1.SelectedIndex = 1
        txtNome.Focus()

        V_TipoGravacao = 2
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        ' Runs only for a loaded record with a code above 0.
        If Val(Label4.Text) > 0 Then
            Try
                Dim resposta As Integer
                resposta = MessageBox.Show("Deseja excluir o registro? " & txtNome.Text, Label4.Text, MessageBoxButtons.YesNo)
                If resposta = vbYes Then
                    Dim cln As New ClnTranportadoras
                    ' The deletion is followed by a ClnAcerto entry with Qtd 0 naming the code and
                    ' razão social.
                    cln.Excluir(Label4.Text)

                    Dim oClnAcerto As New ClnAcerto
                    With oClnAcerto
                        .Observacao = "Excluida Transportadora: " & Label4.Text & " " & txtNome.Text
                        .Data = Date.Now
                        .Qtd = 0
                        .Usuario = Login.UsernameTextBox.Text
                    End With
                    oClnAcerto.Gravar()
                    MessageBox.Show("Registro excluído com sucesso", Label4.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' The list tab and reload happen whether the user answered Yes or No.
                TabControl1.SelectedIndex = 0
                CarregaGrid()
            Catch ex As Exception
                MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
            End Try
        End If
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If txtNome.Text = "" Then
            MessageBox.Show("Digite a Razão Social")
            txtNome.Focus()
            Exit Sub
        End If

        ' Dots, commas, hyphens and slashes are stripped, so "11.222.333/0001-81" becomes
        ' "11222333000181". This digit string is what gets validated, checked for duplicates and
        ' saved.
        Dim vCnpj As String = Trim(mskCNPJ.Text).Replace(".", "").Replace(",", "").Replace("-", "").Replace("/", "")
        Dim validador As New valida_CNPJ_CPF
        validador.cnpj = vCnpj
        ' Validation runs for both insert and update, so no carrier is saved with a CNPJ the
        ' validator rejects.
        If validador.isCnpjValido = False Then
            MessageBox.Show("CNPJ fora da Validação")
            mskCNPJ.Focus()
            Exit Sub
        End If

        ' The duplicate check applies only to inserts; an update is not compared with other
        ' carriers' CNPJs.
        If V_TipoGravacao = 1 Then
            Dim rd As SqlDataReader = New ClnTranportadoras().PesquisaDocCliente(vCnpj)
            If rd.Read Then
                rd.Close()
                MessageBox.Show("Transportadora já Cadastrada..")
                mskCNPJ.Focus()
                Exit Sub
            End If
            rd.Close()
        End If

        Dim cln As New ClnTranportadoras
        With cln
            ' Val of Label4 gives 0 for a new record and the loaded code for an update.
            .codigo = Val(Label4.Text)
            .nome = Trim(txtNome.Text)
            .cnpj = vCnpj
            .inscest = Trim(txtIE.Text)
            .inscmun = Trim(txtIM.Text)
            .endereco = Trim(txtEndereco.Text)
            .bairro = Trim(txtBairro.Text)
            .cidade = Trim(txtCidade.Text)
            .estado = Trim(cmbEstado.Text)
            .cep = Trim(mskCEP.Text)
            .site = Trim(txtSite.Text)
            .email = Trim(txtEmail.Text)
            .telefone = Trim(mskTelefone.Text)
            .fax = Trim(mskFax.Text)
            .contato = Trim(txtContato.Text)
            ' The date is stored as dd/MM/yyyy text.
            .data = Format(dtpData.Value, "dd/MM/yyyy")
        End With

        If V_TipoGravacao = 1 Then
            cln.Gravar()
            ' After insertion the newest code is read back into Label4, so an Alterar or Excluir
            ' right after acts on the record just saved.
            Dim rd As SqlDataReader = cln.UltimoRegistro("")
            If rd.Read Then Label4.Text = rd("cod_tra")
            rd.Close()
        Else
            cln.Alterar()
        End If

        Campos(False)
        TabControl1.SelectedIndex = 0
        btnGravar.Enabled = False
        btnNovo.Enabled = True
        ' Same access rule as dgv_Click for re-enabling edit and delete.
        If Val(Login.wAcesso) >= 3 Then
            btnAlterar.Enabled = True
            btnExcluir.Enabled = True
        End If
        CarregaGrid()
    End Sub

End Class
