' A Windows form that lists the sales for the picked date and lets the user correct the value of
' one of them. Loading the form and each date change call CarregaGrid to refill the grid. A
' double-click copies the chosen row into the text boxes, which carry it to the save step. After a
' Yes, the save sends the sequence, code and value to ClnVendas.AltFunCx, records an audit entry
' through ClnAcerto, and reloads the grid.
Imports System.Data.SqlClient
Public Class CorreVendas
    Private Sub CarregaGrid()
        Try
            Dim obj As New ClnVendas
            ' Filters by the picker's short-date text; any failure here or a missing column name
            ' below is reported to the user and may leave the grid partly formatted.
            dgv.DataSource = obj.LVendaFunGer(dtpData.Text).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.SeaShell

            dgv.Columns.Item("seq").Width = 60
            dgv.Columns.Item("codigo").Width = 50
            dgv.Columns.Item("nome").Width = 180
            dgv.Columns.Item("descricao").Width = 140
            dgv.Columns.Item("Doc").Width = 60
            dgv.Columns.Item("Valor").DefaultCellStyle.Format = "C2"
            dgv.Columns.Item("Valor").Width = 80
            Dim dColumn As DataGridViewColumn
            ' Alignment is set by column position, so it relies on the column order the query
            ' returns; index 3 is also the cell the double-click reads as the value.
            dColumn = dgv.Columns.Item(1)
            dColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

            dColumn = dgv.Columns.Item(3)
            dColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

            dColumn = dgv.Columns.Item(4)
            dColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Catch excecao As Exception
            MessageBox.Show(excecao.Message)
        End Try
    End Sub
    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
    Private Sub CorreVendas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CarregaGrid()
    End Sub

    Private Sub dtpData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpData.ValueChanged
        CarregaGrid()
    End Sub

    Private Sub dgv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.DoubleClick
        Try
            ' Cells are read by position 0, 1 and 3; any error, such as having no current row, is
            ' silently ignored.
            txtSeq.Text = dgv.CurrentRow.Cells(0).Value
            txtCodigo.Text = dgv.CurrentRow.Cells(1).Value
            txtValor.Text = dgv.CurrentRow.Cells(3).Value
        Catch excecao As Exception
        End Try
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Resets sequence and value to the text "0" while the code box is cleared.
        txtSeq.Text = 0
        txtCodigo.Clear()
        txtValor.Text = 0
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        Try
            Dim msg As Integer
            msg = MessageBox.Show("Confirma Alteração Realizada? ", "ATUALIZAÇÂO DE LANÇAMENTO", MessageBoxButtons.YesNo)
            ' On No, both the update and the audit entry are skipped, but the grid is still
            ' reloaded below.
            If msg = vbYes Then
                ' Strips thousands dots when a decimal comma is present, then turns the decimal comma
                ' into a dot, e.g. "1.234,56" becomes "1234.56"; the converted text is what the audit note records.
                If txtValor.Text.Contains(",") Then txtValor.Text = Replace(txtValor.Text, ".", "")
                txtValor.Text = Replace(txtValor.Text, ",", ".")
                Dim obj As New ClnVendas
                With obj
                    .Sequencia = Trim(txtSeq.Text)
                    .valor = Trim(txtValor.Text)
                    .Codigo = txtCodigo.Text
                End With
                obj.AltFunCx()

            Dim obj1 As New ClnAcerto
            With obj1
                .Observacao = "Correção de Venda Seq.: " & txtSeq.Text & " Funcionário: " & txtCodigo.Text & " Data: " & dtpData.Text & " Valor: " & txtValor.Text
                .Data = Date.Now
                .Qtd = 0
                ' The user name is read from the Login form's text box, so that form must still
                ' hold it.
                .Usuario = Login.UsernameTextBox.Text
            End With
            obj1.Gravar()
            End If
            CarregaGrid()
        Catch excecao As Exception
            ' Every failure, from conversion to the database, shows this same message.
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
    End Sub
End Class
