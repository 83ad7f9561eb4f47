' Maintains branch records in a Windows form made of three parts: a list grid (dgv) filtered by
' txtNomes, a detail panel of text, masked and combo fields, and a second grid (dgvFunc) filled by
' ListaFunc. When a row is selected, either on load or by a click, the code passes the value in
' dgv's cell index 3 to ClnFiliais.ListarUsuario to fill the panel, and then to ListaFunc to
' refresh dgvFunc. btnNovo clears and unlocks the panel and sets V_TipoGravacao to 1. btnGravar
' locks the panel, copies it into a ClnFiliais object, inserts or updates according to that flag,
' and reloads the list. Deletion goes through ClnFiliais.Excluir and is followed by an audit entry
' written through ClnAcerto.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Filiais
    Inherits System.Windows.Forms.Form

#Region "Grids"

    ''' <summary>
    ''' Rebinds dgv to the first table returned by ClnFiliais.Lista for the text in txtNomes. It
    ''' runs on load, after each save and after each delete.
    ''' </summary>
    Private Sub CarregaGrid()

        ' Columns are set by name. If Lista renames or drops one, the error is shown and
        ' the remaining widths are left unset.
        Try


            Dim objCliente As New ClnFiliais

            dgv.DataSource = objCliente.Lista(txtNomes.Text).Tables(0)

            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgv.Columns("Nome").Width = 240

            dgv.Columns("codigo").Width = 30
            dgv.Columns("socio").Width = 160
            dgv.Columns("Cnpj").Width = 120
            dgv.Columns("Per").Width = 50

            ' Column 4 is chosen by position rather than by name, so this right alignment lands on
            ' whichever column comes fifth in the result of Lista.
            With dgv.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Fills dgvFunc for the branch key held in cell index 3 of dgv's current row, the same cell
    ''' the detail fill reads. Because the Catch is empty, a missing current row, a missing column
    ''' or a query error stops this method with no message.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try


            Dim objCliente As New ClnFiliais

            dgvFunc.DataSource = objCliente.ListaFunc(CStr(dgv.CurrentRow.Cells(3).Value)).Tables(0)

            dgvFunc.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            dgvFunc.Columns("Nome").Width = 200
            dgvFunc.Columns("Cargo").Width = 120
            dgvFunc.Columns("registro").Width = 90
            dgvFunc.Columns("codigo").Width = 50
            dgvFunc.Columns("controle").Width = 30

        Catch ex As Exception

        End Try
    End Sub
