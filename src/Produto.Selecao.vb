' Fills the product form from a row picked in the product grid and keeps the stock totals current
' when either date picker changes. On a click, the product is looked up by its barcode with the
' row's colour set on the product object. Its columns are copied into the controls, and further
' readers fetch the size grid, family, supplier, colour and group to set the combo boxes. The
' grids are then reloaded, and sales, entries and balance are summed from the store grid dgvELojas
' using the shared counter wdados. The date handlers repeat that reload and summing.
Imports System.IO
Partial Public Class Produto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the product in the clicked row of dgv into every field, then reloads the stock grids
    ''' and recomputes the totals. Any exception is shown (with a row selected) and leaves the
    ''' form as it stands; the buttons are enabled only when every step succeeds.
    ''' </summary>
    Private Sub dgv_Click(sender As Object, e As EventArgs)
        ' Declared outside the Try so the Finally block can close every reader that was opened,
        ' even when a step in between throws.
        Dim rex, rf, rg, rh, ri As SqlClient.SqlDataReader
        Try

            Dim wGrupo, wgraade, wforne, wcorr, wgrupa As String

            Dim nestatus, wPromocao As String

            Dim prod As ClnProduto
            Dim bb As ClnCor
            Dim wCodBarras As String
            Dim vbytefoto() As Byte
            Dim photo As MemoryStream
            ' Cell 0 of the clicked row holds the barcode and cell 1 the colour; the colour is
            ' trimmed and set on prod before PesqProd4 runs.
            wCodBarras = dgv.CurrentRow.Cells(0).Value
            prod = New ClnProduto
            prod.Cor = Trim(dgv.CurrentRow.Cells(1).Value.ToString())

            rex = prod.PesqProd4(wCodBarras)

            ' Only the first matching row is read; when nothing matches, only code and description
            ' are cleared and every other field keeps the previous product's values.
            If rex.Read = True Then
                txtCodigo.Text = rex.Item("sequencia")
                txtDescricao.Text = rex.Item("descricao")
                txtCodiBar.Text = rex.Item("codbarras")
                txtNCM.Text = rex.Item("cod_ncm")
                txtCEST.Text = rex.Item("cod_cest")
                lblIndNCM.Text = rex.Item("indncm")
                txtRefFor.Text = rex.Item("reffor")
                txtMargem.Text = rex.Item("margem")
                txtIcm.Text = rex.Item("icm")
                txtCusto.Text = rex.Item("custo")
                txtVenda.Text = rex.Item("venda")
                txtVenda2.Text = rex.Item("venda2")
                txtDigCor.Text = rex.Item("digcor")
                txtDescoPro.Text = rex.Item("DescoPro")
                txtFatPro.Text = rex.Item("FatPro")
                txtKitPro.Text = rex.Item("KitPro")
                txtCFOP.Text = rex.Item("cfop")
                nestatus = rex.Item("estatus")
                wcorr = rex.Item("cor")
                wgraade = rex.Item("grade")
                wGrupo = rex.Item("grupo")
                wforne = rex.Item("fornecedor")
                wgrupa = rex.Item("tipo")
                Label13.Text = rex.Item("atualizacao")
                txtPrecoAnt.Text = rex.Item("vendaant")

                ' Any failure here, such as a null photo column or bytes that are not an image,
                ' shows the built-in question icon instead of aborting the load.
                Try
                    vbytefoto = rex.Item("FotoProduto")
                    photo = New IO.MemoryStream(vbytefoto)
                    picFoto.Image = Image.FromStream(photo)
                Catch ex As Exception
                    picFoto.Image = My.Resources.icon_perguntas
                End Try
                ' The user name is appended after the update date; if reading it fails, the label
                ' keeps the date alone.
                Try
                    Label13.Text = Label13.Text & " por: " & rex.Item("usuario")
                Catch ex As Exception

                End Try
                wPromocao = rex.Item("Promocao")

                ' Each flag maps to one of two texts: "N" gives Nacional, "A" gives Ativo and "P"
                ' gives Promoção; any other value, including blank, gives the second option.
                If CStr(rex.Item("tproduto")) = "N" Then
                    cmbProd.Text = "Nacional"
                Else
                    cmbProd.Text = "Importado"
                End If
                If nestatus = "A" Then
                    cmbEstatus.Text = "Ativo"
                Else
                    cmbEstatus.Text = "Inativo"
                End If

                If wPromocao = "P" Then
                    cmbQualificacao.Text = "Promoção"
                Else
                    cmbQualificacao.Text = "Normal"

                End If

                ' Each row overwrites the labels, so when several rows return, the last one wins.
                rf = prod.ListarGrade(wgraade)

                While rf.Read
                    ' Shows the code, three spaces, the sequence and four spaces.
                    cmbGrade.Text = rf.Item("codigo") & "   " & rf.Item("sequencia") & "    "
                    lblTam01.Text = (rf.Item("tam01"))
                    lblTam02.Text = (rf.Item("tam02"))
                    lblTam03.Text = (rf.Item("tam03"))
                    lblTam04.Text = (rf.Item("tam04"))
                    lblTam05.Text = (rf.Item("tam05"))
                    lblTam06.Text = (rf.Item("tam06"))
                    lblTam07.Text = (rf.Item("tam07"))
                    lblTam08.Text = (rf.Item("tam08"))
                    lblTam09.Text = (rf.Item("tam09"))
                    lblTam10.Text = (rf.Item("tam10"))

                    'estoque

                    lblT01.Text = lblTam01.Text
                    ' The ten size names are copied into three label sets. T11 to T20 repeat sizes
                    ' 1 to 10, so lblT11 shows the same text as lblTam01.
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

                End While
                rf.Close()

                rg = prod.ListarFami(wGrupo)
                While rg.Read
                    ' Pads with 15 spaces and cuts to 15 characters, so the code always starts in
                    ' column 16. For example, "Camisa" becomes "Camisa" plus 9 spaces, then the
                    ' code. Longer descriptions are cut to 15. The supplier, colour and group
                    ' lines use the same layout.
                    cmbFamilia.Text = (rg.Item("descricao") & "               ").ToString.Substring(0, 15) & rg.Item("codigo") & "    "
                End While
                rg.Close()
                ' The supplier is found by the product's fornecedor code and shown by trade name
                ' and cod_aux.
                Dim hx As New clnFornecedor
                rh = hx.PesqFornec(wforne)
                While rh.Read
                    cmbFornecedor.Text = (rh.Item("nomefantasia") & "               ").ToString.Substring(0, 15) & rh.Item("cod_aux") & "    "
                End While
                rh.Close()

                bb = New ClnCor
                ri = bb.ListarCor(wcorr)

                While ri.Read
                    cmbCor.Text = (ri.Item("descricao") & "               ").ToString.Substring(0, 15) & ri.Item("codigo") & "    "
                End While
                ri.Close()
                Dim dd As ClnGrupos
                dd = New ClnGrupos
                ' The product reader must be closed before rex is reused for the group lookup;
                ' otherwise it would stay open with no variable left to close it.
                rex.Close()
                rex = dd.ListarGru(wgrupa)
                While rex.Read
                    cmbGrupo.Text = (rex.Item("descricao") & "               ").ToString.Substring(0, 15) & rex.Item("codigo") & "    "
                End While

            Else
                txtCodigo.Clear()
                txtDescricao.Clear()
            End If
            ' Closes whichever reader rex holds now: the group reader after a match, or the
            ' product reader when there was none.
            rex.Close()
            ' The grids must be reloaded before the totals loop, because the loop reads dgvELojas
            ' as it stands.
            CarregaGrid2()

            CarregaGrid7()

            ' Cells 1, 4 and 6 of every store row are summed into sales, entries and balance. With
            ' numeric cells, the text "0" plus 5 gives "5", then plus 3 gives "8"; with zero rows
            ' all three stay 0.
            wdados = 0

            lblEntradas.Text = 0
            lblSaldo.Text = 0
            lblVendas.Text = 0
            While wdados <= (dgvELojas.RowCount - 1)
                lblVendas.Text += dgvELojas.Rows(wdados).Cells(1).Value
                lblEntradas.Text += dgvELojas.Rows(wdados).Cells(4).Value
                lblSaldo.Text += dgvELojas.Rows(wdados).Cells(6).Value
                wdados += 1
            End While
            ' Reached only when every step above succeeded, so a failed load leaves the buttons as
            ' they were.
            btnExcluir.Enabled = True
            btnAlterar.Enabled = True
            btnNovo.Enabled = True
        Catch ex As Exception
            ' When no row is current, reading the row throws and the error is dropped without a
            ' message.
            If dgv.CurrentRow IsNot Nothing Then MessageBox.Show("Erro ao carregar produto: " & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Readers already closed in the Try are closed again here only if they are not
            ' Nothing, which covers a throw at any step.
            If rex IsNot Nothing Then rex.Close()
            If rf IsNot Nothing Then rf.Close()
            If rg IsNot Nothing Then rg.Close()
            If rh IsNot Nothing Then rh.Close()
            If ri IsNot Nothing Then ri.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on each change of the first date: the grids are reloaded and the tab is titled with the
    ''' first cell of the current store row.
    ''' </summary>
    Private Sub dtpData1_TextChanged(sender As Object, e As EventArgs) Handles dtpData1.ValueChanged
        CarregaGrid2()
        CarregaGrid4()
        CarregaGrid5()
        Try
            TabPage4.Text = "Estoque " & dgvELojas.CurrentRow.Cells(0).Value
        Catch ex As Exception
            TabPage4.Text = "? "
        End Try

        ' The totals are recomputed the same way as after a product click, because reloading the
        ' grids can change the rows being summed.
        wdados = 0

        lblEntradas.Text = 0
        lblSaldo.Text = 0
        lblVendas.Text = 0
        While wdados <= (dgvELojas.RowCount - 1)
            lblVendas.Text += dgvELojas.Rows(wdados).Cells(1).Value
            lblEntradas.Text += dgvELojas.Rows(wdados).Cells(4).Value
            lblSaldo.Text += dgvELojas.Rows(wdados).Cells(6).Value
            wdados += 1
        End While

    End Sub

    ''' <summary>
    ''' Same steps as for the first date, so both date handlers must be kept in step with each other
    ''' and with the click handler.
    ''' </summary>
    Private Sub dtpData2_TextChanged(sender As Object, e As EventArgs) Handles dtpData2.ValueChanged
        CarregaGrid2()
        CarregaGrid4()
        CarregaGrid5()
        Try
            TabPage4.Text = "Estoque " & dgvELojas.CurrentRow.Cells(0).Value
        Catch ex As Exception
            TabPage4.Text = "? "
        End Try
        wdados = 0

        lblEntradas.Text = 0
        lblSaldo.Text = 0
        lblVendas.Text = 0
        While wdados <= (dgvELojas.RowCount - 1)
            lblVendas.Text += dgvELojas.Rows(wdados).Cells(1).Value
            lblEntradas.Text += dgvELojas.Rows(wdados).Cells(4).Value
            lblSaldo.Text += dgvELojas.Rows(wdados).Cells(6).Value
            wdados += 1
        End While

    End Sub
End Class
