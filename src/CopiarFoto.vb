Public Class CopiarFoto

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' The destination is joined to the file name with a separator added when it is
            ' missing.
            System.IO.File.Copy(Estatisticas.wCaminhoFoto.ToString, System.IO.Path.Combine(Me.txtDestino.Text, Estatisticas.wArquivo.ToString))
        Catch ex As Exception
            MessageBox.Show("Não foi possivel realizar a cópia..", "Cópia de Fotos")
        End Try
        ' Closes even when the copy failed.
        Me.Close()
    End Sub

    Private Sub CopiarFoto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtDestino.Text = "c:\"
    End Sub
End Class
