' Records scanned products into a stock transfer, one barcode at a time. It uses the origin,
' destination, order number and date from the Transferencia form and the user name from the Login
' form. Pressing Enter splits a 12-character code into a product code, a size pair and a colour
' pair, and fills a ClnProduto instance. If the product query returns a row, it writes the
' movement, updates branch stock and reloads Transferencia's grid.
Imports System.Data.SqlClient

Public Class BipaTransp

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the default Transferencia instance as it stands when this form loads; later edits
    ''' there are not reflected in these labels.
    ''' </summary>
    Private Sub BipaTransp_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Label5.Text = Transferencia.cmbOrigem.Text
        Label6.Text = Transferencia.cmbDestino.Text
        Label7.Text = Transferencia.txtPedido.Text
        txtProduto.Focus()
    End Sub

    Private Sub txtProduto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtProduto.KeyPress
        ' Ten size quantities, one per size code 01 to 10; at most one becomes 1, so a scan
        ' carries quantity 1 in one size slot, or none if the pair is outside that range.
        Dim wQtd01 As String
        Dim wQtd02 As String
        Dim wQtd03 As String
        Dim wQtd04 As String
        Dim wQtd05 As String
        Dim wQtd06 As String
        Dim wQtd07 As String
        Dim wQtd08 As String
        Dim wQtd09 As String
        Dim wQtd10 As String
        ' Only Enter triggers processing, and marking it handled keeps the key out of the text
        ' box.
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            ' Any other length goes straight to the rejection branch at the end without touching
            ' the database.
            If txtProduto.Text.Length = 12 Then
                '--- codifica os tamanhos
                wQtd01 = 0
                wQtd02 = 0
                wQtd03 = 0
                wQtd04 = 0
                wQtd05 = 0
                wQtd06 = 0
                wQtd07 = 0
                wQtd08 = 0
                wQtd09 = 0
                wQtd10 = 0
                '--- colocar excecoes na leitura do codigo de barra no manager
                If txtProduto.Text.Length < 9 Then
                    txtProduto.Text = txtProduto.Text.Substring(0, 8) + "0101"
                Else
                    If txtProduto.Text.Length < 11 Then
                        txtProduto.Text = txtProduto.Text.Substring(0, 10) + "01"
                    End If
                End If
                ' Zero-based characters 8 and 9 are the size code: for 123456780305 the pair is
                ' 03, so only wQtd03 becomes 1, while 00 or 11 leaves all ten at 0.
                If txtProduto.Text.Substring(8, 2) = "01" Then wQtd01 = 1
                If txtProduto.Text.Substring(8, 2) = "02" Then wQtd02 = 1
                If txtProduto.Text.Substring(8, 2) = "03" Then wQtd03 = 1
                If txtProduto.Text.Substring(8, 2) = "04" Then wQtd04 = 1
                If txtProduto.Text.Substring(8, 2) = "05" Then wQtd05 = 1
                If txtProduto.Text.Substring(8, 2) = "06" Then wQtd06 = 1
                If txtProduto.Text.Substring(8, 2) = "07" Then wQtd07 = 1
                If txtProduto.Text.Substring(8, 2) = "08" Then wQtd08 = 1
                If txtProduto.Text.Substring(8, 2) = "09" Then wQtd09 = 1
                If txtProduto.Text.Substring(8, 2) = "10" Then wQtd10 = 1

                Try
                    '--- declaracao de variaves
                    Dim rd As SqlDataReader
                    Dim cn As New ClnProduto
                    Dim Loc As String = "01"
                    Dim Sit As String = ""
                    '*** Grava Em Transfi 
                    With cn
                        ' Branch codes are the first three characters of each combo's text.
                        ' Shorter text throws, and the Catch below shows the error and drops the
                        ' scan.
                        .Desti = Trim(Transferencia.cmbDestino.Text.Substring(0, 3))
                        .Orige = Trim(Transferencia.cmbOrigem.Text.Substring(0, 3))
                        .FilialE = Trim(Transferencia.cmbDestino.Text.Substring(0, 3))
                        ' In the same example the product code is 12345678 and the colour pair is
                        ' 05.
                        .Codigo = txtProduto.Text.Substring(0, 8)
                        .CodigoBar = txtProduto.Text.Substring(0, 8)
                        .Cor = txtProduto.Text.Substring(10, 2)
                        .NumPedido = Trim(Transferencia.txtPedido.Text)
                        .Qtd01 = wQtd01
                        .Qtd02 = wQtd02
                        .Qtd03 = wQtd03
                        .Qtd04 = wQtd04
                        .Qtd05 = wQtd05
                        .Qtd06 = wQtd06
                        .Qtd07 = wQtd07
                        .Qtd08 = wQtd08
                        .Qtd09 = wQtd09
                        .Qtd10 = wQtd10
                        .Usuario = Login.UsernameTextBox.Text
                        .estatus = "A"
                        .Entrega = "/"
                        .Custo = 0
                        .Data = Transferencia.dtpData.Text
                    End With
                    Dim cor As String = ""
                    Dim refe As String = ""
                    '*** Pesquisa se Cor Existe em CorOri
                    rd = cn.PesqProd(txtProduto.Text.Substring(0, 8))
                    If rd.Read Then
                        cor = rd("cor")
                        refe = rd("reffor")
                        '*** Verifica Se Cor Existe Na CorTrab
                        rd = cn.PesqProd3(cor)
                        '*** Adiciona A Cor Na CorTrab
                        With cn
                            ' These overwrite the barcode colour, so GravMov and the later calls
                            ' see the colour and reference from the product row.
                            .Cor = cor
                            .referencia = refe
                        End With
                        '**** Grava Em Mov
                        cn.GravMov()
                        '** Grava Em ProdUni
                        If Trim(Transferencia.cmbOrigem.Text.Substring(0, 3)) <> Trim(Transferencia.cmbDestino.Text.Substring(0, 3)) Then
                            cn.AtuaTSaiLoj()
                        End If
                        ' A PesqProd3 row selects AtuaTEntLoj and no row selects GraProUni, so
                        ' exactly one of them runs per accepted scan.
                        If rd.Read = True Then
                            cn.AtuaTEntLoj()
                        Else
                            cn.GraProUni()
                        End If
                        '*** Carrega Grid
                        Transferencia.CarregaGrid2()
                    Else
                        txtProduto.Clear()
                        txtProduto.Focus()
                        MessageBox.Show("Código Não Cadastrado...", "* * ATENÇÃO * *")
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "* * ATENÇÃO * *")
                End Try
                ' Runs after success, after the not-found branch and after any exception, readying
                ' the box for the next scan.
                txtProduto.Clear()
                txtProduto.Focus()
            Else
                txtProduto.Clear()
                txtProduto.Focus()
                MessageBox.Show("Código Não aceito...", "* * ATENÇÃO * *")
            End If
        End If
    End Sub
End Class
