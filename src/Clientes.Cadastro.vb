' A customer register form that searches customers into a grid and shows the selected customer's
' open receivables and paid accounts in two more grids. It also creates, edits and deletes
' customers. Typing in the search box reloads all three grids, and the two account grids are keyed
' by column 5 of the current customer row. btnNovo and btnAlterar unlock the edit fields and set
' the shared V_TipoGravacao to 1 or 2. btnGravar reads that flag to call Gravar or Alterar, then
' relocks the fields. Login.wAcesso level 3 or higher decides whether edit and delete become
' available.
Option Explicit On
Imports System.Drawing.Printing
Partial Public Class Clientes
    Inherits System.Windows.Forms.Form

    Private WithEvents m_PrintDocument As PrintDocument
    Private WithEvents m_PrintDocument2 As PrintDocument

    ''' <summary>
    ''' Picks the query from the search combo and binds the first returned table. Widths are then
    ''' set by column name, so each query must return the Nome, Telefone, cnpj, cpf, email and
    ''' codigo columns. A missing one makes the width line throw, and there is no Try here.
    ''' </summary>
    Private Sub CarregaGrid()
        Dim L As New clnClientes
        ' The "Nome" test is case-sensitive but the CPF test is not. "nome" therefore falls
        ' through to the CNPJ query, while "cpf" still reaches the CPF query. Any other text also
        ' runs the CNPJ query.
        If cmbPesquisa.Text = "Nome" Then
            dgv.DataSource = L.Lista(txtNomes.Text).Tables(0)
        Else
            If cmbPesquisa.Text.ToUpper = "CPF" Then
                dgv.DataSource = L.LstCliCPF(txtNomes.Text).Tables(0)
            Else
                dgv.DataSource = L.LstCliCnpj(txtNomes.Text).Tables(0)
            End If
        End If
        dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
        dgv.Columns("Nome").Width = 180
        dgv.Columns("Telefone").Width = 90
        dgv.Columns("cnpj").Width = 90
        dgv.Columns("cpf").Width = 90
        dgv.Columns("email").Width = 160
        dgv.Columns("codigo").Width = 50
    End Sub
    ''' <summary>
    ''' Binds the selected customer's open receivables, then sums column 4 of every bound row into
    ''' the third tab's caption.
    ''' </summary>
    Private Sub CarregaGrid3()
        Try

            Dim L As New ClnContas
            ' Column 5 of the selected customer row is the key passed to the receivables query. If
            ' there is no current row, the exception is swallowed and the grid is left empty.
            dgvContasR.DataSource = Nothing
            dgvContasR.DataSource = L.ListaR(dgv.CurrentRow.Cells(5).Value).Tables(0)

            dgvContasR.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            dgvContasR.Columns("chkColuna").Width = 50
            dgvContasR.Columns("Documento").Width = 80
            dgvContasR.Columns("descricao").Width = 170
            dgvContasR.Columns("Data").Width = 70
            dgvContasR.Columns("Meses").Width = 40
            dgvContasR.Columns("valor").DefaultCellStyle.Format = "C2"
            dgvContasR.Columns("valor").Width = 90
            dgvContasR.Columns("Correcao").DefaultCellStyle.Format = "C2"
            dgvContasR.Columns("Correcao").Width = 90
            dgvContasR.Columns("Banco").Width = 40
            dgvContasR.Columns("Und").Width = 30
            dgvContasR.Columns("Seq").Width = 50
            ' These alignments use column positions rather than names, so they depend on the
            ' column order returned by ListaR. Reordering the query's columns moves the alignment
            ' to different columns.
            dgvContasR.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvContasR.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvContasR.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgvContasR.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgvContasR.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvContasR.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgvContasR.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvContasR.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvContasR.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Catch ex As Exception
        End Try
        ' This runs outside the Try, so it also runs when binding failed. After the DataSource is
        ' cleared and no table is bound, RowCount is 0, the loop is skipped and the caption shows
        ' a zero total. wdados is a shared counter declared outside this method.
        wdados = 0
        Dim v_Tot As Double = 0
        Do While wdados <= dgvContasR.RowCount - 1
            ' Each cell goes through CStr and then converts to Double. For example, rows of 100,5
            ' and 49,5 under a comma-decimal culture add up to 150 in v_Tot.
            v_Tot = v_Tot + CType(CStr(dgvContasR.Rows(wdados).Cells(4).Value), Double)
            wdados = wdados + 1
        Loop
        TabPage3.Text = "Contas em Aberto --> " & Format(Val(v_Tot), "c2")
    End Sub
    ''' <summary>
    ''' Sets a date window on the ClnContas object before calling ListaR2 with the same column-5 key
    ''' as CarregaGrid3. The window runs from 30 days before today to 30 days after, as dd/MM/yyyy
    ''' strings, with Tipo "P". Any failure is swallowed and leaves the paid-accounts grid empty.
    ''' </summary>
    Private Sub CarregaGrid4()
        Try
            Dim L As New ClnContas
            With L
                .DataIni = Format(DateAdd(DateInterval.Day, -30, Date.Now), "dd/MM/yyyy")
                .DataFin = Format(DateAdd(DateInterval.Day, 30, Date.Now), "dd/MM/yyyy")
                .Tipo = "P"
            End With
            dgvCtaPagas.DataSource = Nothing
            dgvCtaPagas.DataSource = L.ListaR2(dgv.CurrentRow.Cells(5).Value).Tables(0)
            dgvCtaPagas.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSkyBlue
            dgvCtaPagas.Columns("Documento").Width = 80
            dgvCtaPagas.Columns("descricao").Width = 205
            dgvCtaPagas.Columns("Data").Width = 70
            dgvCtaPagas.Columns("valor").DefaultCellStyle.Format = "C2"
            dgvCtaPagas.Columns("valor").Width = 90
            dgvCtaPagas.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvCtaPagas.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvCtaPagas.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prepares the form to insert a new customer. It clears and unlocks the fields, disables every
    ''' action except save, and moves to the data tab.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        txtRG.Text = " "
        txtInsc_Mun.Text = " "
        txtCredito.Text = 0.0
        txtBairro.Clear()
        mskCelular.Clear()
        mskCEP.Clear()
        txtCidade.Clear()
        mskCNPJ.Clear()
        mskCPF.Clear()
        txtEmail.Clear()
        mskFax.Clear()
        txtSite.Clear()
        mskTelefone.Clear()
        txtObservacao.Clear()
        txtNome.Clear()
        txtEndereco.Clear()
        txtContato.Clear()
        txtRG.Clear()
        txtInsc_Mun.Clear()
        ' Both combos must hold at least one item. Setting SelectedIndex to 0 on an empty list
        ' throws.
        cmbEstado.SelectedIndex = 0
        cmbTipoCadastro.SelectedIndex = 0
        cmbTipoCadastro.Enabled = True
        txtCredito.Enabled = True
        txtBairro.Enabled = True
        mskCelular.Enabled = True
        cmbEstado.Enabled = True
        mskCEP.Enabled = True
        txtCidade.Enabled = True
        mskCNPJ.Enabled = True
        mskCPF.Enabled = True
        txtEmail.Enabled = True
        mskFax.Enabled = True
        txtSite.Enabled = True
        mskTelefone.Enabled = True
        txtObservacao.Enabled = True
        txtNome.Enabled = True
        txtEndereco.Enabled = True
        txtContato.Enabled = True
        txtRG.Enabled = True
        txtInsc_Mun.Enabled = True
        txtRG.Enabled = True
        txtInsc_Mun.Enabled = True
        txtContato.Enabled = True
        txtSite.Enabled = True
        mskFax.Enabled = True
        txtCodCid.Enabled = True
        btnNovo.Enabled = False
        btnGravar.Enabled = True
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        txtNome.Focus()
        TabControl1.SelectedIndex = 1
        ' Mode 1 makes btnGravar force the code to 0 and call Gravar instead of Alterar.
        V_TipoGravacao = 1
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        ' In insert mode the code box is forced to 0 before it is read. In edit mode it must
        ' already hold an integer, or CInt below throws.
        If V_TipoGravacao = 1 Then
            TextBox3.Text = 0
        End If

        If txtNome.Text = "" Then
            MessageBox.Show("Digite um nome")
            txtNome.Focus()
            Exit Sub
        End If
        txtCredito.Text = Replace(txtCredito.Text, ",", ".")
        Dim C As New clnClientes
        With C
            .nome = Trim(txtNome.Text)
            .tipo_pessoa = ""
            .bairro = Trim(txtBairro.Text)
            .estado = Trim(cmbEstado.Text)
            .cep = Trim(mskCEP.Text)
            .data = Trim(Format(dtpData.Value, "dd/MM/yyyy"))
            .cidade = Trim(txtCidade.Text)
            .observacao = Trim(txtObservacao.Text)
            .cpf = Trim(mskCPF.Text)
            .cnpj = Trim(mskCNPJ.Text)
            .telefone = Trim(mskTelefone.Text)
            .celular = Trim(mskCelular.Text)
            .sexo = "M"
            .site = Trim(txtSite.Text)
            .email = Trim(txtEmail.Text)
            .contato = Trim(txtContato.Text)
            .inscmun = Trim(txtInsc_Mun.Text)
            .inscest = Trim(txtRG.Text)
            .endereco = Trim(txtEndereco.Text)
            .codigo = CInt(TextBox3.Text)
            .Credito = txtCredito.Text
            .TipoCadastro = cmbTipoCadastro.Text
            .CodCidade = txtCodCid.Text
        End With
        If V_TipoGravacao = 1 Then
            C.Gravar()
        Else
            C.Alterar()
        End If
        txtCredito.Text = Replace(txtCredito.Text, ".", ",")
        txtBairro.Enabled = False
        mskCelular.Enabled = False
        cmbEstado.Enabled = False
        mskCEP.Enabled = False
        txtCidade.Enabled = False
        mskCNPJ.Enabled = False
        mskCPF.Enabled = False
        txtEmail.Enabled = False
        mskFax.Enabled = False
        txtCredito.Enabled = False
        txtSite.Enabled = False
        mskTelefone.Enabled = False
        txtObservacao.Enabled = False
        txtNome.Enabled = False
        txtEndereco.Enabled = False
        txtContato.Enabled = False
        txtRG.Enabled = False
        txtInsc_Mun.Enabled = False
        cmbTipoCadastro.Enabled = False
        txtCodCid.Enabled = False
        TabControl1.SelectedIndex = 0
        btnGravar.Enabled = False
        btnNovo.Enabled = True
        ' After a save, edit and delete come back only for access level 3 or higher. An empty or
        ' non-numeric level gives Val 0, so both stay disabled.
        If Val(Login.wAcesso) >= 3 Then
            btnAlterar.Enabled = True
            btnExcluir.Enabled = True
        End If

        ' Only the customer grid is reloaded here. The two account grids keep their previous
        ' content until the next search or delete.
        CarregaGrid()

    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        ' Deletion runs only when the code is above 1, so a fresh record with code 0 and the
        ' record with code 1 are never deleted. Any other code asks for confirmation first.
        If Val(TextBox3.Text) > 1 Then
            Try
                Dim resp As Integer
                resp = MessageBox.Show("Deseja excluir o registro? " & txtNome.Text, TextBox3.Text, MessageBoxButtons.YesNo)
                If resp = vbYes Then
                    Dim x As New clnClientes
                    x.Excluir(TextBox3.Text)
                    MessageBox.Show("Registro excluído com sucesso", TextBox3.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' The grids reload whether or not the user confirmed. Errors from Excluir or from
                ' CarregaGrid go to the generic message. CarregaGrid3 and CarregaGrid4 swallow
                ' their own errors.
                TabControl1.SelectedIndex = 0
                CarregaGrid()
                CarregaGrid3()
                CarregaGrid4()
            Catch ex As Exception
                MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Runs on every keystroke. It resets the marked counter, hides GroupBox3 and reruns all three
    ''' queries. The two account grids then follow whichever row is current in the reloaded customer
    ''' grid.
    ''' </summary>
    Private Sub txtNomes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomes.TextChanged
        lblMarcados.Text = 0
        GroupBox3.Visible = False
        CarregaGrid()
        CarregaGrid3()
        CarregaGrid4()
    End Sub

    ''' <summary>
    ''' Mode 2 makes btnGravar call Alterar with the code already in TextBox3. Credit, name, CPF and
    ''' CNPJ unlock only at access level 3 or higher. Contact, site and fax stay locked in this mode
    ''' even though btnNovo unlocks them.
    ''' </summary>
    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        TabControl1.SelectedIndex = 1
        V_TipoGravacao = 2
        If Val(Login.wAcesso) >= 3 Then
            txtCredito.Enabled = True
            txtNome.Enabled = True
            mskCNPJ.Enabled = True
            mskCPF.Enabled = True
        End If
        txtEndereco.Enabled = True
        txtBairro.Enabled = True
        txtCidade.Enabled = True
        txtEmail.Enabled = True
        txtObservacao.Enabled = True
        cmbEstado.Enabled = True
        mskCelular.Enabled = True
        mskCEP.Enabled = True
        mskTelefone.Enabled = True
        cmbTipoCadastro.Enabled = True
        txtCodCid.Enabled = True
        txtInsc_Mun.Enabled = True
        txtRG.Enabled = True
        txtNome.Focus()
        btnNovo.Enabled = False
        btnGravar.Enabled = True
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        txtContato.Enabled = False
        txtSite.Enabled = False
        mskFax.Enabled = False
    End Sub
    ''' <summary>
    ''' A click on the tab control locks every edit field and disables save without saving, so
    ''' switching tabs mid-edit drops the pending save. V_TipoGravacao and the Novo, Alterar and
    ''' Excluir buttons are left as they were.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        txtCredito.Enabled = False
        mskCelular.Enabled = False
        cmbEstado.Enabled = False
        mskCEP.Enabled = False
        txtCidade.Enabled = False
        mskCNPJ.Enabled = False
        mskCPF.Enabled = False
        txtEmail.Enabled = False
        mskFax.Enabled = False
        txtSite.Enabled = False
        mskTelefone.Enabled = False
        txtObservacao.Enabled = False
        txtNome.Enabled = False
        txtEndereco.Enabled = False
        txtContato.Enabled = False
        txtRG.Enabled = False
        txtInsc_Mun.Enabled = False
        cmbTipoCadastro.Enabled = False
        txtCodCid.Enabled = False
        btnGravar.Enabled = False
    End Sub

End Class
