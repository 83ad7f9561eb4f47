Imports System.Data.SqlClient
Public Class CadNCM

    ''' <summary>
    ''' Novo sets this to 1 and Alterar sets it to 2. Gravar reads it to choose between GravarNCM
    ''' and AlterarNCM, and to decide whether the duplicate check runs.
    ''' </summary>
    Private V_TipoGravacao As Integer ' 1 - Inclusão / 2 - Alteração

    ''' <summary>
    ''' The grid loads every NCM because the filter is empty. If a named column is missing or the
    ''' query fails, the exception is swallowed and the grid keeps whatever it had.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim cln As New ClnProduto
            dgv.DataSource = cln.ListaNCM("").Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            dgv.Columns("NCM").Width = 70
            dgv.Columns("descricao").Width = 200
            dgv.Columns("impost1").Width = 60
            dgv.Columns("impost2").Width = 60
            dgv.Columns("cest").Width = 60
            dgv.Columns("sequencia").Width = 40
            ' Columns 2 and 3 are aligned by position, so this depends on the column order
            ' ListaNCM returns.
            With dgv.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CadNCM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CarregaGrid()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Close()
    End Sub

    ''' <summary>
    ''' Editing and browsing are mutually exclusive. While the fields are open, the grid is
    ''' disabled, so a click on it cannot overwrite them mid-edit.
    ''' </summary>
    Private Sub Habilita(ByVal sim As Boolean)
        txtNCM.Enabled = sim
        txtDescricao.Enabled = sim
        txtImpost1.Enabled = sim
        txtImpost2.Enabled = sim
        txtCEST.Enabled = sim
        dgv.Enabled = Not sim
        btnGravar.Enabled = sim
        btnNovo.Enabled = Not sim
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        V_TipoGravacao = 1 '1-NOVO
        txtNCM.Clear()
        txtDescricao.Clear()
        txtImpost1.Text = 0
        txtImpost2.Text = 0
        txtCEST.Clear()
        Habilita(True)
        ' During an insert, Alterar and Excluir are disabled, so they cannot act on the lblSeq
        ' left from the last selected row.
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        txtNCM.Focus()
    End Sub

    ''' <summary>
    ''' The fields and lblSeq loaded by dgv_Click are kept. lblSeq goes to AlterarNCM as Sequencia.
    ''' </summary>
    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        V_TipoGravacao = 2
        Habilita(True)
        btnExcluir.Enabled = False
        txtNCM.Focus()
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        ' Produto só aceita NCM de 8 caracteres (Produto.Gravar.vb).
        If Trim(txtNCM.Text).Length < 8 Then
            MessageBox.Show("Código NCM Errado..", "Verifique o Campo NCM")
            txtNCM.Focus()
            Exit Sub
        End If
        ' Only inserts are checked for duplicates. If PesqNCM returns any row for the code,
        ' nothing is saved and edit mode stays open.
        If V_TipoGravacao = 1 Then
            Dim dr As SqlDataReader = New ClnProduto().PesqNCM(Trim(txtNCM.Text))
            If dr.Read Then
                MessageBox.Show("Não será possível realizar o Cadastro.", "Cadastro em Duplicidade")
                Exit Sub
            End If
        End If

        Dim cln As New ClnProduto
        With cln
            .CodigoNCM = Trim(txtNCM.Text)
            .Descricao = Trim(txtDescricao.Text)
            .Impost1 = Trim(txtImpost1.Text)
            .Impost2 = Trim(txtImpost2.Text)
            .CEST = Trim(txtCEST.Text)
            .Sequencia = Trim(lblSeq.Text)
        End With

        If V_TipoGravacao = 1 Then
            cln.GravarNCM()
        Else
            cln.AlterarNCM()
        End If

        ' After saving, the form leaves edit mode and reloads the grid. Alterar and Excluir come
        ' back pointing at the current lblSeq.
        Habilita(False)
        btnExcluir.Enabled = True
        btnAlterar.Enabled = True
        CarregaGrid()
    End Sub

    ''' <summary>
    ''' Deletion uses the sequence in lblSeq, not the NCM code. The grid is reloaded whatever the
    ''' answer, and any error shows the generic message.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Try
            Dim StResultado As Integer
            StResultado = MessageBox.Show("Deseja excluir o registro? " & txtNCM.Text, txtNCM.Text, MessageBoxButtons.YesNo)
            If StResultado = vbYes Then
                Dim cln As New ClnProduto
                cln.ExcluirNCM(lblSeq.Text)
                MessageBox.Show("Registro excluído com sucesso", lblSeq.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnExcluir.Enabled = False
                btnAlterar.Enabled = False
            End If
            CarregaGrid()
        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
    End Sub

    ''' <summary>
    ''' The fields are filled from the database record rather than from the grid cells, and lblSeq
    ''' takes the stored sequence.
    ''' </summary>
    Private Sub dgv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv.Click
        Try
            ' Coluna 0 de ListaNCM é o código NCM, chave de PesqNCM.
            Dim dr As SqlDataReader = New ClnProduto().PesqNCM(dgv.CurrentRow.Cells(0).Value)
            If dr.Read() = True Then
                txtNCM.Text = dr("cod_ncm")
                ' Appending "" turns a null description into empty text. CEST is handled the same
                ' way, while the other columns are assigned directly.
                txtDescricao.Text = dr("descricao") & ""
                txtImpost1.Text = dr("impost1")
                txtImpost2.Text = dr("impost2")
                txtCEST.Text = dr("cest") & ""
                lblSeq.Text = dr("sequencia")
            End If
            ' The buttons are enabled even when the lookup returns no row.
            btnExcluir.Enabled = True
            btnAlterar.Enabled = True
            btnNovo.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Cancel only leaves edit mode. Typed values stay in the fields, and V_TipoGravacao keeps its
    ''' last value.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Habilita(False)
    End Sub
End Class
