' Refreshes the product form's stock and sales views when the product grid or the store-stock grid
' is clicked. A product click reloads grids 2 and 4 to 7, colours and totals them, sums store
' columns into three labels, then reads the selected product through ClnProduto and fills text
' boxes, photo, size labels and lookup combos from further readers. A store click reloads only
' grids 4 to 6 and repeats the colouring and totals. Both handlers use wdados, which neither
' declares locally, as their loop index.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Produto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The load calls come first because the colouring and totals below read the rows those loads
    ''' have just placed in dgvDetLoja and dgvVenda.
    ''' </summary>
    Private Sub dgv_Click1(sender As Object, e As EventArgs) Handles dgv.Click


        CarregaGrid2()
        CarregaGrid4()
        CarregaGrid5()
        CarregaGrid6()
        CarregaGrid7()

        Try
            ' CurrentRow is Nothing when dgvELojas has no rows, and reading Cells then throws, so
            ' the tab is titled "? ".
            TabPage4.Text = "Estoque " & dgvELojas.CurrentRow.Cells(0).Value
        Catch ex As Exception
            TabPage4.Text = "? "
        End Try

        wdados = 0
        ' With RowCount 0 the end value is -1 and the loop body never runs.
        For wdados = 0 To dgvDetLoja.RowCount - 1

            dgvDetLoja.Rows(wdados).Cells(11).Style.BackColor = Color.Gold
            dgvDetLoja.Rows(wdados).Cells(12).Style.BackColor = Color.LightSalmon
        Next

        wdados = 0
        For wdados = 0 To dgvVenda.RowCount - 1

            ' Cells 2 through 11 are added into cell 12. For example, values 1, 0, 2 and seven
            ' zeros give 3. Addition is late-bound on the cell Objects.
            dgvVenda.Rows(wdados).Cells(12).Value = dgvVenda.Rows(wdados).Cells(2).Value + dgvVenda.Rows(wdados).Cells(3).Value + dgvVenda.Rows(wdados).Cells(4).Value _
            + dgvVenda.Rows(wdados).Cells(5).Value + dgvVenda.Rows(wdados).Cells(6).Value + dgvVenda.Rows(wdados).Cells(7).Value _
            + dgvVenda.Rows(wdados).Cells(8).Value + dgvVenda.Rows(wdados).Cells(9).Value + dgvVenda.Rows(wdados).Cells(10).Value + dgvVenda.Rows(wdados).Cells(11).Value

            dgvVenda.Rows(wdados).Cells(12).Style.BackColor = Color.Gold

        Next

        ' Any exception from here on is shown when a product row is selected. The rest of the
        ' refresh is skipped and the three buttons keep their previous state.
        Try
            wdados = 0
            ' The labels are reset to 0 so the sums start fresh and do not add onto the previously
            ' selected product's totals.
            lblEntradas.Text = 0
            lblSaldo.Text = 0
            lblVendas.Text = 0

            Do While wdados <= dgvELojas.RowCount - 1
                ' Each pass adds the row's column value to the number in the label and writes the
                ' result back. Values 3 and 5 in two rows take the label from 0 to 3 to 8. Column
                ' 1 feeds Vendas, column 4 Entradas and column 6 Saldo.
                lblVendas.Text = lblVendas.Text + dgvELojas.Rows(wdados).Cells(1).Value
                lblEntradas.Text = lblEntradas.Text + dgvELojas.Rows(wdados).Cells(4).Value
                lblSaldo.Text = lblSaldo.Text + dgvELojas.Rows(wdados).Cells(6).Value
                wdados = wdados + 1
            Loop


            ' Column 0 of the product row is the key passed to PesqProd4. Column 1, trimmed, is
            ' set as Cor on the ClnProduto before the query.
            Dim Achod As String = dgv.CurrentRow.Cells(0).Value

            Dim Vsql As New ClnProduto
            With Vsql
                .Cor = Trim(dgv.CurrentRow.Cells(1).Value)
            End With
            Dim ds As SqlDataReader = Vsql.PesqProd4(Achod)
            ' Only the first record is read. Any further rows the reader returns are ignored.
            If ds.Read Then

                Dim wcor As String
                Dim wFornecedor As String
                Dim wGrupo As String
                Dim wGrade As String


                ' CStr on a DBNull field throws, and the outer Catch reports it. Fields after the
                ' failing one keep their earlier values.
                txtCodigo.Text = CStr(ds("sequencia"))
                txtDescricao.Text = CStr(ds("descricao"))
                txtCodiBar.Text = CStr(ds("codbarras"))
                txtNCM.Text = CStr(ds("cod_ncm"))
                txtCEST.Text = CStr(ds("cod_cest"))
                lblIndNCM.Text = CStr(ds("indncm"))
                txtRefFor.Text = CStr(ds("reffor"))
                txtMargem.Text = CStr(ds("margem"))
                txtIcm.Text = CStr(ds("icm"))
                txtCusto.Text = CStr(ds("custo"))
                txtVenda.Text = CStr(ds("venda"))
                txtVenda2.Text = CStr(ds("venda2"))
                txtDigCor.Text = CStr(ds("digcor"))
                txtDescoPro.Text = CStr(ds("DescoPro"))
                txtFatPro.Text = CStr(ds("FatPro"))
                txtKitPro.Text = CStr(ds("KitPro"))
                txtCFOP.Text = CStr(ds("cfop"))
                wcor = CStr(ds("cor"))
                wGrade = CStr(ds("grade"))
                wGrupo = CStr(ds("grupo"))
                wFornecedor = CStr(ds("fornecedor"))


                Dim wEstatus As String = CStr(ds("estatus"))
                Dim wTpProduto As String = CStr(ds("tipo"))

                Label13.Text = CStr(ds("atualizacao"))

                txtPrecoAnt.Text = CStr(ds("vendaant"))

                Try

                    ' Any failure, such as a null or non-image FotoProduto, falls back to the
                    ' resource icon. The MemoryStream is left open because an Image made by
                    ' FromStream needs its stream for as long as it lives.
                    Dim deb As Byte()
                    deb = (CType((ds("FotoProduto")), Byte()))
                    Dim ms As New MemoryStream(deb)
                    ' The old image is disposed only after the new one is assigned, so the
                    ' PictureBox never shows a disposed image.
                    Dim oldFoto As Image = picFoto.Image
                    picFoto.Image = Image.FromStream(ms)
                    If oldFoto IsNot Nothing Then oldFoto.Dispose()
                Catch ex As Exception

                    picFoto.Image = My.Resources.icon_perguntas

                End Try

                Try
                    ' If usuario is null the CStr throws and the label keeps only the update value
                    ' set earlier.
                    Label13.Text = Label13.Text & " por: " & CStr(ds("usuario"))
                Catch ex As Exception

                End Try

                Dim wQualificacao As String = CStr(ds("Promocao"))

                ' Any tproduto other than "N", including an empty string, shows "Importado". The
                ' status and qualification tests below follow the same pattern: only "A" means
                ' Ativo and only "P" means Promoção.
                If CStr(ds("tproduto")) = "N" Then
                    cmbProd.Text = "Nacional"
                Else
                    cmbProd.Text = "Importado"
                End If

                If wEstatus = "A" Then
                    cmbEstatus.Text = "Ativo"
                Else
                    cmbEstatus.Text = "Inativo"
                End If


                If wQualificacao = "P" Then
                    cmbQualificacao.Text = "Promoção"
                Else
                    cmbQualificacao.Text = "Normal"
                End If

                Dim dsGrade As SqlDataReader = Vsql.ListarGrade(wGrade)
                ' If the grade lookup returns several rows, each overwrites the controls, so the
                ' last row wins.
                Do While dsGrade.Read
                    cmbGrade.Text = dsGrade("codigo") & "   " & dsGrade("sequencia") & "    "
                    lblTam01.Text = dsGrade("tam01")
                    lblTam02.Text = dsGrade("tam02")
                    lblTam03.Text = dsGrade("tam03")
                    lblTam04.Text = dsGrade("tam04")
                    lblTam05.Text = dsGrade("tam05")
                    lblTam06.Text = dsGrade("tam06")
                    lblTam07.Text = dsGrade("tam07")
                    lblTam08.Text = dsGrade("tam08")
                    lblTam09.Text = dsGrade("tam09")
                    lblTam10.Text = dsGrade("tam10")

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

                    ' lblT11 to lblT20 repeat sizes 01 to 10, and lblC01 to lblC10 repeat them
                    ' again, so all three size header sets show the same grade.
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
                ' Each reader is closed after its loop, before the next lookup opens another one.
                dsGrade.Close()

                ' Family is looked up with the product's grupo value, while the group combo
                ' further down uses the product's tipo.
                Dim dsfami As SqlDataReader = Vsql.ListarFami(wGrupo)
                Do While dsfami.Read
                    ' Padding with 15 spaces and cutting to 15 characters gives a fixed-width
                    ' description column ahead of the code. For example, "Azul" becomes "Azul"
                    ' plus 11 spaces. An empty description gives 15 spaces.
                    cmbFamilia.Text = (dsfami("descricao") & "               ").ToString.Substring(0, 15) & dsfami("codigo") & "    "
                Loop
                dsfami.Close()


                Dim clnFor As New clnFornecedor
                Dim dsFornec As SqlDataReader = clnFor.PesqFornec(wFornecedor)
                Do While dsFornec.Read
                    ' Supplier, colour and group combos use the same 15-character padded name
                    ' followed by a code. For suppliers the code comes from cod_aux.
                    cmbFornecedor.Text = (dsFornec("nomefantasia") & "               ").ToString.Substring(0, 15) & dsFornec("cod_aux") & "    "
                Loop
                dsFornec.Close()

                Dim clnCor As New ClnCor
                Dim dsCor As SqlDataReader = clnCor.ListarCor(wcor)
                Do While dsCor.Read
                    cmbCor.Text = (dsCor("descricao") & "               ").ToString.Substring(0, 15) & dsCor("codigo") & "    "
                Loop
                dsCor.Close()

                Dim clnGru As New ClnGrupos
                ' Groups are listed by the product's tipo field, not by its grupo.
                Dim dsGru As SqlDataReader = clnGru.ListarGru(wTpProduto)
                Do While dsGru.Read
                    cmbGrupo.Text = (dsGru("descricao") & "               ").ToString.Substring(0, 15) & dsGru("codigo") & "    "
                Loop
                dsGru.Close()

            Else
                ' When no product record is found, only code and description are cleared. All
                ' other fields still show the previous product.
                txtCodigo.Clear()
                txtDescricao.Clear()
            End If
            ds.Close()



            ' The three buttons are enabled only when the whole load finishes without an
            ' exception.
            btnExcluir.Enabled = True
            btnAlterar.Enabled = True
            btnNovo.Enabled = True

        Catch ex As Exception
            ' The error box is shown only when a product row is selected, so a failure with no
            ' current row passes without a message.
            If dgv.CurrentRow IsNot Nothing Then MessageBox.Show("Erro ao carregar produto: " & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnGerTab_Click(sender As Object, e As EventArgs) Handles btnGerTab.Click

    End Sub

    ''' <summary>
    ''' A store click reloads grids 4 to 6 only, leaving grids 2 and 7 and the product fields as
    ''' they were, then repeats the tab title, colouring and totals of the product click.
    ''' </summary>
    Private Sub dgvELojas_Click(sender As Object, e As EventArgs) Handles dgvELojas.Click

        CarregaGrid4()
        CarregaGrid5()
        CarregaGrid6()

        Try
            TabPage4.Text = "Estoque " & dgvELojas.CurrentRow.Cells(0).Value
        Catch ex As Exception
            TabPage4.Text = "? "
        End Try

        wdados = 0

        ' dgvDetLoja is recoloured after each reload, so columns 11 and 12 always show Gold and
        ' LightSalmon on freshly loaded rows.
        For wdados = 0 To dgvDetLoja.RowCount - 1

            dgvDetLoja.Rows(wdados).Cells(11).Style.BackColor = Color.Gold
            dgvDetLoja.Rows(wdados).Cells(12).Style.BackColor = Color.LightSalmon
        Next

        wdados = 0

        For wdados = 0 To dgvVenda.RowCount - 1
            ' Same ten-column total into cell 12 as the product click. Values 2, 1 and eight zeros
            ' give 3.
            dgvVenda.Rows(wdados).Cells(12).Value = dgvVenda.Rows(wdados).Cells(2).Value + dgvVenda.Rows(wdados).Cells(3).Value + dgvVenda.Rows(wdados).Cells(4).Value _
            + dgvVenda.Rows(wdados).Cells(5).Value + dgvVenda.Rows(wdados).Cells(6).Value + dgvVenda.Rows(wdados).Cells(7).Value _
            + dgvVenda.Rows(wdados).Cells(8).Value + dgvVenda.Rows(wdados).Cells(9).Value + dgvVenda.Rows(wdados).Cells(10).Value + dgvVenda.Rows(wdados).Cells(11).Value

            dgvVenda.Rows(wdados).Cells(12).Style.BackColor = Color.Gold

        Next

    End Sub

End Class
