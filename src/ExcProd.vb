' Form that deletes one product by barcode. Pressing Enter in the barcode box looks the product
' up, shows its description, reference, photo and a total, and enables deletion only when a
' product row is found. Any edit to the barcode disables deletion again, so deletion always
' applies to the barcode last looked up. The total shown in lblTot is the quantity that deletion
' records in the adjustment log.
Imports System.Data.SqlClient
Imports System.IO

Public Class ExcProd

    Dim wRef As String = ""

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        Dim Deletar As Integer

        Try
            Deletar = MessageBox.Show("Deseja excluir o Barras " & txtBarras.Text, "Atenção", MessageBoxButtons.YesNo)

            ' Any other answer skips the deletion and only
            ' resets the screen below.
            If Deletar = DialogResult.Yes Then
                Dim clsProd As New ClnProduto
                ' The product goes first, so a product that cannot be deleted keeps its store rows.
                'Deleta o produto da tabela produtos
                clsProd.ExcProduto(txtBarras.Text)
                'Deleta da tabela Pro_Loja os produtos com este barras
                clsProd.ExcPro_Loja(txtBarras.Text)
                'Grava na tabela de Acerto....
                Dim clsAce As New ClnAcerto
                With clsAce
                    .Observacao = "Foi excluido o barras : " & txtBarras.Text
                    .Data = Date.Now
                    ' Carries the total from the last lookup, which is 0 when no total row or a
                    ' null total was returned.
                    .Qtd = lblTot.Text
                    .Usuario = Login.UsernameTextBox.Text
                End With
                clsAce.Gravar()

                MessageBox.Show("Registro excluído com sucesso", txtBarras.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            ' Failures from either delete or from saving the log land here, and the reset below
            ' still runs.
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(" & vbCrLf & ex.Message)
        End Try

        ' The reset runs whether the user answered Yes, answered No or hit an error, so a new
        ' deletion needs a new lookup.
        Label2.Text = "...."
        btnExcluir.Enabled = False
        txtBarras.Clear()
        txtBarras.Focus()


    End Sub

    Private Sub txtBarras_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarras.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            ' Marks the Enter key as handled so the text box does not process it further.
            e.Handled = True


            Dim dr As SqlDataReader
            Dim drV As SqlDataReader
            wRef = ""
            Label4.Text = ""

            Dim clsProd As New ClnProduto

            dr = clsProd.Pesqui(txtBarras.Text)
            If dr.Read Then
                Label2.Text = dr("descricao")
                wRef = dr("referencia")
                Label4.Text = dr("referencia")
                btnExcluir.Enabled = True
            Else
                btnExcluir.Enabled = False
            End If

            drV = clsProd.SomaBarras(txtBarras.Text)
            If drV.Read Then
                Try
                    ' A null total cannot be converted to text and throws, which is shown as 0.
                    lblTot.Text = drV("Tot")
                Catch ex As Exception
                    lblTot.Text = 0
                End Try
            Else
                lblTot.Text = 0

            End If
            ' Only drV is closed here, while dr stays open so the photo can still be read from it.
            drV.Close()
            'Carrega a foto no PictureBox
            Try
                ' When no product was found or the photo is null, this read throws and the
                ' placeholder icon is shown instead.
                Dim bFoto() As Byte = dr("FotoProduto")
                Dim ms As New MemoryStream(bFoto)
                PicFoto.Image = Image.FromStream(ms)
            Catch ex As Exception
                PicFoto.Image = My.Resources.icon_perguntas
            End Try
            dr.Close()

            btnSair.Focus()
        End If

    End Sub

    Private Sub txtBarras_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBarras.TextChanged
        ' Editing the barcode disables deletion until Enter runs a new lookup.
        btnExcluir.Enabled = False
    End Sub

    Private Sub ExcProd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtBarras.Clear()
        txtBarras.Focus()
        btnExcluir.Enabled = False
    End Sub
End Class
