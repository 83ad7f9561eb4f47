' Loads the selected supplier's details into the edit fields, and lets the user add, edit,
' inactivate and reactivate that supplier's products and store a photo for each product. The
' supplier key comes from column 4 of dgv's current row. Product rows are identified by the
' sequence in column 3 of dgvProdutos, or of dgvProIna for inactive ones. Changes go through
' clnFornecedor or ClnVendas and are followed by CarregaGrid4 and usually CarregaGrid5. Most
' handlers then redraw the photo box from the byte array in column 6 of the current dgvProdutos
' row.
Partial Public Class Fornecedor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the edit fields from the supplier whose key is in column 4 of dgv's current row. If
    ''' the lookup returns no row, the fields keep their previous contents, yet the change and
    ''' delete buttons are still enabled.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        Try
            Dim vFor, vCodFor As String
            Dim dr As SqlClient.SqlDataReader

            ' With no row selected, CurrentRow is Nothing and this throws; the catch below then
            ' stays silent because it only reports when a row exists.
            vFor = dgv.CurrentRow.Cells(4).Value

            Dim oClnFornecedor As New clnFornecedor
            dr = oClnFornecedor.PesquisaFornec(vFor)
            If dr.Read = True Then
                Label4.Text = dr("cod_for")

                txtNome.Text = dr("razao").ToString()
                txtNomeFant.Text = dr("nomefantasia").ToString()
                txtEndereco.Text = dr("endereco").ToString()
                txtBairro.Text = dr("bairro").ToString()
                txtCidade.Text = dr("cidade").ToString()
                txtEmail.Text = dr("email").ToString()
                txtcontato.Text = dr("contato").ToString()

                cmbEstado.Text = dr("estado").ToString()

                mskCEP.Text = dr("cep").ToString()
                mskCPF_CNPJ.Text = dr("cnpj").ToString()
                ' Spaces are removed so the masked box receives only the stored digits and
                ' punctuation, e.g. "(11) 5555-1234" becomes "(11)5555-1234".
                mskTelefone.Text = dr("telefone").ToString().Replace(" ", "")
                ' A null date is skipped, leaving the picker on whatever value it already had.
                ' Otherwise the value is formatted as day/month/year text and converted back to a
                ' Date under the current culture.
                If Not IsDBNull(dr("Data")) Then dtpData.Value = Format(dr("Data"), "dd/MM/yyyy")
                txtSite.Text = dr("site").ToString()
                txtReferencia.Text = dr("cod_aux").ToString()
                txtCompra.Text = dr("compra").ToString()
                ' Assigning a DBNull column straight to Text throws, so this inner handler turns a
                ' null payment condition into an empty box instead of aborting the whole load.
                Try
                    txtCondPgto.Text = dr("condpagamento")
                Catch ex As Exception
                    txtCondPgto.Text = ""
                End Try

                mskFax.Text = dr("fax").ToString().Replace(" ", "")
                ' Any value other than "A", including null, shows as Inativo; likewise only "D"
                ' counts as Disponível below.
                If dr("estatus").ToString() = "A" Then
                    cmbEstatus.Text = "Ativo"
                Else
                    cmbEstatus.Text = "Inativo"
                End If
                If dr("Disponivel").ToString() = "D" Then
                    cmbDisponivel.Text = "Disponível"
                Else
                    cmbDisponivel.Text = "Não Disponível"
                End If

            End If
            dr.Close()
            btnAlterar.Enabled = True
            btnExcluir.Enabled = True
        Catch ex As Exception
            If dgv.CurrentRow IsNot Nothing Then MessageBox.Show(ex.Message, "Atenção")
        End Try


    End Sub

    ''' <summary>
    ''' Saves a new product for the selected supplier only when the value is numeric and above zero.
    ''' Otherwise nothing is saved, but the value and factor boxes are still reset to 0 and the
    ''' grids reloaded.
    ''' </summary>
    Private Sub btnIncPro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIncPro.Click
        Dim oClnFornecedor As clnFornecedor
        ' The check runs on the comma-decimal text produced by txtValorPro_KeyPress, before the
        ' commas are swapped for dots.
        If IsNumeric(txtValorPro.Text) AndAlso txtValorPro.Text > 0 Then


            ' Decimal commas become dots before the values are handed to clnFornecedor, e.g.
            ' "12,5" becomes "12.5".
            txtValorPro.Text = Replace(txtValorPro.Text, ",", ".")
            txtFatorPro.Text = Replace(txtFatorPro.Text, ",", ".")
            txtCusto.Text = Replace(txtCusto.Text, ",", ".")

            oClnFornecedor = New clnFornecedor
            With oClnFornecedor
                .ValorPro = txtValorPro.Text
                .Desconto = txtFatorPro.Text
                .Custo = txtCusto.Text

                ' The combo text is expected to start with a six-character product code, so
                ' "000123 Parafuso" gives SeqPro "000123". Text shorter than six characters makes
                ' Substring throw.
                .SeqPro = Trim(cmbProdutos.Text.Substring(0, 6))
                .codigo = dgv.CurrentRow.Cells(4).Value
                ' txtProduto is filled by cmbProdutos_SelectedValueChanged and may have been
                ' edited by the user before saving.
                .Descricao = Trim(txtProduto.Text)
                .estatus = "A"
                .data = Date.Now
            End With

            Try
                oClnFornecedor.GravarProd()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Atenção")
            End Try

        End If
        txtValorPro.Text = 0
        txtFatorPro.Text = 0
        CarregaGrid4()
        CarregaGrid5()
        ' Redraws the photo from the byte array in column 6 of the current product row. A missing
        ' row, a null column or unreadable bytes all fall back to the question icon.
        Try
            Dim bytes1() As Byte = dgvProdutos.CurrentRow.Cells(6).Value
            Dim stream1 As New IO.MemoryStream(bytes1)
            PicFoto.Image = Image.FromStream(stream1)
        Catch ex As Exception
            PicFoto.Image = My.Resources.icon_perguntas
        End Try
    End Sub

    ''' <summary>
    ''' Keeps txtValorPro to digits, backspace and a single comma. A typed dot becomes a comma
    ''' first, a second comma is dropped, and any other key becomes a null char, which cancels it.
    ''' Typing "1.5" yields "1,5".
    ''' </summary>
    Private Sub txtValorPro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValorPro.KeyPress
        If e.KeyChar = Chr(46) Then e.KeyChar = Chr(44)
        If e.KeyChar = Chr(44) And InStr(txtValorPro.Text, Chr(44)) <> 0 Then e.KeyChar = vbNullChar
        If ((e.KeyChar < Chr(48) Or e.KeyChar > Chr(57)) And e.KeyChar <> Chr(8) And e.KeyChar <> Chr(44)) Then e.KeyChar = vbNullChar
    End Sub

    Private Sub cmbProdutos_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProdutos.SelectedValueChanged
        ' Everything after the six-character code becomes the description, e.g. "000123 Parafuso"
        ' gives " Parafuso", which is trimmed on save. Text of exactly six characters gives an
        ' empty description.
        If cmbProdutos.Text.Length >= 6 Then txtProduto.Text = cmbProdutos.Text.Substring(6, cmbProdutos.Text.Length - 6)
    End Sub

    Private Sub btnExcluirItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcluirItem.Click
        ' Inactivation is allowed only when Val of wAcesso is above 3. Val returns 0 for
        ' non-numeric text, so such users get no response at all.
        If Val(Login.wAcesso) > 3 Then
            If dgvProdutos.RowCount > 0 Then
                Dim Pergunta As Integer
                Dim vItem As String
                vItem = dgvProdutos.CurrentRow.Cells(3).Value
                'Sequencia do produto
                Pergunta = MessageBox.Show("Deseja Inativar este Item? ", "Cadastro de Produtos", MessageBoxButtons.YesNo)
                ' On Yes, the item is inactivated and an audit entry is written through ClnAcerto
                ' with the logged user, the sequence in the note and a quantity of 0. On No, the
                ' grids are still reloaded.
                If Pergunta = vbYes Then
                    Dim clnForP As New clnFornecedor
                    clnForP.InativarProd(vItem)
                    MessageBox.Show("Processo realizado com sucesso", vItem, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Dim oClnAcerto As New ClnAcerto
                    With oClnAcerto
                        .Usuario = Login.UsernameTextBox.Text
                        .Observacao = "Produto de Fornecedor Inativado: " & vItem
                        .Data = Date.Now
                        .Qtd = 0
                    End With
                    oClnAcerto.Gravar()

                End If

                CarregaGrid4()
                CarregaGrid5()
                Try
                    Dim bytes1() As Byte = dgvProdutos.CurrentRow.Cells(6).Value
                    Dim stream1 As New IO.MemoryStream(bytes1)
                    PicFoto.Image = Image.FromStream(stream1)
                Catch ex As Exception
                    PicFoto.Image = My.Resources.icon_perguntas
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits the factor of the current product through an InputBox prefilled from column 2. Only
    ''' CarregaGrid4 is called afterwards, and the photo is not redrawn.
    ''' </summary>
    Private Sub btnAltPro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAltPro.Click
        If dgvProdutos.RowCount > 0 Then
            Dim vPrompt, vSeqPro, vDescricao, vDadoAtu As String
            Dim vInputBox As Object
            vSeqPro = dgvProdutos.CurrentRow.Cells(3).Value
            vDescricao = dgvProdutos.CurrentRow.Cells(0).Value
            vDadoAtu = dgvProdutos.CurrentRow.Cells(2).Value
            vPrompt = "Informe o Fator: "
            vInputBox = InputBox(vPrompt, vDescricao, vDadoAtu, 200, 200)
            vDadoAtu = vInputBox
            ' InputBox returns an empty string on Cancel, so cancelling or clearing the box leaves
            ' the data unchanged.
            If vInputBox <> "" Then
                ' Dots are treated as thousands separators and removed, then the decimal comma
                ' becomes a dot, so "1.234,5" becomes "1234.5".
                vDadoAtu = Replace(vDadoAtu, ".", "")
                vDadoAtu = Replace(vDadoAtu, ",", ".")
                Try
                    Dim oClnVendas As New ClnVendas
                    With oClnVendas
                        .Sequencia = vSeqPro
                        .DescontoV = vDadoAtu
                    End With
                    oClnVendas.AltFatPro()

                    CarregaGrid4()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Atenção")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as btnAltPro_Click, but for the value in column 1, saved with AltVlPro. It is
    ''' followed by both grid reloads and a photo redraw, which also runs when the grid is empty.
    ''' </summary>
    Private Sub btnAltValor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAltValor.Click
        If dgvProdutos.RowCount > 0 Then
            Dim vPrompt, vSeqPro, vDescricao, vDadoAtu As String
            Dim vInputBox As Object
            vSeqPro = dgvProdutos.CurrentRow.Cells(3).Value
            vDescricao = dgvProdutos.CurrentRow.Cells(0).Value
            vDadoAtu = dgvProdutos.CurrentRow.Cells(1).Value
            vPrompt = "Informe o Valor: "
            vInputBox = InputBox(vPrompt, vDescricao, vDadoAtu, 200, 200)
            vDadoAtu = vInputBox
            If vInputBox <> "" Then
                vDadoAtu = Replace(vDadoAtu, ".", "")
                vDadoAtu = Replace(vDadoAtu, ",", ".")
                Try
                    Dim oClnVendas As New ClnVendas
                    With oClnVendas
                        .Sequencia = vSeqPro
                        .valor = vDadoAtu
                    End With
                    oClnVendas.AltVlPro()

                    CarregaGrid4()

                    CarregaGrid5()

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Atenção")
                End Try
            End If
        End If
        Try
            Dim bytes1() As Byte = dgvProdutos.CurrentRow.Cells(6).Value
            Dim stream1 As New IO.MemoryStream(bytes1)
            PicFoto.Image = Image.FromStream(stream1)
        Catch ex As Exception
            PicFoto.Image = My.Resources.icon_perguntas
        End Try
    End Sub
    ''' <summary>
    ''' Edits the description from column 0. The text is sent exactly as typed, with no separator
    ''' conversion, because it is not a number.
    ''' </summary>
    Private Sub btnAltDesc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAltDesc.Click
        If dgvProdutos.RowCount > 0 Then
            Dim vPrompt, vSeqPro, vDescricao, vDadoAtu As String
            Dim vInputBox As Object
            vSeqPro = dgvProdutos.CurrentRow.Cells(3).Value
            vDescricao = dgvProdutos.CurrentRow.Cells(0).Value
            vDadoAtu = dgvProdutos.CurrentRow.Cells(0).Value
            vPrompt = "Informe a Descricao: "
            vInputBox = InputBox(vPrompt, vDescricao, vDadoAtu, 200, 200)
            vDadoAtu = vInputBox
            If vInputBox <> "" Then
                Try
                    Dim oClnVendas As New ClnVendas
                    With oClnVendas
                        .Sequencia = vSeqPro
                        .Descricao = vDadoAtu
                    End With
                    oClnVendas.AltDescrPro()

                    CarregaGrid4()
                    CarregaGrid5()

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Atenção")
                End Try
            End If
        End If
        Try
            Dim bytes1() As Byte = dgvProdutos.CurrentRow.Cells(6).Value
            Dim stream1 As New IO.MemoryStream(bytes1)
            PicFoto.Image = Image.FromStream(stream1)
        Catch ex As Exception
            PicFoto.Image = My.Resources.icon_perguntas
        End Try
    End Sub
    ''' <summary>
    ''' Edits the cost from column 5. Like the value edit, it passes through ClnVendas.valor, but it
    ''' is saved with AltCustoPro.
    ''' </summary>
    Private Sub btnAltCusto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAltCusto.Click
        If dgvProdutos.RowCount > 0 Then
            Dim vPrompt, vSeqPro, vDescricao, vDadoAtu As String
            Dim vInputBox As Object
            vSeqPro = dgvProdutos.CurrentRow.Cells(3).Value
            vDescricao = dgvProdutos.CurrentRow.Cells(0).Value
            vDadoAtu = dgvProdutos.CurrentRow.Cells(5).Value
            vPrompt = "Informe o Custo: "
            vInputBox = InputBox(vPrompt, vDescricao, vDadoAtu, 200, 200)
            vDadoAtu = vInputBox
            If vInputBox <> "" Then
                vDadoAtu = Replace(vDadoAtu, ".", "")
                vDadoAtu = Replace(vDadoAtu, ",", ".")
                Try
                    Dim oClnVendas As New ClnVendas
                    With oClnVendas
                        .Sequencia = vSeqPro
                        .valor = vDadoAtu
                    End With
                    oClnVendas.AltCustoPro()

                    CarregaGrid4()

                    CarregaGrid5()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Atenção")
                End Try
            End If
        End If
        Try
            Dim bytes1() As Byte = dgvProdutos.CurrentRow.Cells(6).Value
            Dim stream1 As New IO.MemoryStream(bytes1)
            PicFoto.Image = Image.FromStream(stream1)
        Catch ex As Exception
            PicFoto.Image = My.Resources.icon_perguntas
        End Try
    End Sub


    ''' <summary>
    ''' Double-clicking an inactive product asks for confirmation and reactivates it by its column 3
    ''' sequence. Both grids are reloaded whatever the answer.
    ''' </summary>
    Private Sub dgvProIna_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvProIna.DoubleClick
        If dgvProIna.RowCount > 0 Then
            Dim Pergunta As Integer
            Dim vItem As String

            vItem = dgvProIna.CurrentRow.Cells(3).Value
            'Sequencia do produto
            Pergunta = MessageBox.Show("Deseja Reativar este Item? ", "Cadastro de Produtos", MessageBoxButtons.YesNo)
            If Pergunta = vbYes Then
                Dim clnForP As New clnFornecedor
                clnForP.ReativarProd(vItem)
            End If

            CarregaGrid4()
            CarregaGrid5()
        End If
        ' The photo shown is that of the current active product in dgvProdutos, not of the
        ' inactive item that was double-clicked.
        Try
            Dim bytes1() As Byte = dgvProdutos.CurrentRow.Cells(6).Value
            Dim stream1 As New IO.MemoryStream(bytes1)
            PicFoto.Image = Image.FromStream(stream1)
        Catch ex As Exception
            PicFoto.Image = My.Resources.icon_perguntas
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick an image file under 90000 bytes and shows it. It then writes the file's
    ''' raw bytes into ProdutoFor.FotoProduto for the product in column 3 of the current row.
    ''' </summary>
    Private Sub btnFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFoto.Click
        Using DialogoAbrir As New OpenFileDialog() With {.Filter = "Jpg (*.*)|*.*"}

            If DialogoAbrir.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim ficheiro As New IO.FileInfo(DialogoAbrir.FileName)
                If ficheiro.Length < 90000 Then ' verifica se a imagem tem menos de 90000 bytes
                    ImageAUsar = Bitmap.FromFile(DialogoAbrir.FileName)
                    PicFoto.Image = ImageAUsar


                    Dim insertImageStream As New IO.MemoryStream()
                    Dim numberOfImages As Integer = 1
                    Dim imageData As Byte()
                    Dim sUpDate As String


                    ' Without a selected product nothing is stored, and the picture just shown is
                    ' replaced when the grid reloads below.
                    If IsNothing(PicFoto.Image) = False AndAlso dgvProdutos.CurrentRow IsNot Nothing Then

                        imageData = insertImageStream.GetBuffer
                        sUpDate = "?"
                        Dim SSql As String = ""
                        Dim oCon As New SqlClient.SqlConnection(Login.wcxbanco)
                        Using oCon
                            ' Parameters keep the sequence and image bytes out of the SQL text.
                            ' The bytes are read fresh from disk by GetFoto, not taken from the
                            ' displayed Bitmap.
                            SSql = "update ProdutoFor set FotoProduto = (@Imagem) where sequencia = @Sequencia"
                            Using oCmd As New SqlClient.SqlCommand(SSql, oCon)
                                oCmd.Parameters.AddWithValue("@Sequencia", dgvProdutos.CurrentRow.Cells(3).Value)
                                Dim connectionString As String = ""
                                Using stream As New IO.MemoryStream()
                                    oCmd.Parameters.AddWithValue("@Imagem", GetFoto(DialogoAbrir.FileName))
                                    oCon.Open()
                                    Try
                                        oCmd.ExecuteNonQuery()
                                    Catch ex As Exception
                                        ' A failed update only shows this message; the grid is
                                        ' still reloaded afterwards.
                                        MessageBox.Show("Não foi Registrada a Foto", "Atenção")
                                    End Try
                                End Using
                            End Using
                        End Using

                        For Each b As Byte In imageData
                            insertImageStream.WriteByte(b)
                        Next b

                    Else
                        imageData = Nothing
                        sUpDate = "NULL"
                    End If
                Else
                    MessageBox.Show("A imagem selecionada esta muito grande", "Reduzir Tamanho da Imagem")
                End If
            End If

        End Using
        ' Reloading and then redrawing from column 6 makes the box show what the grid now holds
        ' for the current row.
        CarregaGrid4()
        Try
            Dim bytes1() As Byte = dgvProdutos.CurrentRow.Cells(6).Value
            Dim stream1 As New IO.MemoryStream(bytes1)
            PicFoto.Image = Image.FromStream(stream1)
        Catch ex As Exception
            PicFoto.Image = My.Resources.icon_perguntas
        End Try

    End Sub
    ''' <summary>
    ''' Reads the whole file at the given path into one byte array, closing the reader and then the
    ''' stream before returning it.
    ''' </summary>
    Public Shared Function GetFoto(ByVal caminhoArquivoFoto As String) As Byte()
        Dim fs As New IO.FileStream(caminhoArquivoFoto, IO.FileMode.Open, IO.FileAccess.Read)
        Dim br As New IO.BinaryReader(fs)
        Dim foto() As Byte = br.ReadBytes(fs.Length)
        br.Close()
        fs.Close()
        Return foto
    End Function

    ''' <summary>
    ''' Shows the clicked product's photo, with the same column 6 fallback used by the other
    ''' handlers.
    ''' </summary>
    Private Sub dgvProdutos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvProdutos.Click
        Try
            Dim bytes1() As Byte = dgvProdutos.CurrentRow.Cells(6).Value
            Dim stream1 As New IO.MemoryStream(bytes1)
            PicFoto.Image = Image.FromStream(stream1)
        Catch ex As Exception
            PicFoto.Image = My.Resources.icon_perguntas
        End Try
    End Sub

End Class
