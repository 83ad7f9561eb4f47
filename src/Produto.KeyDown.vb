' Refreshes the product form whenever a key is pressed in the main product grid. It reloads the
' related grids, colours and totals their columns, and sums the store rows into three labels. It
' then reads the selected product through ClnProduto and fills the form's fields. Lookups through
' the grade, family, supplier, colour and group classes fill the size labels and combo texts. Each
' SqlDataReader is closed before the next lookup, and the action buttons are enabled only when the
' whole load finishes without an exception.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Produto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every key press in dgv, so the grid refreshes below run before any of the other
    ''' grids are read.
    ''' </summary>
    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown
        CarregaGrid2()
        CarregaGrid4()
        CarregaGrid5()
        CarregaGrid6()
        CarregaGrid7()
        ' With no current row in dgvELojas, CurrentRow is Nothing and the tab title falls back to
        ' "? ".
        Try
            TabPage4.Text = "Estoque " & dgvELojas.CurrentRow.Cells(0).Value
        Catch ex As Exception
            TabPage4.Text = "? "
        End Try

        ' Highlights columns 11 and 12 on every detail row.
        For wdados = 0 To dgvDetLoja.RowCount - 1
            dgvDetLoja.Rows(wdados).Cells(11).Style.BackColor = Color.Gold
            dgvDetLoja.Rows(wdados).Cells(12).Style.BackColor = Color.LightSalmon
        Next

        ' Sits outside any Try, so a cell value that cannot be added stops the handler before the
        ' product is loaded.
        For wdados = 0 To dgvVenda.RowCount - 1
            ' Column 12 becomes the sum of columns 2 through 11; for example, ten cells holding 1
            ' each give 10.
            dgvVenda.Rows(wdados).Cells(12).Value = dgvVenda.Rows(wdados).Cells(2).Value + dgvVenda.Rows(wdados).Cells(3).Value + dgvVenda.Rows(wdados).Cells(4).Value + dgvVenda.Rows(wdados).Cells(5).Value + dgvVenda.Rows(wdados).Cells(6).Value + dgvVenda.Rows(wdados).Cells(7).Value + dgvVenda.Rows(wdados).Cells(8).Value + dgvVenda.Rows(wdados).Cells(9).Value + dgvVenda.Rows(wdados).Cells(10).Value + dgvVenda.Rows(wdados).Cells(11).Value
            dgvVenda.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next

        ' Any exception below is shown, and it keeps whatever fields were already filled and
        ' leaves the three buttons unchanged.
        Try
            ' The three labels restart at 0 so the totals do not carry over from an earlier key
            ' press.
            wdados = 0
            lblEntradas.Text = 0
            lblSaldo.Text = 0
            lblVendas.Text = 0

            ' When the cells are numeric, each label accumulates one column over all store rows;
            ' for example, column 1 values 3 and 5 leave lblVendas at 8.
            While wdados <= dgvELojas.RowCount - 1
                lblVendas.Text += dgvELojas.Rows(wdados).Cells(1).Value
                lblEntradas.Text += dgvELojas.Rows(wdados).Cells(4).Value
                lblSaldo.Text += dgvELojas.Rows(wdados).Cells(6).Value
                wdados += 1
            End While

            Dim tgrade, tfamilia, tfornecedor, tcor, tproduto_s, tEstatus, tPromo As String
            ' If dgv has no current row, this throws, and the message at the end is then
            ' suppressed.
            Dim Prod2 As String = dgv.CurrentRow.Cells(0).Value

            'Carrega Produto
            Dim cProduto As New ClnProduto
            With cProduto
                ' The trimmed colour from column 1 is set on the object before PesqProd4 is called
                ' with the code from column 0.
                .Cor = Trim(dgv.CurrentRow.Cells(1).Value)
            End With
            Dim Wprod2 As SqlDataReader = cProduto.PesqProd4(Prod2)

            ' Only the first returned row is used.
            If Wprod2.Read Then
                txtCodigo.Text = Wprod2.Item("sequencia")
                txtDescricao.Text = Wprod2.Item("descricao")
                txtCodiBar.Text = Wprod2.Item("codbarras")
                txtNCM.Text = Wprod2.Item("cod_ncm")
                txtCEST.Text = Wprod2.Item("cod_cest")
                lblIndNCM.Text = Wprod2.Item("indncm")
                txtRefFor.Text = Wprod2.Item("reffor")
                txtMargem.Text = Wprod2.Item("margem")
                txtIcm.Text = Wprod2.Item("icm")
                txtCusto.Text = Wprod2.Item("custo")
                txtVenda.Text = Wprod2.Item("venda")
                txtVenda2.Text = Wprod2.Item("venda2")
                txtDigCor.Text = Wprod2.Item("digcor")
                txtDescoPro.Text = Wprod2.Item("DescoPro")
                txtFatPro.Text = Wprod2.Item("FatPro")
                txtKitPro.Text = Wprod2.Item("KitPro")
                txtCFOP.Text = Wprod2.Item("cfop")
                tcor = Wprod2.Item("cor")
                tgrade = Wprod2.Item("grade")
                tfamilia = Wprod2.Item("grupo")
                tfornecedor = Wprod2.Item("fornecedor")
                tEstatus = Wprod2.Item("estatus")
                tproduto_s = Wprod2.Item("tipo")
                ' Starts with the update value; the user name is appended a few lines below.
                Label13.Text = Wprod2.Item("atualizacao")
                txtPrecoAnt.Text = Wprod2.Item("vendaant")
                Try
                    ' Any failure here, such as a missing or unreadable image, shows the
                    ' placeholder resource instead.
                    Dim bytes() As Byte = Wprod2.Item("FotoProduto")
                    Dim ms As New MemoryStream(bytes)
                    picFoto.Image = Image.FromStream(ms)
                Catch ex As Exception
                    picFoto.Image = My.Resources.icon_perguntas
                End Try
                Try
                    ' If the user column cannot be read, the label keeps just the update value.
                    Label13.Text = Label13.Text & " por: " & Wprod2.Item("usuario")
                Catch ex As Exception
                End Try

                tPromo = Wprod2.Item("Promocao")
                ' Any code other than "N", "A" or "P" falls to the second option of its combo.
                If CStr(Wprod2.Item("tproduto")) = "N" Then cmbProd.Text = "Nacional" Else cmbProd.Text = "Importado"
                If tEstatus = "A" Then cmbEstatus.Text = "Ativo" Else cmbEstatus.Text = "Inativo"
                If tPromo = "P" Then cmbQualificacao.Text = "Promoção" Else cmbQualificacao.Text = "Normal"

                'Carrega Grade
                Dim wGrade As SqlDataReader = cProduto.ListarGrade(tgrade)
                ' Each grade row overwrites the labels, so the last row read wins.
                While wGrade.Read
                    cmbGrade.Text = wGrade.Item("codigo") & "   " & wGrade.Item("sequencia") & "    "
                    lblTam01.Text = wGrade.Item("tam01")
                    lblTam02.Text = wGrade.Item("tam02")
                    lblTam03.Text = wGrade.Item("tam03")
                    lblTam04.Text = wGrade.Item("tam04")
                    lblTam05.Text = wGrade.Item("tam05")
                    lblTam06.Text = wGrade.Item("tam06")
                    lblTam07.Text = wGrade.Item("tam07")
                    lblTam08.Text = wGrade.Item("tam08")
                    lblTam09.Text = wGrade.Item("tam09")
                    lblTam10.Text = wGrade.Item("tam10")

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

                    ' The second set of labels repeats the same ten sizes, with lblT11 getting
                    ' tam01 again.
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

                End While
                wGrade.Close()

                'Carrega Familia
                Dim wFamilia As SqlDataReader = cProduto.ListarFami(tfamilia)
                While wFamilia.Read
                    ' The description is padded with 15 spaces and cut to 15 characters, so the
                    ' code always starts at column 16. For example, "Blue" becomes "Blue" plus 11
                    ' spaces followed by the code. An empty description becomes 15 spaces.
                    cmbFamilia.Text = (wFamilia.Item("descricao") & "               ").ToString.Substring(0, 15) & wFamilia.Item("codigo") & "    "
                End While
                ' Closing each reader before the next lookup starts keeps only one open reader at
                ' a time.
                wFamilia.Close()

                'Carrega Fornecedor
                Dim cFornec As New clnFornecedor
                Dim wFornecedor As SqlDataReader = cFornec.PesqFornec(tfornecedor)
                While wFornecedor.Read
                    ' Uses the same 15-column padding as the family line, with the supplier's
                    ' cod_aux as the code.
                    cmbFornecedor.Text = (wFornecedor.Item("nomefantasia") & "               ").ToString.Substring(0, 15) & wFornecedor.Item("cod_aux") & "    "
                End While
                wFornecedor.Close()

                'Carrega Cor
                Dim cCor As New ClnCor
                Dim wCor As SqlDataReader = cCor.ListarCor(tcor)
                While wCor.Read
                    cmbCor.Text = (wCor.Item("descricao") & "               ").ToString.Substring(0, 15) & wCor.Item("codigo") & "    "
                End While
                wCor.Close()

                'Carrega Grupo
                Dim cGrupo As New ClnGrupos
                ' The group is looked up by the product's "tipo" value, not by its "grupo" column,
                ' which feeds the family lookup.
                Dim wGrupo As SqlDataReader = cGrupo.ListarGru(tproduto_s)
                While wGrupo.Read
                    cmbGrupo.Text = (wGrupo.Item("descricao") & "               ").ToString.Substring(0, 15) & wGrupo.Item("codigo") & "    "
                End While
                wGrupo.Close()

            Else
                ' When the product is not found, only the code and description are cleared, and
                ' every other field keeps its previous value.
                txtCodigo.Clear()
                txtDescricao.Clear()
            End If
            ' Reached only when no lookup failed, so the three buttons are enabled only after a
            ' complete load.
            Wprod2.Close()
            btnExcluir.Enabled = True
            btnAlterar.Enabled = True
            btnNovo.Enabled = True

        Catch ex As Exception
            ' Errors are shown only while a row is selected; with no selection, the exception is
            ' silently ignored.
            If dgv.CurrentRow IsNot Nothing Then MessageBox.Show("Erro ao carregar produto: " & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
