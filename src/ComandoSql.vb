''' <summary>
''' Window where the user types a command into TextBox1, which is passed to a new ClnVendas through
''' ComaSql and run with ExecSql, with the outcome reported in a message box.
''' </summary>
Public Class ComandoSql
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnExecuta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecuta.Click
        ' Text of ten characters or fewer is ignored silently: 10 characters does nothing, 11
        ' runs.
        If TextBox1.Text.Length > 10 Then
            Try
                Dim Cln As ClnVendas

                Cln = New ClnVendas
                With Cln
                    .ComaSql = TextBox1.Text
                End With
                ' An exception from ComaSql or ExecSql goes to the Catch, so success shows only
                ' when ExecSql returns normally.
                Cln.ExecSql()
                MessageBox.Show("Comando Executado com Sucesso", "Ok")
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub ComandoSql_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
End Class
