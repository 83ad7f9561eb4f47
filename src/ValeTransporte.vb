''' <summary>
''' Transport-voucher types (table ValeTransp) and the employees whose tipovt points at the
''' selected one. V_TipoGravacao decides whether Gravar inserts (1) or updates (2).
''' </summary>
Public Class ValeTransporte
    ''' <summary>
    ''' Set only by btnNovo_Click (1) and btnAlterar_Click (2). btnGravar_Click inserts only for 1,
    ''' so any other value, including the initial 0, takes the update branch.
    ''' </summary>
    Dim V_TipoGravacao As Integer ' 1 - Inclusão / 2 - Alteração

    Private Sub CarregaGrid()
        ' Any exception, such as a column name the query does not return, ends the formatting
        ' silently and leaves whatever DataSource was already assigned.
        Try
            Dim cln As New clnFuncionarios
            dgv.DataSource = cln.ListaVt("").Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.Silver
            dgv.Columns("Nome").Width = 300
            dgv.Columns("valor").Width = 80
            ' C2 shows the value as currency with two decimals in the current culture.
            dgv.Columns("valor").DefaultCellStyle.Format = "C2"
            dgv.Columns("codigo").Width = 60
            ' Column 2 (cod_vt) is the key read by dgv_Click and CarregaGrid2.
            With dgv.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CarregaGrid2()
        Try
            Dim cln As New clnFuncionarios
            ' With no current row this throws and the employee grid keeps its rows.
            dgvFunc.DataSource = cln.ListaVtFun(CStr(dgv.CurrentRow.Cells(2).Value)).Tables(0)
            dgvFunc.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.Silver
            dgvFunc.Columns("Nome").Width = 110
            dgvFunc.Columns("Cargo").Width = 60
            dgvFunc.Columns("Empresa").Width = 60
        Catch ex As Exception

        End Try
    End Sub

    Private Sub MostraVale()
        Try
            Dim cln As New clnFuncionarios
            Dim rs As SqlClient.SqlDataReader = cln.ListarVale(CStr(dgv.CurrentRow.Cells(2).Value))
            ' Only the first row of the reader is used. When the key matches nothing, the fields
            ' keep their previous text, but the buttons below are still enabled.
            If rs.Read Then
                txtCodigo.Text = rs("cod_vt")
                txtNome.Text = rs("nome").ToString
                txtValor.Text = rs("valor").ToString
            End If
            rs.Close()
            btnNovo.Enabled = True
            btnAlterar.Enabled = True
            btnExcluir.Enabled = True
        Catch ex As Exception

        End Try
        ' This call sits outside the Try, so the employee grid is refreshed from the current row
        ' even when reading the voucher failed; CarregaGrid2 catches its own errors.
        CarregaGrid2()
    End Sub

    Private Sub ValeTransporte_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' CarregaGrid must run first, because MostraVale reads the key from the grid's current
        ' row, which exists only after the DataSource is set.
        CarregaGrid()
        MostraVale()
    End Sub

    Private Sub dgv_Click(sender As Object, e As System.EventArgs) Handles dgv.Click
        MostraVale()
    End Sub

    Private Sub btnNovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNovo.Click
        V_TipoGravacao = 1
        txtCodigo.Clear()
        txtNome.Clear()
        ' The integer becomes the text "0", which passes the IsNumeric check in btnGravar_Click,
        ' so a voucher saved without a typed value gets 0.
        txtValor.Text = 0
        txtNome.Enabled = True
        txtValor.Enabled = True
        btnNovo.Enabled = False
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        btnGravar.Enabled = True
        btnCancelar.Enabled = True
        ' With the grid disabled, dgv_Click cannot fire, so MostraVale cannot overwrite the fields
        ' being edited and Cancelar returns to the same voucher.
        dgv.Enabled = False
        txtNome.Focus()
    End Sub

    Private Sub btnAlterar_Click(sender As System.Object, e As System.EventArgs) Handles btnAlterar.Click
        V_TipoGravacao = 2
        txtNome.Enabled = True
        txtValor.Enabled = True
        btnNovo.Enabled = False
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        btnGravar.Enabled = True
        btnCancelar.Enabled = True
        dgv.Enabled = False
        txtNome.Focus()
    End Sub

    Private Sub btnGravar_Click(sender As System.Object, e As System.EventArgs) Handles btnGravar.Click
        If Trim(txtNome.Text) = "" Then
            MessageBox.Show("Digite o Nome do Vale Transporte")
            txtNome.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtValor.Text) Then
            MessageBox.Show("Digite o Valor do Vale Transporte")
            txtValor.Focus()
            Exit Sub
        End If
        Dim cln As New clnFuncionarios
        With cln
            .Codigo = Trim(txtCodigo.Text)
            .Nome = Trim(txtNome.Text)
            ' Filiais multiplies this value by the days of the month, so it is stored as a number:
            ' "3,50" becomes "3.50".
            .Valor = Trim(txtValor.Text).Replace(".", "").Replace(",", ".")
        End With

        'Checar se é gravação ou Alteração
        If V_TipoGravacao = 1 Then
            cln.GravarVt()
        Else
            cln.AlterarVt()
        End If

        txtNome.Enabled = False
        txtValor.Enabled = False
        btnGravar.Enabled = False
        btnCancelar.Enabled = False
        btnNovo.Enabled = True
        btnAlterar.Enabled = True
        btnExcluir.Enabled = True
        dgv.Enabled = True
        CarregaGrid()
        ' The reloaded grid starts on its first row; the saved voucher becomes the current row
        ' again, so the fields, the employee grid and Excluir all refer to it.
        For Each lin As DataGridViewRow In dgv.Rows
            ' The grid's name is compared with the typed name in upper case, so a match needs the
            ' grid to show the name in capitals. The loop does not stop at a match, so with
            ' several equal names the last one becomes current.
            If Trim(lin.Cells(0).Value.ToString) = Trim(txtNome.Text).ToUpper Then dgv.CurrentCell = lin.Cells(0)
        Next
        MostraVale()
    End Sub

    Private Sub btnExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluir.Click
        Try
            ' The code comes from the text box, filled by the last MostraVale, not from the grid
            ' row.
            Dim vCod As String = txtCodigo.Text
            ' ExcluirVT leaves the employees' tipovt as it is, so the question says how many use it.
            Dim RetDialog As Integer = MessageBox.Show("Deseja excluir o registro? " & txtNome.Text & " (" & dgvFunc.Rows.Count & " funcionário(s) utilizam)", vCod, MessageBoxButtons.YesNo)
            ' MessageBox.Show returns a DialogResult, stored here as Integer; vbYes has the same
            ' value as DialogResult.Yes.
            If RetDialog = vbYes Then
                Dim cln As New clnFuncionarios
                cln.ExcluirVT(vCod)
                MessageBox.Show("Registro excluído com sucesso", vCod, MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCodigo.Clear()
                txtNome.Clear()
                txtValor.Clear()
                btnAlterar.Enabled = False
                btnExcluir.Enabled = False
            End If
            ' Both grids reload whether or not the deletion was confirmed. After a deletion the
            ' employee grid follows the reloaded grid's current row, while the text boxes stay
            ' empty.
            CarregaGrid()
            CarregaGrid2()
        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
    End Sub

    Private Sub btnCancelar_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelar.Click
        txtNome.Enabled = False
        txtValor.Enabled = False
        btnGravar.Enabled = False
        btnCancelar.Enabled = False
        btnNovo.Enabled = True
        dgv.Enabled = True
        ' MostraVale puts the stored values back into the fields and, when the read succeeds,
        ' enables Alterar and Excluir again, which this handler leaves disabled.
        MostraVale()
    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
