' Drives the product form's view and duplicate modes: Load fills the lookup combos and grids,
' Cancelar reloads the selected grid row into read-only fields, Duplicar looks for a free colour
' slot for the current barcode, and a grade change refreshes the size labels. Combo entries share
' one text layout (a 15-column padded description, then the code), so the texts set on load match
' the list items. Cancelar and Duplicar toggle the same buttons in opposite ways, and Duplicar
' calls Cancelar when no slot is free. V_TipoGravacao is set only after Duplicar finds a free
' colour.
Imports WeldaVex.ClnProduto
Imports WeldaVex.ClnCor
Imports WeldaVex.clnFornecedor
Imports WeldaVex.ClnGrupos
Imports WeldaVex.DAL
Imports System.Math
Imports System.IO
Imports System.Data.SqlClient
Partial Public Class Produto
    Inherits System.Windows.Forms.Form

    Private Sub btnCancelar_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelar.Click
        ' The grids are reloaded before dgv.CurrentRow is read below, so the fields are filled
        ' from whatever row is current after the reload.
        CarregaGrid()
        CarregaGrid7()

        ' The data fields are locked and the browse buttons are re-enabled, undoing the editing
        ' state that Duplicar sets.
        txtDigCor.Enabled = False
        txtDescricao.Enabled = False
        txtCodiBar.Enabled = False
        txtNCM.Enabled = False
        txtCEST.Enabled = False
        cmbProd.Enabled = False
        txtRefFor.Enabled = False
        cmbFamilia.Enabled = False
        cmbCor.Enabled = False
        cmbGrade.Enabled = False
        cmbGrupo.Enabled = False
        cmbFornecedor.Enabled = False
        cmbQualificacao.Enabled = False
        cmbEstatus.Enabled = False
        txtIcm.Enabled = False
        txtMargem.Enabled = False
        txtCusto.Enabled = False
        txtVenda.Enabled = False
        txtVenda2.Enabled = False

        dgv.Enabled = True
        btnAlterar.Enabled = True
        btnNovo.Enabled = True
        btnDuplicar.Enabled = True
        btnGravar.Enabled = False
        btnAtrib.Enabled = True

        txtFatPro.Enabled = False
        txtDescoPro.Enabled = False

        Dim wCor As String
        Dim wGrupo As String
        Dim wBarras As String
        Dim wForn As String
        Dim wGrade As String
        Dim wEstatus As String
        Dim wPromocao As String
        Dim wTipo As String
        Dim prods As ClnProduto
        Dim reg, reg1, reg2, reg3, reg4, reg5 As SqlDataReader
        Try
            ' The barcode comes from column 0 and the colour from column 1 of the current row. Cor
            ' is set on prods before PesqProd4 runs, with the barcode passed as the argument.
            wBarras = dgv.CurrentRow.Cells(0).Value
            prods = New ClnProduto
            prods.Cor = Trim(dgv.CurrentRow.Cells(1).Value)
            reg = prods.PesqProd4(wBarras)
            If reg.Read Then
                txtCodigo.Text = reg.Item("sequencia")
                txtDescricao.Text = reg.Item("descricao")
                txtCodiBar.Text = reg.Item("codbarras")
                txtNCM.Text = reg.Item("cod_ncm")
                txtCEST.Text = reg.Item("cod_cest")
                lblIndNCM.Text = reg.Item("indncm")
                txtRefFor.Text = reg.Item("reffor")
                txtMargem.Text = reg.Item("margem")
                txtIcm.Text = reg.Item("icm")
                txtCusto.Text = reg.Item("custo")
                txtVenda.Text = reg.Item("venda")
                txtVenda2.Text = reg.Item("venda2")
                txtDigCor.Text = reg.Item("digcor")
                txtDescoPro.Text = reg.Item("DescoPro")
                txtFatPro.Text = reg.Item("FatPro")
                txtKitPro.Text = reg.Item("KitPro")
                txtCFOP.Text = reg.Item("cfop")
                wCor = reg.Item("cor")
                wGrade = reg.Item("grade")
                wGrupo = reg.Item("grupo")
                wForn = reg.Item("fornecedor")
                wEstatus = reg.Item("estatus")
                wPromocao = reg.Item("Promocao")
                wTipo = reg.Item("tipo")
                Label13.Text = reg.Item("atualizacao")
                txtPrecoAnt.Text = reg.Item("vendaant")
                Try
                    ' A null or unreadable FotoProduto makes the cast or Image.FromStream throw,
                    ' and the catch then shows the placeholder icon.
                    Dim imageData As Byte() = DirectCast(reg.Item("FotoProduto"), Byte())
                    Dim img As MemoryStream = New MemoryStream(imageData)
                    picFoto.Image = Image.FromStream(img)
                Catch ex As Exception
                    picFoto.Image = My.Resources.icon_perguntas
                End Try
                Try
                    ' If the user column cannot be appended, the label keeps only the update
                    ' value.
                    Label13.Text = Label13.Text & " por: " & reg.Item("usuario")
                Catch ex As Exception

                End Try

                ' Each flag is tested for one exact code, and every other value falls to the
                ' second option: tproduto "N" gives Nacional and anything else gives Importado;
                ' estatus "A" gives Ativo; Promocao "P" gives Promoção.
                If CStr(reg.Item("tproduto")) = "N" Then
                    cmbProd.Text = "Nacional"
                Else
                    cmbProd.Text = "Importado"
                End If
                If wEstatus = "A" Then
                    cmbEstatus.Text = "Ativo"
                Else
                    cmbEstatus.Text = "Inativo"
                End If
                If wPromocao = "P" Then
                    cmbQualificacao.Text = "Promoção"
                Else
                    cmbQualificacao.Text = "Normal"
                End If
                ' This reader is closed before the lookups open theirs. The Finally block closes
                ' it again, and closing a SqlDataReader that is already closed has no effect.
                reg.Close()

                reg1 = prods.ListarGrade(wGrade)
                ' If the grade query returns several rows, each one overwrites the labels, so the
                ' last row wins.
                While reg1.Read()
                    ' The text is the code, three spaces, the sequence and four spaces. This is
                    ' the same layout as the items added in Load, and cmbGrade_TextChanged reads
                    ' its first three characters back as the code.
                    cmbGrade.Text = reg1("codigo") & "   " & reg1("sequencia") & "    "
                    lblTam01.Text = reg1("tam01")
                    lblTam02.Text = reg1("tam02")
                    lblTam03.Text = reg1("tam03")
                    lblTam04.Text = reg1("tam04")
                    lblTam05.Text = reg1("tam05")
                    lblTam06.Text = reg1("tam06")
                    lblTam07.Text = reg1("tam07")
                    lblTam08.Text = reg1("tam08")
                    lblTam09.Text = reg1("tam09")
                    lblTam10.Text = reg1("tam10")
                    ' The ten sizes are mirrored into three label sets. lblT01–lblT10 and
                    ' lblT11–lblT20 repeat the same ten sizes, and lblC01–lblC10 repeat them once
                    ' more.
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
                End While
                reg1.Close()

                reg2 = prods.ListarFami(wGrupo)
                While reg2.Read()
                    ' The description is padded with 15 spaces and cut to 15 characters, so the
                    ' code always starts at column 15. For example, "Azul" becomes "Azul" plus 11
                    ' spaces, then the code. An empty description becomes 15 spaces.
                    cmbFamilia.Text = (reg2("descricao") & "               ").ToString.Substring(0, 15) & reg2("codigo") & "    "
                End While
                reg2.Close()

                ' The supplier text pairs the trade name with cod_aux. Its reader is closed only
                ' by the Finally block.
                Dim forns As New clnFornecedor
                reg3 = forns.PesqFornec(wForn)
                While reg3.Read()
                    cmbFornecedor.Text = (reg3("nomefantasia") & "               ").ToString.Substring(0, 15) & reg3("cod_aux") & "    "
                End While

                Dim cors As New ClnCor
                reg4 = cors.ListarCor(wCor)
                While reg4.Read()
                    cmbCor.Text = (reg4("descricao") & "               ").ToString.Substring(0, 15) & reg4("codigo") & "    "
                End While
                reg4.Close()

                Dim grups As New ClnGrupos
                reg5 = grups.ListarGru(wTipo)
                While reg5.Read()
                    cmbGrupo.Text = (reg5("descricao") & "               ").ToString.Substring(0, 15) & reg5("codigo") & "    "
                End While
                reg5.Close()
            Else
                ' When no product matches, only the code and description are cleared, and the
                ' other fields keep their earlier values.
                txtCodigo.Clear()
                txtDescricao.Clear()
                reg.Close()
            End If
            ' These buttons are enabled in both branches. An exception above skips them, because
            ' the empty Catch leaves the form as it stands.
            btnExcluir.Enabled = True
            btnAlterar.Enabled = True
            btnNovo.Enabled = True
        Catch ex As Exception

        Finally
            ' Each reader is closed here whether or not an exception occurred. A reader that was
            ' never assigned is still Nothing and is skipped.
            If reg IsNot Nothing Then reg.Close()
            If reg1 IsNot Nothing Then reg1.Close()
            If reg2 IsNot Nothing Then reg2.Close()
            If reg3 IsNot Nothing Then reg3.Close()
            If reg4 IsNot Nothing Then reg4.Close()
            If reg5 IsNot Nothing Then reg5.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Locks the form to colour selection and searches for the first colour code, 01 to 30, that
    ''' has no product with this barcode. That code is left in txtDigCor. When all thirty are taken,
    ''' a message is shown and the form is reset as by Cancelar.
    ''' </summary>
    Private Sub btnDuplicar_Click(sender As System.Object, e As System.EventArgs) Handles btnDuplicar.Click
        ' Only the colour combo and the save button stay usable, so the user can pick the colour
        ' for the copy and then save it.
        btnAlterar.Enabled = False
        btnNovo.Enabled = False
        btnExcluir.Enabled = False
        btnGravar.Enabled = True
        btnDuplicar.Enabled = False
        btnAtrib.Enabled = False
        dgv.Enabled = False
        cmbCor.Enabled = True
        cmbCor.Focus()

        Dim prods As ClnProduto
        Dim reg As SqlDataReader
        Dim wLivre As Boolean = False
        For I = 1 To 30 Step 1
            prods = New ClnProduto
            If I = 1 Then
                prods.Cor = "01"
                txtDigCor.Text = "01"
            ElseIf I = 2 Then
                prods.Cor = "02"
                txtDigCor.Text = "02"
            ElseIf I = 3 Then
                prods.Cor = "03"
                txtDigCor.Text = "03"
            ElseIf I = 4 Then
                prods.Cor = "04"
                txtDigCor.Text = "04"
            ElseIf I = 5 Then
                prods.Cor = "05"
                txtDigCor.Text = "05"
            ElseIf I = 6 Then
                prods.Cor = "06"
                txtDigCor.Text = "06"
            ElseIf I = 7 Then
                prods.Cor = "07"
                txtDigCor.Text = "07"
            ElseIf I = 8 Then
                prods.Cor = "08"
                txtDigCor.Text = "08"
            ElseIf I = 9 Then
                prods.Cor = "09"
                txtDigCor.Text = "09"
            ElseIf I = 10 Then
                prods.Cor = "10"
                txtDigCor.Text = "10"
            ElseIf I = 11 Then
                prods.Cor = "11"
                txtDigCor.Text = "11"
            ElseIf I = 12 Then
                prods.Cor = "12"
                txtDigCor.Text = "12"
            ElseIf I = 13 Then
                prods.Cor = "13"
                txtDigCor.Text = "13"
            ElseIf I = 14 Then
                prods.Cor = "14"
                txtDigCor.Text = "14"
            ElseIf I = 15 Then
                prods.Cor = "15"
                txtDigCor.Text = "15"
            ElseIf I = 16 Then
                prods.Cor = "16"
                txtDigCor.Text = "16"
            ElseIf I = 17 Then
                prods.Cor = "17"
                txtDigCor.Text = "17"
            ElseIf I = 18 Then
                prods.Cor = "18"
                txtDigCor.Text = "18"
            ElseIf I = 19 Then
                prods.Cor = "19"
                txtDigCor.Text = "19"
            ElseIf I = 20 Then
                prods.Cor = "20"
                txtDigCor.Text = "20"
            ElseIf I = 21 Then
                prods.Cor = "21"
                txtDigCor.Text = "21"
            ElseIf I = 22 Then
                prods.Cor = "22"
                txtDigCor.Text = "22"
            ElseIf I = 23 Then
                prods.Cor = "23"
                txtDigCor.Text = "23"
            ElseIf I = 24 Then
                prods.Cor = "24"
                txtDigCor.Text = "24"
            ElseIf I = 25 Then
                prods.Cor = "25"
                txtDigCor.Text = "25"
            ElseIf I = 26 Then
                prods.Cor = "26"
                txtDigCor.Text = "26"
            ElseIf I = 27 Then
                prods.Cor = "27"
                txtDigCor.Text = "27"
            ElseIf I = 28 Then
                prods.Cor = "28"
                txtDigCor.Text = "28"
            ElseIf I = 29 Then
                prods.Cor = "29"
                txtDigCor.Text = "29"
            Else
                prods.Cor = "30"
                txtDigCor.Text = "30"
            End If

            ' A row returned means that colour is taken for this barcode, and the loop moves on to
            ' the next code.
            reg = prods.PesqProd(Trim(txtCodiBar.Text))
            If reg.Read Then

            Else
                wLivre = True
                I = 30
            End If
            reg.Close()
        Next
        ' When all thirty codes are taken, txtDigCor is left at "30". Cancelar then reloads the
        ' row and undoes the button changes made above.
        If Not wLivre Then
            MessageBox.Show("Todas as cores deste código de barras já estão cadastradas.", "Duplicar")
            btnCancelar_Click(sender, e)
            Exit Sub
        End If
        ' This runs only when a free code was found, so a failed search leaves it unchanged.
        V_TipoGravacao = 1

    End Sub


    Private Sub Produto_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        wdados = 0
        Dim reg, reg1, reg2, reg3, reg4 As SqlDataReader
        ' The delete button is shown only at access level 8 or higher. Below that, it keeps its
        ' designer visibility.
        If Login.wAcesso >= 8 Then
            btnExcluir.Visible = True
        End If
        lblEntradas.Text = 0
        lblSaldo.Text = 0
        lblVendas.Text = 0
        ' Columns 1, 3 and 4 of each dgvELojas row are accumulated into the sales, entries and
        ' balance labels, which start at 0.
        While wdados <= dgvELojas.RowCount - 1
            lblVendas.Text = lblVendas.Text + dgvELojas.Rows(wdados).Cells(1).Value
            lblEntradas.Text = lblEntradas.Text + dgvELojas.Rows(wdados).Cells(3).Value
            lblSaldo.Text = lblSaldo.Text + dgvELojas.Rows(wdados).Cells(4).Value
            wDados = wDados + 1
        End While

        Dim cors As New ClnCor
        reg3 = cors.ListarCores("")
        While reg3.Read()
            ' Uses the same 15-column layout as the combo text set when a product is loaded, so
            ' each item reads as description then code.
            cmbCor.Items.Add((reg3("descricao") & "               ").ToString.Substring(0, 15) & reg3("codigo") & "    ")
        End While
        reg3.Close()
        ' cmbCor opens on its first entry, so the form never starts with no colour selected.
        cmbCor.SelectedIndex = 0
        cmbPesquisa.SelectedIndex = 0

        Dim pros As New ClnProduto
        reg = pros.PesqFamilias("")
        While reg.Read()
            cmbFamilia.Items.Add((reg("descricao") & "               ").ToString.Substring(0, 15) & reg("codigo") & "    ")
        End While
        reg.Close()

        ' Grade items have no description padding, only the code, three spaces and the sequence.
        ' cmbGrade_TextChanged relies on this layout.
        reg1 = pros.RelaGrade("")
        While reg1.Read()
            cmbGrade.Items.Add(reg1("codigo") & "   " & reg1("sequencia") & "    ")
        End While
        reg1.Close()
        cmbGrade.SelectedIndex = 0

        Dim forns As New clnFornecedor
        reg2 = forns.ListarUsuario("")
        While reg2.Read()
            ' The supplier list pairs the trade name with cod_for.
            cmbFornecedor.Items.Add((reg2("nomefantasia") & "               ").ToString.Substring(0, 15) & reg2("cod_for") & "    ")
        End While
        reg2.Close()
        cmbFornecedor.SelectedIndex = 0
        cmbQualificacao.SelectedIndex = 0

        Dim grups As New ClnGrupos
        reg4 = grups.ListarGrupo("")
        While reg4.Read()
            cmbGrupo.Items.Add((reg4("descricao") & "               ").ToString.Substring(0, 15) & reg4("codigo") & "    ")
        End While
        reg4.Close()
        ' Only the group selection is wrapped in Try, so an empty group list doesn't stop the rest
        ' of the load.
        Try
            cmbGrupo.SelectedIndex = 0
        Catch ex As Exception

        End Try
        cmbProd.SelectedIndex = 0

        CarregaGrid()
        CarregaGrid2()
        CarregaGrid4()
        CarregaGrid5()
        CarregaGrid6()
        CarregaGrid7()
        Try
            ' The tab title uses the first column of the current stock row. When there is no
            ' current row, the exception gives "? ".
            TabPage4.Text = "Estoque " & dgvELojas.CurrentRow.Cells(0).Value
        Catch ex As Exception
            TabPage4.Text = "? "
        End Try

        wdados = 0
        ' Columns 11 and 12 of every detail row are coloured gold and light salmon.
        For wdados = 0 To dgvDetLoja.RowCount - 1
            dgvDetLoja.Rows(wdados).Cells(11).Style.BackColor = Color.Gold
            dgvDetLoja.Rows(wdados).Cells(12).Style.BackColor = Color.LightSalmon
        Next
        wDados = 0
        For wdados = 0 To dgvVenda.RowCount - 1
            ' Column 12 holds the row total of the ten columns 2 through 11. For example, values
            ' of 1, 2 and 3 in three of those columns and zeros in the rest give 6.
            dgvVenda.Rows(wdados).Cells(12).Value = dgvVenda.Rows(wdados).Cells(2).Value + dgvVenda.Rows(wdados).Cells(3).Value + dgvVenda.Rows(wdados).Cells(4).Value + dgvVenda.Rows(wdados).Cells(5).Value + dgvVenda.Rows(wdados).Cells(6).Value + dgvVenda.Rows(wdados).Cells(7).Value + dgvVenda.Rows(wdados).Cells(8).Value + dgvVenda.Rows(wdados).Cells(9).Value + dgvVenda.Rows(wdados).Cells(10).Value + dgvVenda.Rows(wdados).Cells(11).Value
            dgvVenda.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next
    End Sub


    ''' <summary>
    ''' Takes the grade code as the first three characters, trimmed. For example, "7   2    " gives
    ''' "7". Text shorter than three characters is used whole.
    ''' </summary>
    Private Sub cmbGrade_TextChanged(sender As System.Object, e As System.EventArgs) Handles cmbGrade.SelectedIndexChanged
        Dim prods As New ClnProduto
        Dim reg1 As SqlDataReader
        reg1 = prods.ListarGrade(Trim(Strings.Left(cmbGrade.Text, 3)))
        ' As in Cancelar, the last row returned sets the labels. If the code matches no grade,
        ' every label keeps its earlier value.
        While reg1.Read()
            lblTam01.Text = reg1("tam01")
            lblTam02.Text = reg1("tam02")
            lblTam03.Text = reg1("tam03")
            lblTam04.Text = reg1("tam04")
            lblTam05.Text = reg1("tam05")
            lblTam06.Text = reg1("tam06")
            lblTam07.Text = reg1("tam07")
            lblTam08.Text = reg1("tam08")
            lblTam09.Text = reg1("tam09")
            lblTam10.Text = reg1("tam10")

            ' The same ten sizes are copied into the lblT and lblC sets, which keeps all size
            ' headers in step with the grade shown.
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
        End While
        reg1.Close()
    End Sub

End Class
