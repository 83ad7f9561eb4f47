' Lists records on a Windows form and lets the user create, edit, save and delete them.
' CarregaGrid fills the main grid dgv. CarregaGrid2 to CarregaGrid5 fill four more grids, each
' keyed on the fifth cell of dgv's current row, so dgv must be loaded before them. btnNovo and
' btnAlterar unlock the input fields and set the shared V_TipoGravacao to 1 or 2, and btnGravar
' reads it to call Gravar or Alterar on a clnFornecedor built from the fields. Label4 holds the
' record code used to save and to delete, and after either action all five grids are reloaded and
' PicFoto is refreshed from dgvProdutos.
Imports System.IO

Partial Public Class Fornecedor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the form with no save check, so unsaved field edits are dropped.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Sub CarregaGrid()
        Dim cln As New clnFornecedor
        ' Any text in TextBox1, even one space, makes Lista2 run on it and txtNomes is ignored.
        ' Only when TextBox1 is empty does Lista run on txtNomes.
        If TextBox1.Text.Length > 0 Then
            dgv.DataSource = cln.Lista2(TextBox1.Text).Tables(0)
        Else
            dgv.DataSource = cln.Lista(txtNomes.Text).Tables(0)
        End If

        dgv.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Silver

        ' Columns looked up by name must exist in the returned table. A missing name yields
        ' Nothing and setting Width throws, and nothing in this method catches that.
        dgv.Columns(0).Width = 240
        dgv.Columns("Telefone").Width = 100
        dgv.Columns("cnpj").Width = 120
        dgv.Columns("email").Width = 170
        dgv.Columns("codigo").Width = 50
        dgv.Columns("Aux").Width = 50

        ' Columns are addressed here by position, so these alignments depend on the column order
        ' of the returned table.
        With dgv.Columns(4)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        With dgv.Columns(5)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With

    End Sub

    ''' <summary>
    ''' Depends on dgv having a current row. If the lookup or any column setup fails, the grid is
    ''' hidden rather than cleared, and it shows again on the next successful load.
    ''' </summary>
    Sub CarregaGrid2()
        Try
            dgvCompras.Visible = True
            Dim cln As New ClnCompra
            ' The fifth cell of the selected dgv row is passed as text. CarregaGrid3, CarregaGrid4
            ' and CarregaGrid5 use the same cell, so all four detail grids follow one selected
            ' row.
            dgvCompras.DataSource = cln.Lista(CStr(dgv.CurrentRow.Cells(4).Value)).Tables(0)

            dgvCompras.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Silver

            dgvCompras.Columns("pedido").Width = 50
            dgvCompras.Columns("Data").Width = 80
            dgvCompras.Columns("Representante").Width = 150
            ' "C2" shows the value as currency with two decimals in the current culture.
            dgvCompras.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgvCompras.Columns("Valor").Width = 80

            With dgvCompras.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCompras.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
        Catch ex As Exception
            dgvCompras.Visible = False
        End Try

    End Sub

    Sub CarregaGrid3()
        ' On a failure, such as having no current supplier row, the grid is cleared.
        Try
            ' Unlike CarregaGrid2, a failure here leaves the grid visible but empty.
            Dim cln As New ClnContas

            dgvContasP.DataSource = cln.ListaP(CStr(dgv.CurrentRow.Cells(4).Value)).Tables(0)

            dgvContasP.AlternatingRowsDefaultCellStyle.BackColor = Color.Wheat

            dgvContasP.Columns("Pedido").Width = 50
            dgvContasP.Columns("Data").Width = 70
            dgvContasP.Columns("descricao").Width = 150
            dgvContasP.Columns("valor").DefaultCellStyle.Format = "C2"
            dgvContasP.Columns("valor").Width = 90

            With dgvContasP.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvContasP.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvContasP.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
        Catch ex As Exception
            dgvContasP.DataSource = Nothing
        End Try

    End Sub

    Sub CarregaGrid4()
        Try
            Dim cln As New clnFornecedor
            ' The estatus value is set on the object before ListaPro runs. It is the only input
            ' that differs from CarregaGrid5, which uses "I" and fills dgvProdutos's counterpart
            ' dgvProIna.
            cln.estatus = "A"

            dgvProdutos.DataSource = cln.ListaPro(CStr(dgv.CurrentRow.Cells(4).Value)).Tables(0)

            dgvProdutos.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGreen
            With dgvProdutos
                .Columns("Descricao").Width = 160
                .Columns("Valor").DefaultCellStyle.Format = "C2"
                .Columns("Valor").Width = 80
                .Columns("Fator").DefaultCellStyle.Format = "C2"
                .Columns("Fator").Width = 70
                .Columns("Custo").DefaultCellStyle.Format = "C2"
                .Columns("Custo").Width = 70
                ' Only this grid sizes a "Barras" column. CarregaGrid5 leaves that column at its
                ' default width.
                .Columns("Barras").Width = 60
                .Columns("Seq").Width = 50
                With dgvProdutos.Columns(1)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                End With
                With dgvProdutos.Columns(2)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                End With
                With dgvProdutos.Columns(3)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                End With
                With dgvProdutos.Columns(5)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                End With
            End With

        Catch ex As Exception
            dgvProdutos.DataSource = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors CarregaGrid4 with estatus "I", a different row color and no Barras width. A failure
    ''' clears dgvProIna.
    ''' </summary>
    Sub CarregaGrid5()
        Try
            Dim cln As New clnFornecedor
            cln.estatus = "I"

            dgvProIna.DataSource = cln.ListaPro(CStr(dgv.CurrentRow.Cells(4).Value)).Tables(0)

            dgvProIna.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSkyBlue
            With dgvProIna
                .Columns("Descricao").Width = 160
                .Columns("Valor").DefaultCellStyle.Format = "C2"
                .Columns("Valor").Width = 80
                .Columns("Fator").DefaultCellStyle.Format = "C2"
                .Columns("Fator").Width = 70
                .Columns("Custo").DefaultCellStyle.Format = "C2"
                .Columns("Custo").Width = 70
                .Columns("Seq").Width = 50
                With dgvProIna.Columns(1)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                End With
                With dgvProIna.Columns(2)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                End With
                With dgvProIna.Columns(3)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                End With
                With dgvProIna.Columns(5)
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                End With
            End With

        Catch ex As Exception
            dgvProIna.DataSource = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new record. Every input is cleared, the state combo goes back to its first item and
    ''' the purchase field is reset to 0. The fields are then unlocked and the tab at index 1 is
    ''' selected.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        txtBairro.Clear()
        mskCEP.Clear()
        txtCidade.Clear()
        mskCPF_CNPJ.Clear()
        txtEmail.Clear()
        mskFax.Clear()
        txtSite.Clear()
        mskTelefone.Clear()
        txtNome.Clear()
        txtEndereco.Clear()
        txtcontato.Clear()
        txtNomeFant.Clear()
        cmbEstado.SelectedIndex = 0

        txtBairro.Enabled = True
        cmbEstado.Enabled = True
        mskCEP.Enabled = True
        txtCidade.Enabled = True
        mskCPF_CNPJ.Enabled = True
        txtEmail.Enabled = True
        mskFax.Enabled = True
        txtSite.Enabled = True
        mskTelefone.Enabled = True
        txtNomeFant.Enabled = True
        txtNome.Enabled = True
        txtEndereco.Enabled = True
        txtcontato.Enabled = True
        txtcontato.Enabled = True
        txtSite.Enabled = True
        mskFax.Enabled = True
        cmbEstatus.Enabled = True
        cmbDisponivel.Enabled = True
        txtReferencia.Enabled = True
        ' The Integer 0 is converted to the text "0" when assigned to Text.
        txtCompra.Text = 0
        txtCompra.Enabled = True
        txtCondPgto.Enabled = True
        ' Only Gravar stays enabled until a save succeeds. Gravar then restores the other three
        ' buttons.
        btnNovo.Enabled = False
        btnGravar.Enabled = True
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        txtNome.Focus()
        TabControl1.SelectedIndex = 1

        ' A value of 1 makes btnGravar reset the code in Label4 to 0 and call Gravar.
        V_TipoGravacao = 1
    End Sub

    ''' <summary>
    ''' Edits the record already on the form. The fields are unlocked without clearing, so their
    ''' current values become the starting point.
    ''' </summary>
    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        txtBairro.Enabled = True
        cmbEstado.Enabled = True
        mskCEP.Enabled = True
        txtCidade.Enabled = True
        mskCPF_CNPJ.Enabled = True
        txtEmail.Enabled = True
        mskFax.Enabled = True
        txtSite.Enabled = True
        mskTelefone.Enabled = True
        txtNome.Enabled = True
        txtEndereco.Enabled = True
        txtcontato.Enabled = True
        txtcontato.Enabled = True
        txtSite.Enabled = True
        mskFax.Enabled = True
        txtNomeFant.Enabled = True
        cmbEstatus.Enabled = True
        cmbDisponivel.Enabled = True
        txtReferencia.Enabled = True
        txtCompra.Enabled = True
        txtCondPgto.Enabled = True
        btnNovo.Enabled = False
        btnGravar.Enabled = True
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        txtNome.Focus()
        TabControl1.SelectedIndex = 1

        ' Any value other than 1 sends btnGravar to Alterar, which keeps the code that Label4
        ' already shows.
        V_TipoGravacao = 2
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Try
            Dim resposta As Integer
            ' Label4.Text serves both as the dialog caption and, below, as the code of the record
            ' to delete.
            resposta = MessageBox.Show("Deseja excluir o registro? " & txtNome.Text, Label4.Text, MessageBoxButtons.YesNo)

            ' MessageBox.Show returns a DialogResult, which is stored as an Integer.
            ' DialogResult.Yes and vbYes both equal 6, so the comparison matches a Yes answer.
            If resposta = vbYes Then
                Dim cln As New clnFornecedor

                cln.Excluir(Label4.Text)
                MessageBox.Show("Registro excluído com sucesso", Label4.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' The grids are reloaded whether the user answered Yes or No. dgv comes first because
            ' the other four read its current row.
            TabControl1.SelectedIndex = 0
            CarregaGrid()
            CarregaGrid2()
            CarregaGrid3()
            CarregaGrid4()
            CarregaGrid5()

            Try
                ' Reads the sixth column of the current product row as raw image bytes. A missing
                ' row, a null or non-byte value, or bytes that are not a valid image all end in
                ' the catch, which shows a resource icon instead.
                Dim bytearray = DirectCast(dgvProdutos.CurrentRow.Cells(6).Value, Byte())
                Dim memorystream As New MemoryStream(bytearray)
                PicFoto.Image = System.Drawing.Image.FromStream(memorystream)
            Catch ex As Exception
                PicFoto.Image = My.Resources.icon_perguntas
            End Try


        Catch ex As Exception
            ' Shows only a generic message for any failure in the block, including failures while
            ' reloading the grids.
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        ' For a new record the code is forced to "0" before it is copied into .codigo below.
        If V_TipoGravacao = 1 Then
            Label4.Text = 0
        End If

        ' Each check stops at the first empty field and focuses it. The fields stay enabled and
        ' the mode is kept, so the user can correct the value and press Gravar again.
        If txtNome.Text = "" Then
            MessageBox.Show("Digite a Razão Social")
            txtNome.Focus()
            Exit Sub
        End If

        If txtNomeFant.Text = "" Then
            MessageBox.Show("Digite o Nome Fantasia")
            txtNomeFant.Focus()
            Exit Sub
        End If

        ' The document number is counted after trimming and removing ".", "-" and "/". For
        ' example, "12.3" becomes "123" and passes with length 3, while "1." becomes "1" and
        ' fails.
        If Trim(mskCPF_CNPJ.Text).Replace(".", "").Replace("-", "").Replace("/", "").Length < 2 Then
            MessageBox.Show("CNPJ ou CPF fora da Validação")
            mskCPF_CNPJ.Focus()
            Exit Sub
        End If

        If cmbEstatus.Text = "" Then
            MessageBox.Show("Selecione o Status")
            cmbEstatus.Focus()
            Exit Sub
        End If

        If cmbDisponivel.Text = "" Then
            MessageBox.Show("Selecione a Disponibilidade")
            cmbDisponivel.Focus()
            Exit Sub
        End If

        Dim cln As New clnFornecedor
        With cln
            .nome = Trim(txtNome.Text)
            .nomefantasia = Trim(txtNomeFant.Text)

            .bairro = Trim(txtBairro.Text)
            .estado = Trim(cmbEstado.Text)
            .cep = Trim(mskCEP.Text)
            ' The picker date is stored as day/month/year text.
            .data = Trim(Format(dtpData.Value, "dd/MM/yyyy"))
            .cidade = Trim(txtCidade.Text)
            ' The same stripping as the check above is applied, so only the remaining characters
            ' are stored.
            .cpf_cnpj = Trim(mskCPF_CNPJ.Text).Replace(".", "").Replace("-", "").Replace("/", "")
            .telefone = Trim(mskTelefone.Text)
            .fax = Trim(mskFax.Text)
            .email = Trim(txtEmail.Text)
            .site = Trim(txtSite.Text)
            .contato = Trim(txtcontato.Text)
            .endereco = Trim(txtEndereco.Text)
            .codigo = Trim(Label4.Text)
            .Desconto = 0
            .Referencia = Trim(txtReferencia.Text)
            ' Only the first letter of each combo is stored. An empty combo text is rejected
            ' before anything is saved.
            .estatus = cmbEstatus.Text.Substring(0, 1)
            .Disponivel = cmbDisponivel.Text.Substring(0, 1)
            ' Converts a comma-decimal entry to a dot-decimal one. For example, "1.234,56" loses
            ' its thousands dot to give "1234,56", and the comma then becomes a dot to give
            ' "1234.56".
            .Compra = txtCompra.Text.Replace(".", "").Replace(",", ".")
            .CondPagamento = txtCondPgto.Text
        End With

        ' Mode 1, set by btnNovo, inserts a record. Mode 2 from btnAlterar, or any other value,
        ' updates one.
        If V_TipoGravacao = 1 Then
            cln.Gravar()
        Else
            cln.Alterar()
        End If

        ' After saving, the fields are locked again and the buttons go back to the browsing state.
        txtBairro.Enabled = False
        cmbEstado.Enabled = False
        txtNomeFant.Enabled = False
        mskCEP.Enabled = False
        txtCidade.Enabled = False
        mskCPF_CNPJ.Enabled = False
        txtEmail.Enabled = False
        mskFax.Enabled = False
        txtSite.Enabled = False
        mskTelefone.Enabled = False
        txtNome.Enabled = False
        txtEndereco.Enabled = False
        txtcontato.Enabled = False
        cmbEstatus.Enabled = False
        cmbDisponivel.Enabled = False
        txtReferencia.Enabled = False
        txtCompra.Enabled = False
        txtCondPgto.Enabled = False

        TabControl1.SelectedIndex = 0
        btnGravar.Enabled = False
        btnNovo.Enabled = True
        btnExcluir.Enabled = True
        btnAlterar.Enabled = True

        ' The grids reload in the same order as after a delete, with dgv first so the detail grids
        ' pick up its new current row.
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        CarregaGrid5()

        Try
            ' The product picture is refreshed with the same fallback icon as in btnExcluir.
            Dim bytearray = DirectCast(dgvProdutos.CurrentRow.Cells(6).Value, Byte())
            Dim memorystream As New MemoryStream(bytearray)
            PicFoto.Image = System.Drawing.Image.FromStream(memorystream)
        Catch ex As Exception
            PicFoto.Image = My.Resources.icon_perguntas
        End Try

    End Sub

End Class
