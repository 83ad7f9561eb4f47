' Searches products as the name is typed and shows the selected one for viewing or editing. Each
' change of txtNome reloads the grids, paints and totals their columns, then reads the current row
' of dgv and fills the fields through a chain of readers: the product first, then its grade,
' family, supplier, color and group. Key press handlers keep the price and rate boxes to digits
' with one comma as decimal separator. The edit button locks navigation, unlocks the fields and
' sets V_TipoGravacao so the save step treats the data as an edit.
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class Produto
    Inherits System.Windows.Forms.Form

    Private Sub txtNome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged

        ' The grids are reloaded first because the coloring, the totals and the product lookup
        ' below all read their refreshed rows.
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid4()
        CarregaGrid5()
        CarregaGrid6()
        CarregaGrid7()
        Try
            ' The tab title takes the first cell of the current store row; with no current row the
            ' access throws and the title becomes "? ".
            TabPage4.Text = "Estoque " & Me.dgvELojas.CurrentRow.Cells(0).Value
        Catch ex As Exception
            TabPage4.Text = "? "
        End Try

        wdados = 0
        ' wdados serves as the counter for every loop here and is reset before each one. With an
        ' empty grid RowCount - 1 is -1, so the loop body never runs.
        For wdados = 0 To Me.dgvDetLoja.RowCount - 1
            Me.dgvDetLoja.Rows(wdados).Cells(11).Style.BackColor = Color.Gold
            Me.dgvDetLoja.Rows(wdados).Cells(12).Style.BackColor = Color.LightSalmon
        Next

        wdados = 0
        For wdados = 0 To Me.dgvVenda.RowCount - 1
            ' Column 12 gets the sum of columns 2 through 11 of the same row, so a row with 3 in
            ' column 2, 5 in column 7 and 0 elsewhere shows 8.
            Me.dgvVenda.Rows(wdados).Cells(12).Value = Me.dgvVenda.Rows(wdados).Cells(2).Value + Me.dgvVenda.Rows(wdados).Cells(3).Value _
            + Me.dgvVenda.Rows(wdados).Cells(4).Value + Me.dgvVenda.Rows(wdados).Cells(5).Value + Me.dgvVenda.Rows(wdados).Cells(6).Value _
            + Me.dgvVenda.Rows(wdados).Cells(7).Value + Me.dgvVenda.Rows(wdados).Cells(8).Value + Me.dgvVenda.Rows(wdados).Cells(9).Value _
            + Me.dgvVenda.Rows(wdados).Cells(10).Value + Me.dgvVenda.Rows(wdados).Cells(11).Value
            Me.dgvVenda.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next
        wdados = 0


        ' The three labels start at 0 and each grows by one column per store row.
        lblEntradas.Text = 0
        lblSaldo.Text = 0
        lblVendas.Text = 0

        ' Sales come from column 1, entries from column 4 and balance from column 6; two rows with
        ' sales 4 and 6 leave lblVendas at 10.
        While wdados <= Me.dgvELojas.RowCount - 1
            lblVendas.Text = lblVendas.Text + Me.dgvELojas.Rows(wdados).Cells(1).Value
            lblEntradas.Text = lblEntradas.Text + Me.dgvELojas.Rows(wdados).Cells(4).Value
            lblSaldo.Text = lblSaldo.Text + Me.dgvELojas.Rows(wdados).Cells(6).Value
            wdados = wdados + 1
        End While
        Dim wsequen As String
        Dim wCor As String
        Dim wGrade As String
        Dim wGrupo As String
        Dim wFornecedor As String
        Dim wPromocao As String
        Dim wTipo As String

        ' With no current row (a search that finds nothing) nothing is loaded. Any other error, such
        ' as a field that cannot be converted, is shown in a message; the form keeps whatever was
        ' filled so far and the buttons at the end stay as they were.
        Try
            If Me.dgv.CurrentRow Is Nothing Then Exit Try
            ' The product key is column 0 of the selected row. The trimmed color in column 1 is
            ' set on the ClnProduto instance before PesqProd4 runs.
            wsequen = Me.dgv.CurrentRow.Cells(0).Value
            Dim cln As New ClnProduto
            With cln
                .Cor = Trim(Me.dgv.CurrentRow.Cells(1).Value)
            End With
            Dim ds As SqlDataReader = cln.PesqProd4(wsequen)
            ' Only the first row returned is read.
            If ds.Read Then
                txtCodigo.Text = ds("sequencia")
                txtDescricao.Text = ds("descricao")
                txtCodiBar.Text = ds("codbarras")
                txtNCM.Text = ds("cod_ncm")
                txtCEST.Text = ds("cod_cest")
                lblIndNCM.Text = ds("indncm")

                txtRefFor.Text = ds("reffor")
                txtMargem.Text = ds("margem")
                txtIcm.Text = ds("icm")
                txtCusto.Text = ds("custo")
                txtVenda.Text = ds("venda")
                txtVenda2.Text = ds("venda2")
                txtDigCor.Text = ds("digcor")
                txtDescoPro.Text = ds("DescoPro")
                txtFatPro.Text = ds("FatPro")
                txtKitPro.Text = ds("KitPro")
                txtCFOP.Text = ds("cfop")

                ' These codes are kept in locals because the product reader is closed before the
                ' lookups that use them.
                wCor = ds("cor")
                wGrade = ds("grade")
                wGrupo = ds("grupo")
                wFornecedor = ds("fornecedor")
                Dim wstatus As String
                wstatus = ds("estatus")
                wPromocao = ds("Promocao")
                wTipo = ds("tipo")
                Label13.Text = ds("atualizacao")
                txtPrecoAnt.Text = ds("vendaant")
                Try
                    ' Any failure in reading or decoding the stored image, such as an empty value
                    ' or bytes that are not a picture, shows the question icon instead.
                    Dim bytes As Byte() = ds("FotoProduto")
                    Dim ms As MemoryStream = New MemoryStream(bytes)
                    picFoto.Image = Image.FromStream(ms)
                Catch ex As Exception
                    picFoto.Image = My.Resources.icon_perguntas
                End Try

                Try
                    ' If the user column cannot be read, the label keeps the update value alone.
                    Label13.Text = Label13.Text + " por: " + CStr(ds("usuario"))
                Catch ex As Exception

                End Try

                ' Only "N" means national; any other value shows Importado. Status and
                ' qualification follow the same rule: "A" is Ativo and "P" is Promoção, and
                ' anything else gets the other choice.
                If CStr(ds("tproduto")) = "N" Then
                    cmbProd.Text = "Nacional"
                Else
                    cmbProd.Text = "Importado"
                End If
                If wstatus = "A" Then
                    cmbEstatus.Text = "Ativo"
                Else
                    cmbEstatus.Text = "Inativo"
                End If
                If wPromocao = "P" Then
                    cmbQualificacao.Text = "Promoção"
                Else
                    cmbQualificacao.Text = "Normal"
                End If





                ' The product reader is closed before the grade reader is opened.
                ds.Close()
                Dim dsg As SqlDataReader = cln.ListarGrade(wGrade)
                ' If the grade query returns several rows, each overwrites the last, so the final
                ' row is what stays on screen.
                Do While dsg.Read
                    cmbGrade.Text = dsg("codigo") & "   " & dsg("sequencia") & "    "
                    lblTam01.Text = dsg("tam01")
                    lblTam02.Text = dsg("tam02")
                    lblTam03.Text = dsg("tam03")
                    lblTam04.Text = dsg("tam04")
                    lblTam05.Text = dsg("tam05")
                    lblTam06.Text = dsg("tam06")
                    lblTam07.Text = dsg("tam07")
                    lblTam08.Text = dsg("tam08")
                    lblTam09.Text = dsg("tam09")
                    lblTam10.Text = dsg("tam10")


                    ' The ten sizes are copied into three label sets: lblT01 to lblT10, lblT11 to
                    ' lblT20 (sizes 1 to 10 again), and lblC01 to lblC10.
                    lblT01.Text = lblTam01.Text : lblT02.Text = lblTam02.Text : lblT03.Text = lblTam03.Text : lblT04.Text = lblTam04.Text : lblT05.Text = lblTam05.Text : lblT06.Text = lblTam06.Text : lblT07.Text = lblTam07.Text : lblT08.Text = lblTam08.Text : lblT09.Text = lblTam09.Text : lblT10.Text = lblTam10.Text
                    lblT11.Text = lblTam01.Text : lblT12.Text = lblTam02.Text : lblT13.Text = lblTam03.Text : lblT14.Text = lblTam04.Text : lblT15.Text = lblTam05.Text : lblT16.Text = lblTam06.Text : lblT17.Text = lblTam07.Text : lblT18.Text = lblTam08.Text : lblT19.Text = lblTam09.Text : lblT20.Text = lblTam10.Text
                    lblC01.Text = lblTam01.Text : lblC02.Text = lblTam02.Text : lblC03.Text = lblTam03.Text : lblC04.Text = lblTam04.Text : lblC05.Text = lblTam05.Text : lblC06.Text = lblTam06.Text : lblC07.Text = lblTam07.Text : lblC08.Text = lblTam08.Text : lblC09.Text = lblTam09.Text : lblC10.Text = lblTam10.Text
                Loop
                dsg.Close()

                ' The family combo is looked up by the product's grupo value, while the group
                ' combo further down is looked up by its tipo value.
                Dim dsf As SqlDataReader = cln.ListarFami(wGrupo)
                Do While dsf.Read
                    ' Pads the description with 15 spaces and keeps 15 characters so the code
                    ' starts at position 16. For example, "Camisa" becomes "Camisa" plus 9 spaces,
                    ' then the code.
                    cmbFamilia.Text = (dsf("descricao") & "               ").ToString.Substring(0, 15) & dsf("codigo") & "    "
                Loop
                dsf.Close()

                Dim cln2 As New clnFornecedor

                Dim dsForn As SqlDataReader = cln2.PesqFornec(wFornecedor)
                Do While dsForn.Read
                    ' Names longer than 15 characters are cut, so a 20 character name keeps its
                    ' first 15 before the code.
                    cmbFornecedor.Text = (dsForn("nomefantasia") & "               ").ToString.Substring(0, 15) & dsForn("cod_aux") & "    "
                Loop
                dsForn.Close()

                Dim cln3 As New ClnCor
                Dim dsCor As SqlDataReader = cln3.ListarCor(wCor)
                Do While dsCor.Read
                    cmbCor.Text = (dsCor("descricao") & "               ").ToString.Substring(0, 15) & dsCor("codigo") & "    "
                Loop
                dsCor.Close()

                Dim cln4 As New ClnGrupos
                Dim dsGru As SqlDataReader = cln4.ListarGru(wTipo)
                Do While dsGru.Read
                    cmbGrupo.Text = (dsGru("descricao") & "               ").ToString.Substring(0, 15) & dsGru("codigo") & "    "
                Loop
                dsGru.Close()


            Else
                ' When no product row is found, only code and description are cleared, and the
                ' other fields keep the previous product's values.
                txtCodigo.Clear()
                txtDescricao.Clear()
                ds.Close()

            End If
            ' The buttons are enabled whenever this point is reached, including when the lookup
            ' found no product.
            btnExcluir.Enabled = True
            btnAlterar.Enabled = True
            btnNovo.Enabled = True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub txtCusto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCusto.KeyPress
        ' A dot typed here becomes a comma. A second comma is cleared when the text already has
        ' one, so typing "." into "12,5" is rejected. Any key other than a digit, backspace or
        ' comma is cleared.
        If e.KeyChar = Chr(46) Then e.KeyChar = Chr(44)
        If e.KeyChar = Chr(44) And InStr(txtCusto.Text, ",") <> 0 Then e.KeyChar = ""
        If ((e.KeyChar < Chr(48) Or e.KeyChar > Chr(57)) And e.KeyChar <> Chr(8) And e.KeyChar <> Chr(44)) Then e.KeyChar = ""
    End Sub

    Private Sub txtIcm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIcm.KeyPress
        ' Enter is marked handled, fills an empty box with 0 and moves focus by sending Tab. The
        ' filter lines below still run and clear Chr(13), since it is not a digit.
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            If txtIcm.Text = "" Then
                txtIcm.Text = 0
            End If
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar = Chr(46) Then e.KeyChar = Chr(44)
        If e.KeyChar = Chr(44) And InStr(txtIcm.Text, ",") <> 0 Then e.KeyChar = ""
        If ((e.KeyChar < Chr(48) Or e.KeyChar > Chr(57)) And e.KeyChar <> Chr(8) And e.KeyChar <> Chr(44)) Then e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Despite its name, this handler is attached to txtMargem and applies the same Enter and
    ''' decimal rules to it.
    ''' </summary>
    Private Sub txtIss_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMargem.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            If txtMargem.Text = "" Then
                txtMargem.Text = 0
            End If
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar = Chr(46) Then e.KeyChar = Chr(44)
        If e.KeyChar = Chr(44) And InStr(txtMargem.Text, ",") <> 0 Then e.KeyChar = ""
        If ((e.KeyChar < Chr(48) Or e.KeyChar > Chr(57)) And e.KeyChar <> Chr(8) And e.KeyChar <> Chr(44)) Then e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Same Enter and decimal filtering as the ICMS box, applied to the sale price.
    ''' </summary>
    Private Sub txtVenda_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVenda.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            If txtVenda.Text = "" Then
                txtVenda.Text = 0
            End If
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar = Chr(46) Then e.KeyChar = Chr(44)
        If e.KeyChar = Chr(44) And InStr(txtVenda.Text, ",") <> 0 Then e.KeyChar = ""
        If ((e.KeyChar < Chr(48) Or e.KeyChar > Chr(57)) And e.KeyChar <> Chr(8) And e.KeyChar <> Chr(44)) Then e.KeyChar = ""
    End Sub

    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        ' The grid is disabled so the selected product cannot change while it is being edited, and
        ' save is the only action button left enabled.
        dgv.Enabled = False
        btnDuplicar.Enabled = False
        btnAlterar.Enabled = False
        btnNovo.Enabled = False
        btnExcluir.Enabled = False
        btnGravar.Enabled = True
        btnAtrib.Enabled = False
        ' Habilitar Edição
        txtDescricao.Enabled = True
        txtNCM.Enabled = True
        cmbProd.Enabled = True
        txtRefFor.Enabled = True
        cmbGrupo.Enabled = True
        ' Color, color digit and family can be edited only when Login.wAcesso is at least 9.
        If Login.wAcesso >= 9 Then
            cmbCor.Enabled = True
            txtDigCor.Enabled = True
            cmbFamilia.Enabled = True
        End If
        cmbGrade.Enabled = True
        cmbFornecedor.Enabled = True
        cmbEstatus.Enabled = True
        txtIcm.Enabled = True
        txtMargem.Enabled = True
        txtCusto.Enabled = True
        txtFatPro.Enabled = True
        txtDescoPro.Enabled = True
        V_TipoGravacao = 2         ' Edição
    End Sub
End Class
