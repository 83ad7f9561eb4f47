Imports System.Data.SqlClient
Public Class Grupos

    ''' <summary>
    ''' Written by btnNovo (1) and btnAlterar (2) and read by btnGravar: 1 calls Gravar and any
    ''' other value, including the initial 0, calls Alterar.
    ''' </summary>
    Private V_TipoGravacao As Integer ' 1 - Inclusão / 2 - Alteração

    ''' <summary>
    ''' Binds the result of Lista("") to the grid, paints alternate rows and then sizes and aligns
    ''' the columns. Widths are set by column name and alignment by position. Any exception is
    ''' swallowed, so a renamed column stops the styling at that step and leaves the grid partly
    ''' formatted.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim cln As New ClnGrupos
            dgv.DataSource = cln.Lista("").Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            dgv.Columns("sequencia").Width = 60
            dgv.Columns("codigo").Width = 60
            dgv.Columns("descricao").Width = 350
            With dgv.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Grupos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CarregaGrid()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Close()
    End Sub

    ''' <summary>
    ''' Locks the grid so a click cannot reload the fields while a new group is typed. Edit and
    ''' delete stay disabled until a later grid click, even after Cancel.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        dgv.Enabled = False
        V_TipoGravacao = 1 '1-NOVO
        btnAlterar.Enabled = False
        btnNovo.Enabled = False
        btnExcluir.Enabled = False
        btnGravar.Enabled = True
        txtCodigo.Clear()
        txtDescricao.Clear()
        txtCodigo.Enabled = True
        txtDescricao.Enabled = True
        txtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' Keeps the text and lblSeq loaded by the last grid click. Those values are what Gravar sends
    ''' to Alterar, so a group must have been clicked first.
    ''' </summary>
    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        V_TipoGravacao = 2
        dgv.Enabled = False
        txtCodigo.Enabled = True
        txtDescricao.Enabled = True
        btnNovo.Enabled = False
        btnGravar.Enabled = True
        btnExcluir.Enabled = False
        txtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' Trim makes blank or whitespace-only input fail the checks. The code is checked before the
    ''' description.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        ' Produto lê o grupo como descrição (15 colunas) + código de 2 (parte do código de barras).
        If Trim(txtCodigo.Text) = "" Then
            MessageBox.Show("Digite o Codigo")
            txtCodigo.Focus()
            Exit Sub
        End If
        If Trim(txtDescricao.Text) = "" Then
            MessageBox.Show("Digite a Descrição do Grupo")
            txtDescricao.Focus()
            Exit Sub
        End If

        Dim cln As New ClnGrupos
        With cln
            .Nome = Trim(txtCodigo.Text)        ' coluna codigo
            .Descricao = Trim(txtDescricao.Text)
            .Codigo = Trim(lblSeq.Text)         ' sequencia (WHERE de Alterar)
        End With

        ' No Try wraps these calls, so an exception from Gravar or Alterar leaves the form in edit
        ' mode, with the grid still disabled.
        If V_TipoGravacao = 1 Then
            cln.Gravar()
        Else
            cln.Alterar()
        End If

        dgv.Enabled = True
        txtCodigo.Enabled = False
        txtDescricao.Enabled = False
        btnGravar.Enabled = False
        btnNovo.Enabled = True
        btnExcluir.Enabled = True
        btnAlterar.Enabled = True
        ' Reloads the grid so a new or changed row shows, since the grid is not updated in place.
        CarregaGrid()
    End Sub

    ''' <summary>
    ''' Deletes the group whose sequence is in lblSeq. The prompt shows its description, with the
    ''' code as the caption. The grid reloads whether or not the user confirms. Any exception,
    ''' including one from Excluir, ends in the generic message.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Try
            Dim StResultado As Integer
            StResultado = MessageBox.Show("Deseja excluir o registro? " & txtDescricao.Text, txtCodigo.Text, MessageBoxButtons.YesNo)
            ' MessageBox.Show returns DialogResult.Yes, which has the same value (6) as vbYes, so
            ' the Integer comparison holds.
            If StResultado = vbYes Then
                Dim cln As New ClnGrupos
                cln.Excluir(lblSeq.Text)
                MessageBox.Show("Registro excluído com sucesso", lblSeq.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' lblSeq still holds the deleted row's sequence, so edit and delete are disabled
                ' until another row is clicked.
                btnExcluir.Enabled = False
                btnAlterar.Enabled = False
            End If
            CarregaGrid()
        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the clicked row's sequence and copies its code, description and sequence into the
    ''' edit fields. On an empty grid, CurrentRow is Nothing and the exception is swallowed, so the
    ''' buttons stay as they were.
    ''' </summary>
    Private Sub dgv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv.Click
        Try
            ' Coluna 0 de ClnGrupos.Lista é a sequencia, chave de PesqGrupo.
            Dim dr As SqlDataReader = New ClnGrupos().PesqGrupo(dgv.CurrentRow.Cells(0).Value)
            If dr.Read() = True Then
                txtCodigo.Text = dr("codigo")
                txtDescricao.Text = dr("descricao")
                lblSeq.Text = dr("sequencia")
            End If
            btnExcluir.Enabled = True
            btnAlterar.Enabled = True
            btnNovo.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns to browse mode but leaves the typed text in the fields. It does not re-enable
    ''' Alterar or Excluir.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        dgv.Enabled = True
        txtCodigo.Enabled = False
        txtDescricao.Enabled = False
        btnGravar.Enabled = False
        btnNovo.Enabled = True
    End Sub
End Class
