Imports System.Data.SqlClient

''' <summary>
''' Cadastro de Formas de Pagamento. The credit schedule (credito) is kept as ten 3-character day
''' counts at offsets 0, 4, 8 … 36, as FecCaixa and LancCreditos read it, so it is saved with its
''' full 39 characters, blanks included.
''' </summary>
Public Class FormaPgto

    ''' <summary>
    ''' Any value other than 1 makes btnGravar call Alterar instead of Gravar.
    ''' </summary>
    Dim V_TipoGravacao As Integer ' 1 - Inclusão / 2 - Alteração

    Private Sub CarregaGrid()
        Try
            dgv.DataSource = New ClnFormaPgt().Lista("").Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.Silver
            dgv.Columns("codigo").Width = 45
            dgv.Columns("forma").Width = 140
            dgv.Columns("credito").Width = 220
            ' Column 3 is right-aligned further below.
            dgv.Columns("taxa").DefaultCellStyle.Format = "N2"
            With dgv.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' dgv_Click and btnGravar lock the fields and btnNovo and btnAlterar unlock them. lblCodigo is
    ''' never editable, so the code is only set by loading or saving.
    ''' </summary>
    Private Sub Campos(ByVal habilita As Boolean)
        txtForma.Enabled = habilita
        txtDescricao.Enabled = habilita
        cmbTipoForma.Enabled = habilita
        cmbEstatus.Enabled = habilita
        cmbOpcCupom.Enabled = habilita
        txtTaxa.Enabled = habilita
        txtPrazo.Enabled = habilita
        txtAluguel.Enabled = habilita
        txtDesconto.Enabled = habilita
        mskCredito.Enabled = habilita
        dtpDataDisp.Enabled = habilita
        cmbBanco.Enabled = habilita
        cmbGerCred.Enabled = habilita
        cmbDispOrc.Enabled = habilita
        cmbSomaFec.Enabled = habilita
    End Sub

    Private Sub FormaPgto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Items are "codigo  Conta - Banco", so their first two characters carry the code that
        ' Seleciona and btnGravar read back.
        Dim readerBanco As SqlDataReader = New ClnBancos().ListarBanco("")
        While readerBanco.Read
            cmbBanco.Items.Add(readerBanco("codigo") & "  " & Trim(readerBanco("Conta")) & " - " & readerBanco("Banco"))
        End While
        readerBanco.Close()
        ' With no banks, index 0 is out of range; the exception is swallowed and the combo stays
        ' empty, which btnGravar then saves as "0".
        Try
            cmbBanco.SelectedIndex = 0
        Catch ex As Exception

        End Try
        cmbTipoForma.SelectedIndex = 0
        cmbEstatus.SelectedIndex = 0
        cmbOpcCupom.SelectedIndex = 0
        cmbGerCred.SelectedIndex = 0
        cmbDispOrc.SelectedIndex = 0
        cmbSomaFec.SelectedIndex = 0
        CarregaGrid()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>Selects the combo item that starts with the stored code (items are "code  text").</summary>
    Private Sub Seleciona(ByVal cmb As ComboBox, ByVal codigo As String)
        ' Compares the item's first two characters, trimmed, with the trimmed code. "05  ..."
        ' matches "05" but not "5", and a longer code never matches. When nothing matches, the
        ' combo keeps its previous selection.
        For Each item As String In cmb.Items
            If Trim(item.Substring(0, Math.Min(2, item.Length))) = Trim(codigo) Then
                cmb.SelectedItem = item
                Exit Sub
            End If
        Next
    End Sub

    Private Sub dgv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.Click
        Try
            ' The code is read from cell 0 of the current row. Any failure, no row selected
            ' included, is swallowed and leaves the form as it was.
            Dim dr As SqlDataReader = New ClnFormaPgt().PesqForma(dgv.CurrentRow.Cells(0).Value)
            If dr.Read Then
                lblCodigo.Text = dr("codigo")
                txtForma.Text = dr("forma")
                txtDescricao.Text = dr("descricao")
                Seleciona(cmbTipoForma, dr("tipoforma"))
                Seleciona(cmbEstatus, dr("estatus"))
                Seleciona(cmbOpcCupom, dr("opccupom"))
                txtTaxa.Text = dr("taxa")
                txtPrazo.Text = dr("prazo")
                txtAluguel.Text = dr("aluguel")
                txtDesconto.Text = dr("desconto")
                ' The stored 39-character schedule goes back into the mask unchanged.
                mskCredito.Text = dr("credito")
                dtpDataDisp.Value = dr("datadisp")
                Seleciona(cmbBanco, dr("banco"))
                ' These three combos are set by their whole text, the same text btnGravar saves,
                ' not by code prefix.
                cmbGerCred.Text = dr("gercred")
                cmbDispOrc.Text = dr("disporc")
                cmbSomaFec.Text = dr("somafec")
            End If
            dr.Close()
            Campos(False)
            btnGravar.Enabled = False
            btnNovo.Enabled = True
            ' Change and delete are offered only at access level 3 or more; lower levels can only
            ' view.
            If Val(Login.wAcesso) >= 3 Then
                btnAlterar.Enabled = True
                btnExcluir.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        V_TipoGravacao = 1
        ' Code 0 marks an unsaved record; btnGravar replaces it with the code UltimoRegistro
        ' returns.
        lblCodigo.Text = 0
        txtForma.Clear()
        txtDescricao.Clear()
        txtTaxa.Text = 0
        txtPrazo.Text = 0
        txtAluguel.Text = 0
        txtDesconto.Text = 0
        mskCredito.Clear()
        dtpDataDisp.Value = Date.Now
        Campos(True)
        btnNovo.Enabled = False
        btnGravar.Enabled = True
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        txtForma.Focus()
    End Sub

    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        V_TipoGravacao = 2
        Campos(True)
        btnNovo.Enabled = False
        btnGravar.Enabled = True
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        txtForma.Focus()
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        ' Nothing happens for code 0 or an empty label, that is for a record not yet saved.
        If Val(lblCodigo.Text) > 0 Then
            Try
                Dim resposta As Integer
                resposta = MessageBox.Show("Deseja excluir o registro? " & txtForma.Text, lblCodigo.Text, MessageBoxButtons.YesNo)
                If resposta = vbYes Then
                    Dim cln As New ClnFormaPgt
                    cln.Excluir(lblCodigo.Text)

                    ' Each deletion also writes an adjustment record with the code, name and user.
                    Dim oClnAcerto As New ClnAcerto
                    With oClnAcerto
                        .Observacao = "Excluida Forma de Pgto: " & lblCodigo.Text & " " & txtForma.Text
                        .Data = Date.Now
                        .Qtd = 0
                        .Usuario = Login.UsernameTextBox.Text
                    End With
                    oClnAcerto.Gravar()
                    MessageBox.Show("Registro excluído com sucesso", lblCodigo.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' The grid reloads whether or not the user confirmed.
                CarregaGrid()
            Catch ex As Exception
                MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
            End Try
        End If
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If Trim(txtForma.Text) = "" Then
            MessageBox.Show("Digite a Forma de Pagamento")
            txtForma.Focus()
            Exit Sub
        End If

        Dim cln As New ClnFormaPgt
        With cln
            .Codigo = lblCodigo.Text
            .Forma = Trim(txtForma.Text)
            .Descricao = Trim(txtDescricao.Text)
            ' Only the first character (two for OpcCupom) of the combo text is stored.
            .tipoForma = cmbTipoForma.Text.Substring(0, 1)
            .Estatus = cmbEstatus.Text.Substring(0, 1)
            .OpcCupom = cmbOpcCupom.Text.Substring(0, 2)
            ' Numbers go to the data class with a dot as decimal separator; blank is 0.
            .Taxa = Val(txtTaxa.Text.Replace(".", "").Replace(",", ".")).ToString.Replace(",", ".")
            ' Val stops at a comma, so "30" gives 30 and "1,5" gives 1.
            .Prazo = Val(txtPrazo.Text)
            ' Example: "1.234,5" becomes "1234.5", Val gives 1234.5, and ToString under a comma
            ' culture gives "1234,5", which the last Replace turns back into "1234.5".
            .Aluguel = Val(txtAluguel.Text.Replace(".", "").Replace(",", ".")).ToString.Replace(",", ".")
            .Desconto = Val(txtDesconto.Text.Replace(".", "").Replace(",", ".")).ToString.Replace(",", ".")
            ' Ten day counts of 3 digits at offsets 0, 4 … 36: the text keeps its 39 characters.
            .Credito = Strings.Left(mskCredito.Text & Space(39), 39)
            .DataDisp = Format(dtpDataDisp.Value, "dd/MM/yyyy")
            ' Example: "3  0012 - Caixa" gives "3", and an empty combo gives "0".
            .Banco = IIf(Trim(cmbBanco.Text) = "", "0", Trim(Strings.Left(cmbBanco.Text, 2)))
            .GerCredito = cmbGerCred.Text
            .DispOrc = cmbDispOrc.Text
            .SomaFec = cmbSomaFec.Text
            .Atualizacao = Format(Date.Now, "dd/MM/yyyy")
        End With

        If V_TipoGravacao = 1 Then
            cln.Gravar()
            ' Reads back the code of the new row so that Alterar and Excluir work on it without a
            ' reload.
            Dim rd As SqlDataReader = cln.UltimoRegistro("")
            If rd.Read Then lblCodigo.Text = rd("codigo")
            rd.Close()
        Else
            cln.Alterar()
        End If

        ' Returns the form to the same read-only state dgv_Click leaves it in.
        Campos(False)
        btnGravar.Enabled = False
        btnNovo.Enabled = True
        If Val(Login.wAcesso) >= 3 Then
            btnAlterar.Enabled = True
            btnExcluir.Enabled = True
        End If
        CarregaGrid()
    End Sub

End Class