#End Region

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prepares the panel for a new branch. The defaults are a percent of "0" (0.0 converted to
    ''' text), 0 notice days, 3 for MesCalc and the first item in each combo.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        btnNovo.Enabled = False

        txtRazao.Clear()
        txtNomFant.Clear()
        txtEndereco.Clear()
        txtBairro.Clear()
        txtCidade.Clear()
        txtSocio.Clear()
        mskCEP.Clear()
        mskCpf.Clear()
        mskcnpj.Clear()
        txtRg.Clear()
        txtInscEst.Clear()
        txtInscMun.Clear()
        mskTelefone.Clear()
        txtPerc.Text = 0.0
        txtDias.Text = 0
        txtIP.Clear()
        txtSenha.Clear()
        txtMesCalc.Text = 3

        txtDias.Enabled = True
        dtpIniCont.Enabled = True
        dtpTerCont.Enabled = True
        dtpSeg.Enabled = True
        dtpVenSeg.Enabled = True
        txtDiasSeg.Enabled = True

        txtMesCalc.Enabled = True
        txtRazao.Enabled = True
        txtEndereco.Enabled = True
        txtBairro.Enabled = True
        txtCidade.Enabled = True
        txtNomFant.Enabled = True
        txtSocio.Enabled = True
        cmbEstado.Enabled = True
        txtRg.Enabled = True
        mskcnpj.Enabled = True
        txtInscEst.Enabled = True
        txtInscMun.Enabled = True
        mskCEP.Enabled = True
        mskCpf.Enabled = True
        mskTelefone.Enabled = True
        cmbEstado.Enabled = True
        cmbProFra.Enabled = True
        txtIP.Enabled = True
        txtSenha.Enabled = True
        txtPerc.Enabled = True
        txtICMS.Enabled = True
        txtPIS.Enabled = True
        txtCOFINS.Enabled = True
        cmbEstatus.Enabled = True
        btnGravar.Enabled = True
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        mskcnpj.Focus()

        cmbEstado.SelectedIndex = 0
        cmbEstatus.SelectedIndex = 0
        cmbProFra.SelectedIndex = 0
        ' A value of 1 makes the next btnGravar call take the insert path.
        V_TipoGravacao = 1

    End Sub
    ''' <summary>
    ''' The whole panel is locked before the Razao check runs, so a failed check re-enables only
    ''' txtRazao.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        dtpSeg.Enabled = False
        dtpVenSeg.Enabled = False
        txtDiasSeg.Enabled = False
        txtDias.Enabled = False
        dtpIniCont.Enabled = False
        dtpTerCont.Enabled = False
        txtMesCalc.Enabled = False
        txtRazao.Enabled = False
        txtEndereco.Enabled = False
        txtBairro.Enabled = False
        txtCidade.Enabled = False
        txtNomFant.Enabled = False
        txtSocio.Enabled = False
        cmbEstado.Enabled = False
        txtRg.Enabled = False
        mskcnpj.Enabled = False
        txtInscEst.Enabled = False
        txtInscMun.Enabled = False
        mskCEP.Enabled = False
        mskCpf.Enabled = False
        mskTelefone.Enabled = False
        cmbEstado.Enabled = False
        txtIP.Enabled = False
        txtSenha.Enabled = False
        txtPerc.Enabled = False
        cmbEstatus.Enabled = False
        txtNumNFe.Enabled = False
        cmbProFra.Enabled = False
        txtICMS.Enabled = False
        txtPIS.Enabled = False
        txtCOFINS.Enabled = False

        Dim NumPerc As String  'Essa rotina serve para converter o texto de txtpercentual em forma de numero para gravar no bd.

        NumPerc = txtPerc.Text
        ' Worked example: "1.234,56" loses its thousands dot to become "1234,56", and then the
        ' comma becomes a dot, giving "1234.56".
        NumPerc = Replace(NumPerc, ".", "")
        NumPerc = Replace(NumPerc, ",", ".")
        'Fim da converção.

        If txtRazao.Text = "" Then
            'Antes de Gravar, verifica no textbox se há a razão digitada, caso não tenha, apresenta um aviso.
            MessageBox.Show("Digite a Razão")
            ' The check compares the untrimmed text with "", so a Razao made only of spaces passes
            ' and is stored trimmed to empty.
            txtRazao.Enabled = True
            txtRazao.Focus()
            Exit Sub
        Else
            Dim ObjCliente As New ClnFiliais


            With ObjCliente
                .razao = Trim(txtRazao.Text)
                .nomefantasia = Trim(txtNomFant.Text)
                .telefone = Trim(mskTelefone.Text)
                .endereco = Trim(txtEndereco.Text)
                .bairro = Trim(txtBairro.Text)
                .estado = Trim(cmbEstado.Text)
                .cep = Trim(mskCEP.Text)
                .cidade = Trim(txtCidade.Text)
                .cpf = Trim(mskCpf.Text)
                .cnpj = Trim(mskcnpj.Text)
                .telefone = Trim(mskTelefone.Text)
                .socio = Trim(txtSocio.Text)
                .inscest = Trim(txtInscEst.Text)
                .inscmun = Trim(txtInscMun.Text)
                .data = Date.Now
                .rg = Trim(txtRg.Text)
                .codigo = txtCodigo.Text
                .MesCalc = txtMesCalc.Text
                .NumIp = Trim(txtIP.Text)
                .SenhaIp = Trim(txtSenha.Text)
                .Percente = NumPerc
                ' Only the first letter of each combo is stored: "Ativo" becomes "A", "Inativo"
                ' becomes "I", "Própria" becomes "P" and "Franquia" becomes "F". The reader code
                ' maps "A" and "P" back and sends every other value to Inativo or Franquia. If a
                ' combo's text is empty, Substring throws, and this method has no Try to catch it.
                .Estatus = cmbEstatus.Text.Substring(0, 1)
                .Pro_Fra = cmbProFra.Text.Substring(0, 1)
                .DiasCont = txtDias.Text
                .IniCont = dtpIniCont.Text
                .TerCont = dtpTerCont.Text
                .DiasSegu = txtDiasSeg.Text
                .IniSegu = dtpSeg.Text
                .TerSegu = dtpVenSeg.Text
                .NumNFe = txtNumNFe.Text
                .ICMS = txtICMS.Text
                .PIS = txtPIS.Text
                .COFINS = txtCOFINS.Text

            End With


            ' A flag of 1 runs Gravar and then ClnProduto.CriaTabFiliais(""). Any other value runs
            ' Alterar.
            If V_TipoGravacao = 1 Then
                ObjCliente.Gravar()
                'gravar e duplicar tabela de kits, com o proprio codigo da filial e a id do kit
                Dim objproduto_f As New ClnProduto
                objproduto_f.CriaTabFiliais("")


            Else
                ObjCliente.Alterar()
            End If

            ' The flag returns to 1 after either path, so the next save is an insert unless code
            ' outside this file changes the flag.
            V_TipoGravacao = 1
            btnNovo.Enabled = True
            btnAlterar.Enabled = True
            btnExcluir.Enabled = True
            btnGravar.Enabled = False
            CarregaGrid()

        End If

    End Sub

    ''' <summary>
    ''' Val reads empty or non-numeric text as 0 and reads "12abc" as 12. Because of the &gt; 1
    ''' test, those inputs and code 1 never reach the delete.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click


        If Val(txtCodigo.Text) > 1 Then


            Try

                Dim response As Integer
                ' MessageBox.Show returns a DialogResult. CStr turns it into its number and the
                ' Integer assignment converts that back, so Yes arrives as 6, which equals vbYes.
                response = CStr(MessageBox.Show("Deseja excluir o registro? " & txtRazao.Text, txtCodigo.Text, MessageBoxButtons.YesNo))

                If response = vbYes Then

                    Dim objCliente As New ClnFiliais
                    objCliente.Excluir(txtCodigo.Text)

                    ' After the delete, an audit record stores the deleted code and Razao, a
                    ' quantity of 0, and the user name taken from the Login form's
                    ' UsernameTextBox.
                    Dim objAcerto As New ClnAcerto
                    With objAcerto

                        .Observacao = "Excluido Filial : " & txtCodigo.Text & " " & txtRazao.Text
                        .Data = Date.Now()
                        .Qtd = 0
                        .Usuario = My.Forms.Login.UsernameTextBox.Text
                    End With
                    objAcerto.Gravar()


                    MessageBox.Show("Registro excluído com sucesso", _
                        txtCodigo.Text, MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)

                End If

                ' The grid reloads whether the user answered Yes or No.
                CarregaGrid()

            Catch ex As Exception
                ' Failures from both the delete and the audit write land here with the same
                ' message. If the audit write is the one that failed, Excluir has already run.
                MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor " & _
                                 "para exclusão(")
            End Try

        End If

    End Sub

    ''' <summary>
    ''' CarregaGrid must run first so that dgv has a current row before cell index 3 is read.
    ''' CarregaGrid2 then uses that same row.
    ''' </summary>
    Private Sub Filiais_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CarregaGrid()
        Dim dr As SqlDataReader = Nothing
        Try

            Dim obj As New ClnFiliais

            ' If the list is empty, CurrentRow is Nothing and the read throws. The empty Catch
            ' leaves the panel unfilled.
            dr = obj.ListarUsuario(CStr(dgv.CurrentRow.Cells(3).Value))

            If dr.Read() Then
                ' Assigning a DBNull column to a Text property throws. A null in any field
                ' therefore stops the fill there, leaves the later fields as they were, and skips
                ' the clearing of txtNomes.
                txtCodigo.Text = dr("cod_fil")
                txtMesCalc.Text = dr("mescalc")
                txtRazao.Text = dr("razao")
                txtNomFant.Text = dr("nomefantasia")
                txtEndereco.Text = dr("endereco")
                txtBairro.Text = dr("bairro")
                txtCidade.Text = dr("cidade")
                txtSocio.Text = dr("socio")
                cmbEstado.Text = dr("estado")
                mskcnpj.Text = dr("cnpj")
                txtInscEst.Text = dr("inscest")
                txtInscMun.Text = dr("inscmun")
                txtRg.Text = dr("rg")
                mskCEP.Text = dr("cep")
                mskCpf.Text = dr("cpf")
                mskTelefone.Text = dr("telefone")
                txtIP.Text = dr("numip")
                txtSenha.Text = dr("senhaip")
                txtPerc.Text = dr("percente")
                txtDias.Text = dr("AvisoCont")
                dtpIniCont.Text = dr("DataIniCont")
                dtpTerCont.Text = dr("DataTerCont")
                txtValCota.Text = dr("vendas")
                txtDiasSeg.Text = dr("AvisoSegu")
                dtpSeg.Text = dr("DataIniSegu")
                dtpVenSeg.Text = dr("DataTerSegu")
                txtNumNFe.Text = dr("NumNotaE")
                txtICMS.Text = dr("icms")
                txtPIS.Text = dr("pis")
                txtCOFINS.Text = dr("cofins")
                If CStr(dr("estatus")) = "A" Then
                    cmbEstatus.Text = "Ativo"
                Else
                    cmbEstatus.Text = "Inativo"
                End If
                If CStr(dr("pro_fra")) = "P" Then
                    cmbProFra.Text = "Própria"
                Else
                    cmbProFra.Text = "Franquia"
                End If


            End If

            ' txtNomes is cleared only after CarregaGrid has used it as the filter, so the next
            ' reload after a save or delete filters on empty text.
            txtNomes.Clear()
        Catch ex As Exception
        Finally
            ' The reader is closed on every path, including when Read or a field conversion
            ' throws.
            If dr IsNot Nothing Then dr.Close()
        End Try

        CarregaGrid2()

        ' btnNovo is made visible only here, and only for wAcesso of 9 or more. Nothing in this
        ' code hides it, so its starting visibility comes from the form's own settings.
        If My.Forms.Login.wAcesso >= 9 Then
            btnNovo.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Repeats the field mapping from Filiais_Load for the clicked row. Both lists must change
    ''' together, and btnGravar writes the same fields back under matching names.
    ''' </summary>
    Private Sub dgv_Click(sender As System.Object, e As System.EventArgs) Handles dgv.Click
        Dim dr As SqlDataReader = Nothing
        Try


            Dim obj As New ClnFiliais

            dr = obj.ListarUsuario(CStr(dgv.CurrentRow.Cells(3).Value))

            If dr.Read() Then
                txtCodigo.Text = dr("cod_fil")
                txtMesCalc.Text = dr("mescalc")
                txtRazao.Text = dr("razao")
                txtNomFant.Text = dr("nomefantasia")
                txtEndereco.Text = dr("endereco")
                txtBairro.Text = dr("bairro")
                txtCidade.Text = dr("cidade")
                txtSocio.Text = dr("socio")
                cmbEstado.Text = dr("estado")
                mskcnpj.Text = dr("cnpj")
                txtInscEst.Text = dr("inscest")
                txtInscMun.Text = dr("inscmun")
                txtRg.Text = dr("rg")
                mskCEP.Text = dr("cep")
                mskCpf.Text = dr("cpf")
                mskTelefone.Text = dr("telefone")
                txtIP.Text = dr("numip")
                txtSenha.Text = dr("senhaip")
                txtPerc.Text = dr("percente")
                txtDias.Text = dr("AvisoCont")
                dtpIniCont.Text = dr("DataIniCont")
                dtpTerCont.Text = dr("DataTerCont")
                txtValCota.Text = dr("vendas")
                txtDiasSeg.Text = dr("AvisoSegu")
                dtpSeg.Text = dr("DataIniSegu")
                dtpVenSeg.Text = dr("DataTerSegu")
                txtNumNFe.Text = dr("NumNotaE")
                txtICMS.Text = dr("icms")
                txtPIS.Text = dr("pis")
                txtCOFINS.Text = dr("cofins")
                If CStr(dr("estatus")) = "A" Then
                    cmbEstatus.Text = "Ativo"
                Else
                    cmbEstatus.Text = "Inativo"
                End If
                If CStr(dr("pro_fra")) = "P" Then
                    cmbProFra.Text = "Própria"
                Else
                    cmbProFra.Text = "Franquia"
                End If

            End If

        Catch ex As Exception
            ' Clearing txtCodigo makes Val return 0, so btnExcluir does nothing until a row loads.
            ' The message is shown only when a row is current, so clicks on an empty grid stay
            ' silent.
            txtCodigo.Text = ""
            If dgv.CurrentRow IsNot Nothing Then MessageBox.Show(ex.Message)
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

        ' This runs even after a failed fill and uses whatever row is current.
        CarregaGrid2()

    End Sub

End Class
