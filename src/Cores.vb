Imports System.Data.SqlClient
''' <summary>
''' Maintains colours. The grid lists ClnCor.Lista, and clicking a row loads that colour through
''' PesqCor into the edit boxes and lblSeq. Novo and Alterar enter edit mode and set V_TipoGravacao,
''' which decides whether Gravar inserts or updates. Gravar, Excluir and PesqCor all key on the
''' sequence held in lblSeq, so a write targets the row clicked last. Each save or delete reloads
''' the grid.
''' </summary>
Public Class Cores

    ''' <summary>
    ''' This starts at 0, and any value other than 1 makes btnGravar_Click call Alterar.
    ''' </summary>
    Private V_TipoGravacao As Integer ' 1 - Inclusão / 2 - Alteração

    ''' <summary>
    ''' Errors are swallowed silently. A missing column name stops the later widths and alignments,
    ''' but the data stays bound.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim cln As New ClnCor
            dgv.DataSource = cln.Lista("").Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            dgv.Columns("Descricao").Width = 350
            dgv.Columns("codigo").Width = 60
            dgv.Columns("sequencia").Width = 60
            ' Columns are aligned by position, so this depends on the column order that Lista
            ' returns.
            With dgv.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Cores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CarregaGrid()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Close()
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        ' Disabling the grid keeps a row click from overwriting the boxes during entry.
        dgv.Enabled = False
        V_TipoGravacao = 1 '1-NOVO
        btnAlterar.Enabled = False
        btnNovo.Enabled = False
        btnExcluir.Enabled = False
        btnGravar.Enabled = True
        ' lblSeq is not cleared, so the new record's Sequencia is still the value from the last
        ' clicked row.
        txtCodigo.Clear()
        txtDescricao.Clear()
        txtCodigo.Enabled = True
        txtDescricao.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        ' The boxes are not cleared, so editing starts from the values loaded by dgv_Click.
        V_TipoGravacao = 2
        dgv.Enabled = False
        txtCodigo.Enabled = True
        txtDescricao.Enabled = True
        btnNovo.Enabled = False
        btnGravar.Enabled = True
        btnExcluir.Enabled = False
        txtCodigo.Focus()
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        ' Produto e Compra leem a cor como descrição (15 colunas) + código (até 4).
        If Trim(txtCodigo.Text) = "" Then
            MessageBox.Show("Digite o Codigo")
            txtCodigo.Focus()
            Exit Sub
        End If
        If Trim(txtDescricao.Text) = "" Then
            MessageBox.Show("Digite a Descrição da Cor")
            txtDescricao.Focus()
            Exit Sub
        End If

        Dim cln As New ClnCor
        With cln
            .Codigo = Trim(txtCodigo.Text)
            .Descricao = Trim(txtDescricao.Text)
            .Sequencia = Trim(lblSeq.Text)
        End With

        If V_TipoGravacao = 1 Then
            cln.Gravar()
        Else
            cln.Alterar()
        End If

        ' Browse mode is restored only after a successful write. An exception from Gravar or
        ' Alterar escapes and leaves the form in edit mode.
        dgv.Enabled = True
        txtCodigo.Enabled = False
        txtDescricao.Enabled = False
        btnGravar.Enabled = False
        btnNovo.Enabled = True
        btnExcluir.Enabled = True
        btnAlterar.Enabled = True
        CarregaGrid()
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Try
            Dim StResultado As Integer
            ' The show result is compared with vbYes, which has the same value as
            ' DialogResult.Yes.
            StResultado = MessageBox.Show("Deseja excluir o registro? " & txtDescricao.Text, txtCodigo.Text, MessageBoxButtons.YesNo)
            If StResultado = vbYes Then
                Dim cln As New ClnCor
                ' Deletes by lblSeq, the sequence of the last clicked row.
                cln.Excluir(lblSeq.Text)
                MessageBox.Show("Registro excluído com sucesso", lblSeq.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnExcluir.Enabled = False
                btnAlterar.Enabled = False
            End If
            ' The grid reloads even when the user answers No.
            CarregaGrid()
        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
    End Sub

    Private Sub dgv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv.Click
        Try
            ' Coluna 2 de ClnCor.Lista é a sequencia, chave de PesqCor.
            Dim dr As SqlDataReader = New ClnCor().PesqCor(dgv.CurrentRow.Cells(2).Value)
            ' If no row is found, the boxes keep old values, yet the buttons are still enabled. A
            ' missing current row throws and is ignored.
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
    ''' Cancel leaves the typed text and V_TipoGravacao as they are. It does not re-enable
    ''' btnAlterar or btnExcluir; a row click does that.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        dgv.Enabled = True
        txtCodigo.Enabled = False
        txtDescricao.Enabled = False
        btnGravar.Enabled = False
        btnNovo.Enabled = True
    End Sub
End Class
