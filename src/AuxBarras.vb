' Links auxiliary barcodes to a supplier's products and lists, adds and deletes those links.
' Supplier and product combos hold fixed-width text that later handlers cut apart by position: the
' supplier code sits at characters 15 to 18 and the product barcode in the first 8 characters.
' Choosing a supplier reloads its products, and choosing a product shows its description and
' photo. Saving checks the typed code with PesquiABarra before GravarAuxBarras, and saving,
' searching and deleting all reload the grid through CarregaGrid.
Imports System.Data.SqlClient

Public Class AuxBarras
    Private Sub CarregaGrid()
        Dim Dados As ClnProduto
        Try
            Dados = New ClnProduto

            ' The grid is bound to the first table ListaCodAux returns for the typed code; the
            ' empty Catch below hides any failure, so a failed load or a missing column silently
            ' stops the formatting at that point.
            dgv.DataSource = Dados.ListaCodAux(txtBarras.Text).Tables(0)

            dgv.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Gainsboro

            dgv.Columns("Barras").Width = 70
            dgv.Columns("Descricao").Width = 170
            dgv.Columns("AuxBarras").Width = 60
            dgv.Columns("Fornecedor").Width = 140
            dgv.Columns("Codigo").Width = 60
            dgv.Columns("Seq").Width = 70
            ' "C2" shows currency with two decimals in the current culture.
            dgv.Columns("Pc1").DefaultCellStyle.Format = "C2"
            dgv.Columns("Pc1").Width = 60
            dgv.Columns("Pc2").DefaultCellStyle.Format = "C2"
            dgv.Columns("Pc2").Width = 60
            dgv.Columns("Pc3").DefaultCellStyle.Format = "C2"
            dgv.Columns("Pc3").Width = 60
            dgv.Columns("PcF1").DefaultCellStyle.Format = "C2"
            dgv.Columns("PcF1").Width = 60
            dgv.Columns("PcF2").DefaultCellStyle.Format = "C2"
            dgv.Columns("PcF2").Width = 60
            dgv.Columns("PcF3").DefaultCellStyle.Format = "C2"
            dgv.Columns("PcF3").Width = 60

            ' Alignment is set by position, so it depends on the column order of the query result:
            ' positions 0, 2, 4 and 5 are centred, 6 to 11 right-aligned.
            With dgv.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

            With dgv.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

            With dgv.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

            With dgv.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

            With dgv.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

            With dgv.Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Close()
    End Sub

    Private Sub AuxBarras_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmbFornecedor.Items.Clear()
        Dim Dados2 As clnFornecedor
        Dim drp As SqlDataReader
        Dados2 = New clnFornecedor
        drp = Dados2.ListarUsuario("")
        While drp.Read = True
            ' Padding with 15 spaces then cutting to 15 fixes the code's start at index 15, e.g.
            ' name "ABC" and code 12 give "ABC" plus 12 spaces, then "12    "; Substring(15, 4)
            ' later yields "12  ", trimmed to "12". The trailing spaces keep that substring in
            ' range for short codes; longer codes are cut to 4 characters.
            cmbFornecedor.Items.Add((drp.Item("nomefantasia") & "               ").ToString.Substring(0, 15) & drp.Item("cod_for") & "    ")
        End While
        drp.Close()
        ' With no suppliers the method stops before Substring, which would throw on the empty
        ' combo text.
        If cmbFornecedor.Items.Count = 0 Then
            CarregaGrid()
            Exit Sub
        End If
        ' Selecting index 0 also raises SelectedValueChanged, whose handler fills cmbProduto too.
        cmbFornecedor.SelectedIndex = 0

        cmbProduto.Items.Clear()
        Dim Produtos As ClnProduto
        Dim dr As SqlDataReader
        Produtos = New ClnProduto
        dr = Produtos.ListaAuxBarras(Trim(cmbFornecedor.Text.Substring(15, 4)))

        While dr.Read = True
            cmbProduto.Items.Add(dr.Item("codbarras") & " " & dr.Item("Descricao"))
        End While
        dr.Close()
        Try
            ' An empty product list makes this throw; the exception is ignored.
            cmbProduto.SelectedIndex = 0
        Catch ex As Exception

        End Try

        CarregaGrid()

    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click

        Dim Dados As ClnProduto
        Dim DadosBancoFilial As ClnFiliais
        Dim drFilial As SqlDataReader
        Dim drb As SqlDataReader
        Dim DadosBanco As ClnProduto
        DadosBancoFilial = New ClnFiliais
        drFilial = DadosBancoFilial.ListarFiliais("")
        drFilial.Close()

        ' Only an empty box is rejected; spaces alone pass this test.
        If txtBarras.Text = "" Then
            MessageBox.Show("Digite um Codigo Auxiliar do Produto", "Verifique o Código Auxiliar do Produto")
            txtBarras.Focus()
        Else
            DadosBanco = New ClnProduto
            drb = DadosBanco.PesquiABarra(Trim(txtBarras.Text))
            ' Any returned row means the code already exists; drb stays open until after the save.
            If drb.Read = True Then
                MessageBox.Show("Este Código Auxiliar já esta Cadastrado", "Atenção Código não Liberado")
            Else
                Dados = New ClnProduto
                With Dados
                    .Descricao = Trim(lblDescricao.Text)
                    .Fornecedor = Trim(cmbFornecedor.Text.Substring(15, 4))
                    .RefFor = Trim(cmbFornecedor.Text.Substring(0, 15))
                    .Codigo = Trim(txtBarras.Text)
                    ' Takes the barcode from the "codbarras Descricao" item text; text shorter
                    ' than 8 characters makes Substring throw.
                    .CodigoBar = Trim(cmbProduto.Text.Substring(0, 8))
                End With
                Dados.GravarAuxBarras()
                txtBarras.Text = ""
                CarregaGrid()
            End If
            drb.Close()
        End If

    End Sub

    ''' <summary>
    ''' Runs on SelectedIndexChanged. Left tolerates text shorter than 8 characters, and clearing
    ''' the label first leaves it blank when nothing matches; with several rows the last one wins.
    ''' </summary>
    Private Sub cmbProduto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProduto.SelectedIndexChanged

        Dim Produtos As ClnProduto
        Dim dr As SqlDataReader
        Produtos = New ClnProduto
        dr = Produtos.Pesqui(Trim(Microsoft.VisualBasic.Strings.Left(cmbProduto.Text, 8)))
        lblDescricao.Text = ""

        While dr.Read = True
            lblDescricao.Text = (dr.Item("Descricao"))
            Try
                Dim Foto() As Byte = (dr.Item("FotoProduto"))
                Dim MemoryStream As New System.IO.MemoryStream(Foto)
                picFoto.Image = Image.FromStream(MemoryStream)
            Catch ex As Exception
                ' A null or unreadable photo falls back to a stock icon; when no row matches, the
                ' previous picture stays.
                picFoto.Image = My.Resources.Resources.icon_perguntas
            End Try
        End While
        dr.Close()

    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        ' Filters on the current code first, then clears the box.
        CarregaGrid()
        txtBarras.Text = ""

    End Sub

    Private Sub dgv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.DoubleClick

        Dim mensagem As String
        If dgv.RowCount > 0 Then
            mensagem = MessageBox.Show("Deseja excluir o registro? " & dgv.CurrentRow.Cells(5).Value, dgv.CurrentRow.Cells(1).Value, MessageBoxButtons.YesNo)
            If mensagem = vbYes Then
                Dim Dados As ClnProduto
                Dados = New ClnProduto
                ' The row is deleted by the value in column 5, the same value shown in the
                ' confirmation.
                Dados.ExcluirABarras(dgv.CurrentRow.Cells(5).Value)
                MessageBox.Show("Registro excluído com sucesso", dgv.CurrentRow.Cells(5).Value, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        ' The grid reloads whether or not anything was deleted.
        CarregaGrid()

    End Sub

    Private Sub cmbFornecedor_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFornecedor.SelectedValueChanged

        cmbProduto.Items.Clear()
        Dim Produtos As ClnProduto
        Dim dr As SqlDataReader
        Produtos = New ClnProduto
        ' Same fixed-width parse as on load; supplier text shorter than 19 characters throws here.
        dr = Produtos.ListaAuxBarras(Trim(cmbFornecedor.Text.Substring(15, 4)))

        While dr.Read = True
            cmbProduto.Items.Add(dr.Item("codbarras") & " " & dr.Item("Descricao"))
        End While
        dr.Close()
        Try
            cmbProduto.SelectedIndex = 0
        Catch ex As Exception

        End Try


    End Sub
End Class
