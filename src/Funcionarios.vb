Imports System.Data.SqlClient
''' <summary>
''' Employee register (table Funcionario). V_TipoGravacao decides whether Gravar inserts (1) or
''' updates (2). Alterar rewrites every column, so a record is edited only after dgv_Click has
''' loaded all of it into the fields.
''' </summary>
Public Class Funcionarios
    ''' <summary>
    ''' btnNovo sets 1 and btnAlterar sets 2 before enabling btnGravar; any value other than 1, the
    ''' initial 0 included, makes btnGravar update.
    ''' </summary>
    Dim V_TipoGravacao As Integer ' 1 - Inclusão / 2 - Alteração

    ''' <summary>
    ''' Runs on every keystroke in txtNomes and on each filter combo change. If either filter text
    ''' is shorter than its Substring length, Substring throws and the empty Catch leaves the
    ''' previous grid in place.
    ''' </summary>
    Sub CarregaGrid()
        Try
            Dim cln As New clnFuncionarios
            With cln
                ' "    Geral" is shorter than a code item only after Trim, and Lista reads an empty
                ' Empresa as every company.
                .Empresa = Trim(cmbFiltroEmp.Text.Substring(0, 3))
                ' The status filter is the first letter of the combo text.
                .Estatus = Trim(cmbFiltroEst.Text.Substring(0, 1))
            End With
            dgv.DataSource = cln.Lista(txtNomes.Text).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Silver
            dgv.Columns("Nome").Width = 230
            dgv.Columns("Telefone").Width = 100
            dgv.Columns("cargo").Width = 120
            dgv.Columns("registro").Width = 75
            dgv.Columns("ferias").Width = 75
            dgv.Columns("cod_fun").Width = 50
            ' The salary shows as currency in the current culture; the stored value is unchanged.
            dgv.Columns("salario").DefaultCellStyle.Format = "C2"
            ' Column 5 (cod_fun) is the key that dgv_Click reads, so the column order of Lista
            ' matters.
            With dgv.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A date column written as '' comes back as 01/01/1900, and a NULL one as DBNull; both show
    ''' as an empty box.
    ''' </summary>
    Private Function TextoData(ByVal valor As Object) As String
        If IsDBNull(valor) OrElse Not IsDate(valor) Then Return ""
        ' Any year up to 1900 is blanked, not only 01/01/1900, so a real date in 1900 or earlier
        ' also shows as an empty box.
        If CDate(valor).Year <= 1900 Then Return ""
        Return Format(CDate(valor), "dd/MM/yyyy")
    End Function

    ''' <summary>Selects the item of a "code   name" combo whose code matches.</summary>
    Private Sub SelecionaItem(ByVal cmb As ComboBox, ByVal codigo As String)
        ' Starting from -1 means a code with no match leaves nothing selected, instead of the item
        ' of the previously loaded record.
        cmb.SelectedIndex = -1
        For i As Integer = 0 To cmb.Items.Count - 1
            ' Every item must be at least three characters long, or Substring throws. "12
            ' Centro" gives "12", which matches the code "12" because both sides are trimmed.
            If Trim(CStr(cmb.Items(i)).Substring(0, 3)) = Trim(codigo) Then
                cmb.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    Private Sub Campos(ByVal habilita As Boolean)
        ' pag.Controls lists only direct children, so text boxes and combos inside a nested
        ' container on these pages are not enabled or disabled here.
        For Each pag As TabPage In New TabPage() {TabPage2, TabPage3, TabPage4, TabPage5}
            For Each c As Control In pag.Controls
                If TypeOf c Is TextBox OrElse TypeOf c Is ComboBox Then c.Enabled = habilita
            Next
        Next
    End Sub

    Private Sub Limpa()
        For Each pag As TabPage In New TabPage() {TabPage2, TabPage3, TabPage4, TabPage5}
            For Each c As Control In pag.Controls
                ' Only text boxes are cleared; the combos are reset one by one below.
                If TypeOf c Is TextBox Then CType(c, TextBox).Clear()
            Next
        Next
        ' Numeric fields restart at 0, so a new record saved without touching them sends "0".
        ' lblCodigo at 0 is also the code sent on insert.
        lblCodigo.Text = 0
        txtSalario.Text = 0
        txtComissao.Text = 0
        txtQtdDep.Text = 0
        ' Index 0 of cmbControle and cmbEstatus are the items dgv_Click picks for "R" and "A".
        ' Index 1 of cmbValeTransp is the one it picks for any value other than "S".
        cmbSexo.SelectedIndex = 0
        cmbEstado.Text = "SP"
        cmbControle.SelectedIndex = 0
        cmbEstatus.SelectedIndex = 0
        cmbValeTransp.SelectedIndex = 1
        cmbTipoVt.SelectedIndex = -1
        ' Guarded because cmbEmpresa is empty when the access query returns no units.
        If cmbEmpresa.Items.Count > 0 Then cmbEmpresa.SelectedIndex = 0
    End Sub

    Private Sub Funcionarios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbFiltroEmp.Items.Clear()
        cmbEmpresa.Items.Clear()
        cmbTipoVt.Items.Clear()
        Dim lista As SqlDataReader
        Dim cln As New ClnFiliais
        ' Only users with unrestricted access get the "    Geral" item. Being first, it becomes
        ' the initial filter when Load sets cmbFiltroEmp to index 0.
        If Login.wUnidadeAcesso = "" Then 'SE USUARIO POSSUI PERMISSAO PARA OUTRAS UNIDADES
            lista = cln.ListarFiliais("")
            cmbFiltroEmp.Items.Add("    Geral")
        Else 'SE USUARIO POSSUI PERMISSAO APENAS A UNIDADE DE SEU CADASTRO
            lista = cln.ListarUsuario(Login.wUnidadeAcesso)
        End If
        While lista.Read
            ' Both combos use "code   name" text. SelecionaItem and every Substring(0, 3) read
            ' expect the code in the first three characters, e.g. "001   Matriz" gives "001".
            cmbFiltroEmp.Items.Add(lista.Item("cod_fil") & "   " & lista.Item("nomefantasia"))
            cmbEmpresa.Items.Add(lista.Item("cod_fil") & "   " & lista.Item("nomefantasia"))
        End While
        Dim vt As SqlDataReader = New clnFuncionarios().ListarVt("")
        While vt.Read
            cmbTipoVt.Items.Add(vt.Item("cod_vt") & "   " & vt.Item("nome"))
        End While
        ' Limpa selects the first company, so it must run after the combos are filled above.
        Limpa()
        Campos(False)
        cmbFiltroEst.SelectedIndex = 0
        ' Setting the index raises SelectedIndexChanged, which loads the grid.
        cmbFiltroEmp.SelectedIndex = 0
        ' Tab 0 is the list; the record fields live on the later tabs.
        TabControl1.SelectedIndex = 0
    End Sub

    Private Sub txtNomes_TextChanged(sender As Object, e As EventArgs) Handles txtNomes.TextChanged
        CarregaGrid()
    End Sub

    Private Sub cmbFiltroEmp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFiltroEmp.SelectedIndexChanged
        CarregaGrid()
    End Sub

    Private Sub cmbFiltroEst_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFiltroEst.SelectedIndexChanged
        CarregaGrid()
    End Sub

    ''' <summary>
    ''' Loads the whole record of the clicked row (cod_fun in cell 5) through ListarUsuario.
    ''' </summary>
    Private Sub dgv_Click(sender As Object, e As EventArgs) Handles dgv.Click
        Try
            Dim cln As New clnFuncionarios
            Dim r As SqlDataReader = cln.ListarUsuario(dgv.CurrentRow.Cells(5).Value)
            If r.Read Then
                ' lblCodigo keeps cod_fun for btnGravar (as Cod_Fun) and for btnExcluir.
                lblCodigo.Text = r("cod_fun")
                txtNome.Text = r("nome").ToString
                txtApelido.Text = r("apelido").ToString
                cmbSexo.Text = r("sexo").ToString
                txtEstCiv.Text = r("estciv").ToString
                txtNascimento.Text = TextoData(r("nascimento"))
                txtLocalNasc.Text = r("localnasc").ToString
                txtPai.Text = r("pai").ToString
                txtMae.Text = r("mae").ToString
                txtEndereco.Text = r("endereco").ToString
                txtBairro.Text = r("bairro").ToString
                txtCidade.Text = r("cidade").ToString
                cmbEstado.Text = r("estado").ToString
                txtCep.Text = r("cep").ToString
                txtTelefone.Text = r("telefone").ToString
                txtCelular.Text = r("celular").ToString
                txtEmail.Text = r("email").ToString
                txtGrau.Text = r("grau").ToString
                txtCpf.Text = r("cpf").ToString
                txtRg.Text = r("rg").ToString
                txtDataRg.Text = TextoData(r("datarg"))
                txtPis.Text = r("pis").ToString
                txtCadPis.Text = TextoData(r("datapis"))
                txtCtps.Text = r("ctps").ToString
                txtSerie.Text = r("serie").ToString
                txtCnh.Text = r("cnh").ToString
                txtVenCnh.Text = TextoData(r("vencnh"))
                txtTitulo.Text = r("titulo").ToString
                txtZona.Text = r("zona").ToString
                txtSecao.Text = r("secao").ToString
                txtReserv.Text = r("reservista").ToString
                txtCategoria.Text = r("categorese").ToString
                ' A company missing from cmbEmpresa, e.g. for a user limited to another unit,
                ' leaves no company selected.
                SelecionaItem(cmbEmpresa, r("empresa").ToString)
                txtCargo.Text = r("cargo").ToString
                txtRegistro.Text = TextoData(r("registro"))
                txtDemissao.Text = TextoData(r("demissao"))
                txtFerias.Text = TextoData(r("ferias"))
                txtExame.Text = TextoData(r("exame"))
                txtSalario.Text = r("salario").ToString
                txtComissao.Text = r("comissao").ToString
                txtTipoRem.Text = r("tiporem").ToString
                txtContrato.Text = r("contrato").ToString
                ' Anything but "R" is shown as extra staff, the way Filiais counts it.
                If r("controle").ToString = "R" Then
                    cmbControle.SelectedIndex = 0
                Else
                    cmbControle.SelectedIndex = 1
                End If
                ' Any status other than "A" selects the second item.
                If r("estatus").ToString = "A" Then
                    cmbEstatus.SelectedIndex = 0
                Else
                    cmbEstatus.SelectedIndex = 1
                End If
                txtJornadaTrab.Text = r("jornadatrab").ToString
                txtHorario1.Text = r("horario1").ToString
                txtAlmoco1.Text = r("almoco1").ToString
                txtHorario2.Text = r("horario2").ToString
                txtAlmoco2.Text = r("almoco2").ToString
                txtHorario3.Text = r("horario3").ToString
                txtAlmoco3.Text = r("almoco3").ToString
                If r("valetransp").ToString = "S" Then
                    cmbValeTransp.SelectedIndex = 0
                Else
                    cmbValeTransp.SelectedIndex = 1
                End If
                SelecionaItem(cmbTipoVt, r("tipovt").ToString)
                txtReferencia.Text = r("referencia").ToString
                txtObservacao.Text = r("observacao").ToString
                txtQtdDep.Text = r("qtddep").ToString
                txtNomeDep1.Text = r("nomedep1").ToString
                txtNomeDep2.Text = r("nomedep2").ToString
                txtNomeDep3.Text = r("nomedep3").ToString
                txtNomeDep4.Text = r("nomedep4").ToString
                txtNomeDep5.Text = r("nomedep5").ToString
                txtDataDep1.Text = TextoData(r("datadep1"))
                txtDataDep2.Text = TextoData(r("datadep2"))
                txtDataDep3.Text = TextoData(r("datadep3"))
                txtDataDep4.Text = TextoData(r("datadep4"))
                txtDataDep5.Text = TextoData(r("datadep5"))
                txtParDep1.Text = r("pardep1").ToString
                txtParDep2.Text = r("pardep2").ToString
                txtParDep3.Text = r("pardep3").ToString
                txtParDep4.Text = r("pardep4").ToString
                txtParDep5.Text = r("pardep5").ToString
            End If
            r.Close()
            ' Reached even when Read finds no row. An exception skips it, and the buttons keep
            ' their state.
            btnNovo.Enabled = True
            btnAlterar.Enabled = True
            btnExcluir.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgv_DoubleClick(sender As Object, e As EventArgs) Handles dgv.DoubleClick
        ' The Click that comes before the double click has already loaded the record, so this only
        ' switches to the fields tab.
        TabControl1.SelectedIndex = 1
    End Sub

    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        ' Limpa resets lblCodigo to 0 and the defaults before the fields are unlocked.
        V_TipoGravacao = 1
        Limpa()
        Campos(True)
        btnNovo.Enabled = False
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        btnGravar.Enabled = True
        btnCancelar.Enabled = True
        ' The grid is locked while editing, so a row click cannot reload the fields over unsaved
        ' changes.
        dgv.Enabled = False
        TabControl1.SelectedIndex = 1
        txtNome.Focus()
    End Sub

    Private Sub btnAlterar_Click(sender As Object, e As EventArgs) Handles btnAlterar.Click
        ' Fields are not cleared; they keep what dgv_Click loaded, and Alterar writes all of them
        ' back.
        V_TipoGravacao = 2
        Campos(True)
        btnNovo.Enabled = False
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        btnGravar.Enabled = True
        btnCancelar.Enabled = True
        dgv.Enabled = False
        TabControl1.SelectedIndex = 1
        txtNome.Focus()
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' Each check stops the save and opens the tab that holds the field: tab 1 for the name,
        ' tab 3 for company and admission.
        If Trim(txtNome.Text) = "" Then
            MessageBox.Show("Digite o Nome do Funcionário")
            TabControl1.SelectedIndex = 1
            txtNome.Focus()
            Exit Sub
        End If
        If cmbEmpresa.Text = "" Then
            MessageBox.Show("Selecione a Empresa")
            TabControl1.SelectedIndex = 3
            cmbEmpresa.Focus()
            Exit Sub
        End If
        ' The admission date is date arithmetic in the experience-contract report (ListaVExp),
        ' so a registered employee needs it as a date.
        If cmbControle.SelectedIndex = 0 AndAlso Not IsDate(txtRegistro.Text) Then
            MessageBox.Show("Data de Admissão inválida")
            TabControl1.SelectedIndex = 3
            txtRegistro.Focus()
            Exit Sub
        End If

        Dim cln As New clnFuncionarios
        With cln
            .Cod_Fun = Trim(lblCodigo.Text)
            .Nome = Trim(txtNome.Text)
            .Apelido = Trim(txtApelido.Text)
            .Sexo = cmbSexo.Text
            .EstCiv = Trim(txtEstCiv.Text)
            .Nascimento = Trim(txtNascimento.Text)
            .LocalNasc = Trim(txtLocalNasc.Text)
            .Pai = Trim(txtPai.Text)
            .Mae = Trim(txtMae.Text)
            .Endereco = Trim(txtEndereco.Text)
            .Bairro = Trim(txtBairro.Text)
            .Cidade = Trim(txtCidade.Text)
            .Estado = cmbEstado.Text
            .Cep = Trim(txtCep.Text)
            .Telefone = Trim(txtTelefone.Text)
            .Celular = Trim(txtCelular.Text)
            .Email = Trim(txtEmail.Text)
            .Grau = Trim(txtGrau.Text)
            .cpf = Trim(txtCpf.Text)
            .rg = Trim(txtRg.Text)
            .DataRg = Trim(txtDataRg.Text)
            .pis = Trim(txtPis.Text)
            .CadPis = Trim(txtCadPis.Text)
            .Ctps = Trim(txtCtps.Text)
            .Serie = Trim(txtSerie.Text)
            .Cnh = Trim(txtCnh.Text)
            .VenCnh = Trim(txtVenCnh.Text)
            .Titulo = Trim(txtTitulo.Text)
            .Zona = Trim(txtZona.Text)
            .Secao = Trim(txtSecao.Text)
            .Reserv = Trim(txtReserv.Text)
            .Categoria = Trim(txtCategoria.Text)
            .Empresa = Trim(cmbEmpresa.Text.Substring(0, 3))
            .Cargo = Trim(txtCargo.Text)
            .Registro = Trim(txtRegistro.Text)
            .Demissao = Trim(txtDemissao.Text)
            .Ferias = Trim(txtFerias.Text)
            .Exame = Trim(txtExame.Text)
            ' Converts the Brazilian number format to a dot decimal, e.g. "1.234,56" becomes
            ' "1234.56".
            .Salario = Trim(txtSalario.Text).Replace(".", "").Replace(",", ".")
            .Comissao = Trim(txtComissao.Text).Replace(".", "").Replace(",", ".")
            .TipoRem = Trim(txtTipoRem.Text)
            .Contrato = Trim(txtContrato.Text)
            ' Controle and Estatus store the first letter of the combo text, which dgv_Click maps
            ' back: "R" and "A" select index 0.
            .Controle = cmbControle.Text.Substring(0, 1)
            .Estatus = cmbEstatus.Text.Substring(0, 1)
            .JornadaTrab = Trim(txtJornadaTrab.Text)
            .Horario1 = Trim(txtHorario1.Text)
            .Almoco1 = Trim(txtAlmoco1.Text)
            .Horario2 = Trim(txtHorario2.Text)
            .Almoco2 = Trim(txtAlmoco2.Text)
            .Horario3 = Trim(txtHorario3.Text)
            .Almoco3 = Trim(txtAlmoco3.Text)
            ' The whole item text is stored. dgv_Click selects index 0 only when the stored value
            ' is exactly "S".
            .ValeTransp = cmbValeTransp.Text
            ' Limpa sets cmbTipoVt to -1, so a record with no voucher type saves an empty TipoVt.
            If cmbTipoVt.Text = "" Then
                .TipoVt = ""
            Else
                .TipoVt = Trim(cmbTipoVt.Text.Substring(0, 3))
            End If
            .Referencia = Trim(txtReferencia.Text)
            .Observacao = Trim(txtObservacao.Text)
            .qtdDep = Trim(txtQtdDep.Text)
            .NomeDep1 = Trim(txtNomeDep1.Text)
            .NomeDep2 = Trim(txtNomeDep2.Text)
            .NomeDep3 = Trim(txtNomeDep3.Text)
            .NomeDep4 = Trim(txtNomeDep4.Text)
            .NomeDep5 = Trim(txtNomeDep5.Text)
            .DataDep1 = Trim(txtDataDep1.Text)
            .DataDep2 = Trim(txtDataDep2.Text)
            .DataDep3 = Trim(txtDataDep3.Text)
            .DataDep4 = Trim(txtDataDep4.Text)
            .DataDep5 = Trim(txtDataDep5.Text)
            .ParDep1 = Trim(txtParDep1.Text)
            .ParDep2 = Trim(txtParDep2.Text)
            .ParDep3 = Trim(txtParDep3.Text)
            .ParDep4 = Trim(txtParDep4.Text)
            .ParDep5 = Trim(txtParDep5.Text)
            ' Both dates are set to today as dd/MM/yyyy text, on insert and on update alike.
            .Data = Format(Now, "dd/MM/yyyy")
            .Atualizacao = Format(Now, "dd/MM/yyyy")
        End With

        'Checar se é gravação ou Alteração
        If V_TipoGravacao = 1 Then
            ' After the insert, EditaRegistro("") is read to the end, and lblCodigo keeps the
            ' cod_fun of the last row returned.
            cln.Gravar()
            ' The new cod_fun, so that Alterar and Excluir act on the record just saved.
            Dim rs As SqlDataReader = cln.EditaRegistro("")
            While rs.Read
                lblCodigo.Text = rs("cod_fun")
            End While
            rs.Close()
        Else
            ' The update targets the Cod_Fun taken from lblCodigo.
            cln.Alterar()
        End If

        ' After saving, the fields lock, the grid unlocks, and the list tab reloads so the saved
        ' record appears.
        Campos(False)
        btnGravar.Enabled = False
        btnCancelar.Enabled = False
        btnNovo.Enabled = True
        btnAlterar.Enabled = True
        btnExcluir.Enabled = True
        dgv.Enabled = True
        TabControl1.SelectedIndex = 0
        CarregaGrid()
    End Sub

    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        Try
            ' With no record loaded, lblCodigo holds 0 from Limpa, so 0 is the code passed to
            ' Excluir.
            Dim vCod As String = lblCodigo.Text
            Dim RetDialog As Integer = MessageBox.Show("Deseja excluir o registro? " & txtNome.Text, vCod, MessageBoxButtons.YesNo)
            If RetDialog = vbYes Then
                Dim cln As New clnFuncionarios
                cln.Excluir(vCod)
                MessageBox.Show("Registro excluído com sucesso", vCod, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Limpa()
                btnAlterar.Enabled = False
                btnExcluir.Enabled = False
            End If
            ' The list tab reloads whether the answer is Yes or No.
            TabControl1.SelectedIndex = 0
            CarregaGrid()
        Catch ex As Exception
            ' Any exception in the delete or reload shows this same message.
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Cancel does not restore the fields: edited values stay in the boxes, and btnAlterar and
        ' btnExcluir stay disabled until the next row click.
        Campos(False)
        btnGravar.Enabled = False
        btnCancelar.Enabled = False
        btnNovo.Enabled = True
        dgv.Enabled = True
        TabControl1.SelectedIndex = 0
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
