' Shows the photo of the product selected in Estatisticas, named after its trimmed column 10
' value. If that file is missing it falls back to Produto.jpg, and any error leaves the box empty.
Imports System.IO

Public Class FotoProduto

    Private Sub FotoProduto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If File.Exists(Login.wLocalFPro & "\FotoPro\" & Trim(Estatisticas.dgvProdutos.CurrentRow.Cells(10).Value) & ".jpg") Then
                Using img As Image = Bitmap.FromFile(Login.wLocalFPro & "\FotoPro\" & Trim(Estatisticas.dgvProdutos.CurrentRow.Cells(10).Value) & ".jpg")
                    ' Copying into a new Bitmap lets Using dispose the loaded image, which
                    ' releases the file.
                    PicFoto.Image = New Bitmap(img)
                End Using
                PicFoto.SizeMode = PictureBoxSizeMode.StretchImage
            ElseIf File.Exists(Application.StartupPath & "\FotoPro\Produto.jpg") Then
                Using img As Image = Bitmap.FromFile(Application.StartupPath & "\FotoPro\Produto.jpg")
                    PicFoto.Image = New Bitmap(img)
                End Using
                PicFoto.SizeMode = PictureBoxSizeMode.StretchImage
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
