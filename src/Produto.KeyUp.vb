' Holds the product form's event handlers. A key press in the product grid reloads the related
' grids and colors and totals them. It then fills the edit fields and combos from the ClnProduto,
' clnFornecedor, ClnCor and ClnGrupos readers. Other handlers suggest a barcode, refresh the NCM
' tax indicator, delete attributes and store a JPG photo through GetFoto. The combos share a text
' layout: a description padded or cut to 15 characters, then the code. The barcode handler reads
' that code back with Substring(15, ...). The loops share the wdados counter, and each loop resets
' it before use.
Imports WeldaVex.ClnProduto
Imports System.IO
Partial Public Class Produto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads the grids and fills the form from the current dgv row. Any exception from the label
    ''' totals onward is shown. Fields loaded before the exception keep their new values, and
    ''' fields not yet reached keep the previous product's values.
    ''' </summary>
    Private Sub dgv_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyUp

        ' These calls come first, so the coloring and totals below work on whatever rows the grids
        ' hold after the reload.
        CarregaGrid2()
        CarregaGrid4()
        CarregaGrid5()
        CarregaGrid6()
        CarregaGrid7()

        ' With no current row in dgvELojas the cell access throws, and the tab falls back to "? ".
        Try
            TabPage4.Text = "Estoque " & dgvELojas.CurrentRow.Cells(0).Value
        Catch ex As Exception
            TabPage4.Text = "? "
        End Try

        wdados = 0
        ' RowCount - 1 is -1 on an empty grid, so the loop body never runs.
        For wdados = 0 To dgvDetLoja.RowCount - 1

            dgvDetLoja.Rows(wdados).Cells(11).Style.BackColor = Color.Gold
            dgvDetLoja.Rows(wdados).Cells(12).Style.BackColor = Color.LightSalmon

        Next
        wdados = 0
        ' Column 12 gets the sum of columns 2 through 11. For example, 3 in column 2, 5 in column
        ' 7 and zeros elsewhere give 8.
        For wdados = 0 To dgvVenda.RowCount - 1

            dgvVenda.Rows(wdados).Cells(12).Value = dgvVenda.Rows(wdados).Cells(2).Value + dgvVenda.Rows(wdados).Cells(3).Value + dgvVenda.Rows(wdados).Cells(4).Value + dgvVenda.Rows(wdados).Cells(5).Value + dgvVenda.Rows(wdados).Cells(6).Value + dgvVenda.Rows(wdados).Cells(7).Value + dgvVenda.Rows(wdados).Cells(8).Value + dgvVenda.Rows(wdados).Cells(9).Value + dgvVenda.Rows(wdados).Cells(10).Value + dgvVenda.Rows(wdados).Cells(11).Value ' soma linhas
            dgvVenda.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next

        Try
            wdados = 0
            ' Each label starts at "0" and adds one value per row. A String plus a number adds as
            ' numbers, so column 1 values 4 and 6 give "0"+4=4, then "4"+6=10.
            lblEntradas.Text = 0
            lblSaldo.Text = 0
            lblVendas.Text = 0
            ' An empty dgvELojas leaves all three totals at 0.
            Do While wdados <= dgvELojas.RowCount - 1

                lblVendas.Text = lblVendas.Text + dgvELojas.Rows(wdados).Cells(1).Value
                lblEntradas.Text = lblEntradas.Text + dgvELojas.Rows(wdados).Cells(4).Value
                lblSaldo.Text = lblSaldo.Text + dgvELojas.Rows(wdados).Cells(6).Value

                wdados = wdados + 1
            Loop
            Dim Codigo As String
            Dim dr, drf, drg As SqlClient.SqlDataReader
            Dim clnprod As New ClnProduto

            ' The product code comes from column 0 of the current grid row. Color is taken from
            ' column 1 and set on clnprod before the lookup.
            Codigo = dgv.CurrentRow.Cells(0).Value
            With clnprod
                .Cor = Trim(dgv.CurrentRow.Cells(1).Value)
            End With

            dr = clnprod.PesqProd4(Codigo)
            ' Only the first row returned is used. If there is none, only the code and description
            ' are cleared, and btnExcluir, btnAlterar and btnNovo are still enabled below.
            If dr.Read = True Then

                Dim Grupo, Fornecedor, Grade, strEstatus, strTipo, strPromoc, strCor As String

                ' A DBNull column cannot convert to String here. It throws, and control goes to
                ' the outer Catch.
                txtCodigo.Text = dr("sequencia")
                txtDescricao.Text = dr("descricao")
                txtCodiBar.Text = dr("codbarras")
                txtNCM.Text = dr("cod_ncm")
                txtCEST.Text = dr("cod_cest")
                lblIndNCM.Text = dr("indncm")
                txtRefFor.Text = dr("reffor")
                txtMargem.Text = dr("margem")
                txtIcm.Text = dr("icm")
                txtCusto.Text = dr("custo")
                txtVenda.Text = dr("venda")
                txtVenda2.Text = dr("venda2")
                txtDigCor.Text = dr("digcor")
                txtDescoPro.Text = dr("DescoPro")
                txtFatPro.Text = dr("FatPro")
                txtKitPro.Text = dr("KitPro")
                txtCFOP.Text = dr("cfop")
                ' Color, grade, group, supplier, status and type are kept in locals because they
                ' are the keys for the lookups further down.
                strCor = dr("cor")
                Grade = dr("grade")
                Grupo = dr("grupo")
                Fornecedor = dr("fornecedor")
                strEstatus = dr("estatus")
                strTipo = dr("tipo")
                Label13.Text = dr("atualizacao")
                txtPrecoAnt.Text = dr("vendaant")

                Try
                    ' A null or unreadable FotoProduto falls to the placeholder icon. The
                    ' MemoryStream stays open because Image.FromStream needs its stream for as
                    ' long as the image exists.
                    Dim DadosFoto As Byte() = dr("FotoProduto")
                    Dim mstream As New System.IO.MemoryStream(DadosFoto)
                    picFoto.Image = System.Drawing.Image.FromStream(mstream)
                Catch ex As Exception
                    picFoto.Image = My.Resources.icon_perguntas
                End Try

                Try

                    ' The user name is optional. Any failure here is ignored, and the label keeps
                    ' only the update value.
                    Label13.Text = Label13.Text + " por: " + CStr(dr("usuario"))

                Catch ex As Exception

                End Try

                strPromoc = dr("Promocao")

                ' Only "N" maps to Nacional. Every other value shows Importado.
                If CStr(dr("tproduto")) = "N" Then
                    cmbProd.Text = "Nacional"
                Else
                    cmbProd.Text = "Importado"
                End If
                ' Only "A" is Ativo. Any other status shows Inativo, and likewise only "P" is
                ' Promoção.
                If strEstatus = "A" Then
                    cmbEstatus.Text = "Ativo"
                Else
                    cmbEstatus.Text = "Inativo"
                End If


                If strPromoc = "P" Then
                    cmbQualificacao.Text = "Promoção"
                Else
                    cmbQualificacao.Text = "Normal"
                End If
                ' Each grade row overwrites the combo and labels, so the last row read wins. Its
                ' ten sizes are copied to three label sets. lblT11 to lblT20 repeat sizes 1 to 10.
                drg = clnprod.ListarGrade(Grade)
                Do While drg.Read = True
                    cmbGrade.Text = drg("codigo") & "   " & drg("sequencia") & "    "
                    lblTam01.Text = drg("tam01")
                    lblTam02.Text = drg("tam02")
                    lblTam03.Text = drg("tam03")
                    lblTam04.Text = drg("tam04")
                    lblTam05.Text = drg("tam05")
                    lblTam06.Text = drg("tam06")
                    lblTam07.Text = drg("tam07")
                    lblTam08.Text = drg("tam08")
                    lblTam09.Text = drg("tam09")
                    lblTam10.Text = drg("tam10")

                    lblT01.Text = lblTam01.Text
                    lblT02.Text = lblTam02.Text
                    lblT03.Text = lblTam03.Text
                    lblT04.Text = lblTam04.Text
                    lblT05.Text = lblTam05.Text
                    lblT06.Text = lblTam06.Text
                    lblT07.Text = lblTam07.Text
                    lblT08.Text = lblTam08.Text
                    lblT09.Text = lblTam09.Text
                    lblT10.Text = lblTam10.Text

                    lblT11.Text = lblTam01.Text
                    lblT12.Text = lblTam02.Text
                    lblT13.Text = lblTam03.Text
                    lblT14.Text = lblTam04.Text
                    lblT15.Text = lblTam05.Text
                    lblT16.Text = lblTam06.Text
                    lblT17.Text = lblTam07.Text
                    lblT18.Text = lblTam08.Text
                    lblT19.Text = lblTam09.Text
                    lblT20.Text = lblTam10.Text

                    lblC01.Text = lblTam01.Text
                    lblC02.Text = lblTam02.Text
                    lblC03.Text = lblTam03.Text
                    lblC04.Text = lblTam04.Text
                    lblC05.Text = lblTam05.Text
                    lblC06.Text = lblTam06.Text
                    lblC07.Text = lblTam07.Text
                    lblC08.Text = lblTam08.Text
                    lblC09.Text = lblTam09.Text
                    lblC10.Text = lblTam10.Text


                Loop
                drg.Close()

                drf = clnprod.ListarFami(Grupo)
                Do While drf.Read = True
                    ' Example: description "AZUL" and code "07" give "AZUL" plus 11 spaces, then
                    ' "07", then four spaces. The code therefore always starts at position 15.
                    cmbFamilia.Text = (drf("descricao") & "               ").ToString.Substring(0, 15) & drf("codigo") & "    "
                Loop
                drf.Close()

                Dim clnfor As New clnFornecedor
                drf = clnfor.PesqFornec(Fornecedor)
                Do While drf.Read = True
                    ' The supplier combo uses nomefantasia and cod_aux in the same 15-character
                    ' layout.
                    cmbFornecedor.Text = (drf("nomefantasia") & "               ").ToString.Substring(0, 15) & drf("cod_aux") & "    "
                Loop
                drf.Close()

                Dim clncor As New ClnCor
                drf = clncor.ListarCor(strCor)
                Do While drf.Read = True
                    cmbCor.Text = (drf("descricao") & "               ").ToString.Substring(0, 15) & drf("codigo") & "    "
                Loop
                drf.Close()

                Dim clngrupo As New ClnGrupos

                ' cmbFamilia is looked up by the grupo column, and cmbGrupo by the tipo column.
                drf = clngrupo.ListarGru(strTipo)
                Do While drf.Read = True
                    cmbGrupo.Text = (drf("descricao") & "               ").ToString.Substring(0, 15) & drf("codigo") & "    "
                Loop
                drf.Close()

            Else
                txtCodigo.Clear()
                txtDescricao.Clear()
            End If
            dr.Close()
            btnExcluir.Enabled() = True
            btnAlterar.Enabled() = True
            btnNovo.Enabled() = True

        Catch ex As Exception
            ' With no current dgv row, for example on an empty grid, the exception is swallowed
            ' without a message.
            If dgv.CurrentRow IsNot Nothing Then MessageBox.Show("Erro ao carregar produto: " & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub


    ''' <summary>
    ''' Wired to cmbFamilia.KeyPress and reacts only to Enter. Setting Handled stops the key's
    ''' default processing.
    ''' </summary>
    Private Sub cmbGrupo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFamilia.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            'Sugere código de barra
            Dim dcodo As SqlClient.SqlDataReader

            Try

                Dim fraca As New ClnProduto

                With fraca
                    ' Characters 15–16 of the group combo and 15–18 of the family combo are the
                    ' codes placed there by the 15-character layout. A shorter text throws, and
                    ' the empty Catch ignores it.
                    .Tipo = Trim(cmbGrupo.Text.Substring(15, 2))
                End With


                dcodo = fraca.PesqCodDisp(Trim(cmbFamilia.Text.Substring(15, 4)))

                If dcodo.Read = True Then
                    txtCodiBar.Text = Trim(dcodo("cbarras"))
                Else
                    ' With no available code returned, the suggestion is family code, group code,
                    ' then "0000". Family "0012" and group "05" give "0012050000".
                    txtCodiBar.Text = Trim(cmbFamilia.Text.Substring(15, 4)) + Trim(cmbGrupo.Text.Substring(15, 2)) + "0000"
                End If

                MessageBox.Show(txtCodiBar.Text, "Barras Disponível")

            Catch ex As Exception

            End Try

        End If
    End Sub


    ''' <summary>
    ''' Runs on SelectedIndexChanged. The indicator resets to 0 and stays 0 when the NCM lookup
    ''' returns no rows.
    ''' </summary>
    Private Sub cmbProd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProd.SelectedIndexChanged
        lblIndNCM.Text = 0

        Dim IndNcm As SqlClient.SqlDataReader
        Dim ncm As New ClnProduto
        IndNcm = ncm.PesqNCM(Trim(txtNCM.Text))

        Do While IndNcm.Read = True
            ' A first letter "N" (Nacional) takes impost1, and anything else takes impost2. With
            ' several rows, the last one wins.
            If cmbProd.Text.Substring(0, 1) = "N" Then
                lblIndNCM.Text = IndNcm("impost1")
            Else
                lblIndNCM.Text = IndNcm("impost2")
            End If
        Loop
        IndNcm.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtrib.Click
        ' Opens the AtribPro form modally through its default instance.
        AtribPro.ShowDialog()

    End Sub


    Private Sub dgvAtribPro_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvAtribPro.DoubleClick
        Try
            Dim Atributo As String
            Dim psave As Integer
            ' The attribute key is column 0 of the current row, and the dialog title shows the
            ' current barcode.
            Atributo = dgvAtribPro.CurrentRow.Cells(0).Value
            psave = MessageBox.Show("Deseja excluir o Atributo? ", txtCodiBar.Text, MessageBoxButtons.YesNo)

            If psave = DialogResult.Yes Then
                Dim clnprod As New ClnProduto
                clnprod.ExcAtriProduto(Atributo)
                MessageBox.Show("Atributo Excluído com sucesso", Atributo, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' The attribute grid reloads whether the user confirmed or not. Any error, including
            ' no current row, gets the same generic message.
            CarregaGrid7()
        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro, procedimento não realizado.")
        End Try
    End Sub

    Private Sub picFoto_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFoto.DoubleClick
        ' se clicar 02 x abre janela para inserir foto
        Dim ArquivoTemporario As New OpenFileDialog
        ' Only .jpg files are offered.
        ArquivoTemporario.Filter = "Jpg (*.jpg)|*.jpg"
        Try
            If ArquivoTemporario.ShowDialog = Windows.Forms.DialogResult.OK Then
                ImageAUsar = Image.FromFile(ArquivoTemporario.FileName)

                Dim fic As New IO.FileInfo(ArquivoTemporario.FileName)
                ' The limit is on file size in bytes, not pixel size. A 48,000-byte file passes,
                ' and a 50,000-byte file is rejected.
                If fic.Length < 50000 Then
                    picFoto.Image = ImageAUsar
                    Dim Ms As New MemoryStream
                    Dim SaveAs As Integer = 1
                    Dim marray() As Byte
                    Dim cap As String
                    If Not IsNothing(picFoto.Image) = True Then

                        ' verifica se pode converter
                        marray = Ms.GetBuffer()
                        Dim sql As String
                        cap = "?"
                        sql = ""

                        ' The stored bytes are read again from the file by GetFoto, not taken from
                        ' picFoto. The Using blocks close the command and connection.
                        Using strconexao As New SqlClient.SqlConnection(Login.wcxbanco)
                            sql = "update Produtos set FotoProduto = (@Imagem) where codbarras = @CodBarras"

                            Using cmdlog As New SqlClient.SqlCommand(sql, strconexao)

                                Dim su As String = ""
                                Using ms2 As New IO.MemoryStream
                                    cmdlog.Parameters.AddWithValue("@Imagem", GetFoto(ArquivoTemporario.FileName))
                                    ' The row is found by matching column 0 of the current dgv row
                                    ' against codbarras.
                                    cmdlog.Parameters.AddWithValue("@CodBarras", CStr(dgv.CurrentRow.Cells(0).Value))
                                    strconexao.Open()
                                    Try
                                        ' Only a failed update shows a message. Other exceptions,
                                        ' such as no current row, leave the handler, because the
                                        ' outer Try has only a Finally.
                                        cmdlog.ExecuteNonQuery()
                                    Catch ex As Exception
                                        MessageBox.Show("Não foi Registrada a Foto", "Atenção")
                                    End Try
                                End Using
                            End Using
                        End Using

                        For Each i As Byte In marray
                            Ms.WriteByte(i)

                        Next

                    Else
                        marray = Nothing
                        cap = "NULL"

                    End If
                Else
                    ' An oversized image is released at once and never shown.
                    ImageAUsar.Dispose()
                    MessageBox.Show("A imagem selecionada esta muito grande", "Reduzir Tamanho da Imagem")
                End If

            End If
        Finally
            ' The dialog is disposed whether or not a file was chosen.
            If ArquivoTemporario IsNot Nothing Then ArquivoTemporario.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Repeats the key handler's coloring and column 12 sums, so the totals are redone whenever
    ''' TabControl2 is clicked.
    ''' </summary>
    Private Sub TabControl2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl2.Click

        wdados = 0
        For wdados = 0 To dgvDetLoja.RowCount - 1

            dgvDetLoja.Rows(wdados).Cells(11).Style.BackColor = Color.Gold
            dgvDetLoja.Rows(wdados).Cells(12).Style.BackColor = Color.LightSalmon

        Next

        wdados = 0
        For wdados = 0 To dgvVenda.RowCount - 1

            dgvVenda.Rows(wdados).Cells(12).Value = dgvVenda.Rows(wdados).Cells(2).Value + dgvVenda.Rows(wdados).Cells(3).Value + dgvVenda.Rows(wdados).Cells(4).Value + dgvVenda.Rows(wdados).Cells(5).Value + dgvVenda.Rows(wdados).Cells(6).Value + dgvVenda.Rows(wdados).Cells(7).Value + dgvVenda.Rows(wdados).Cells(8).Value + dgvVenda.Rows(wdados).Cells(9).Value + dgvVenda.Rows(wdados).Cells(10).Value + dgvVenda.Rows(wdados).Cells(11).Value ' soma linhas
            dgvVenda.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next

    End Sub

    'grava imagem
    Public Shared Function GetFoto(ByVal caminhoArquivoFoto As String) As Byte()
        ' Reads the whole file into one array. A 48,000-byte file returns 48,000 bytes. A missing
        ' path throws to the caller.
        Dim fileStream As System.IO.FileStream = New IO.FileStream(caminhoArquivoFoto, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim binaryReader As System.IO.BinaryReader = New System.IO.BinaryReader(fileStream)
        Dim dadosDaFoto As Byte() = binaryReader.ReadBytes(fileStream.Length)
        binaryReader.Close()
        fileStream.Close()
        Return dadosDaFoto
    End Function


End Class
