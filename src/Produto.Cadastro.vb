' Loads the detail grids that depend on the product selected in dgv, and handles the delete,
' new-record and exit buttons of the product form. Each loader creates a fresh ClnProduto or
' ClnCompra and copies in the filters it needs from the date pickers or the selected rows. It then
' binds Tables(0) of the returned data set and sizes and aligns the columns by name and by index.
' CarregaGrid2 has to fill dgvELojas and leave a row selected there, because CarregaGrid4 and
' CarregaGrid5 read their store filter from that row. On any error a loader unbinds its grid, and
' it shows a message only when the rows it reads are selected. Deleting reloads the main grid and
' the attribute grid, while the new-record button locks dgv and unlocks the edit fields.
Partial Public Class Produto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the per-store stock grid for the product in cell 0 of the selected dgv row, limited to
    ''' the period between the two date pickers.
    ''' </summary>
    Private Sub CarregaGrid2()
        Dim objcls As ClnProduto

        Try
            objcls = New ClnProduto

            With objcls
                ' The dates are taken from the pickers' displayed Text rather than their Value, so
                ' the picker's display format is what reaches ClnProduto.
                .DataIni = dtpData1.Text
                .DataFin = dtpData2.Text
            End With
            ' Needs a selected product row; without one the grid is cleared, and if a named column
            ' below is absent from the result, the error is reported and the formatting is skipped.
            dgvELojas.DataSource = objcls.Lista2(dgv.CurrentRow.Cells(0).Value).Tables(0)
            dgvELojas.AlternatingRowsDefaultCellStyle().BackColor = Color.LightGray
            dgvELojas.Columns("Unidade").Width = 100
            dgvELojas.Columns("Vendas").Width = 50
            dgvELojas.Columns("Ult_Entrada").Width = 70
            dgvELojas.Columns("Entradas").Width = 50
            dgvELojas.Columns("Saidas").Width = 50
            dgvELojas.Columns("Receb").Width = 50
            dgvELojas.Columns("Saldo").Width = 50
            dgvELojas.Columns("Num").Width = 30
            ' Alignment is set by position: indices 1 to 7 are centred and index 0 keeps the
            ' default. Which named columns end up centred therefore depends on the order of
            ' columns in the result.
            With dgvELojas.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With


        Catch ex As Exception
            ' Unbinding first means a failed reload never leaves the previous product's rows on
            ' screen. With no dgv selection the grid is just cleared, and no message is shown.
            dgvELojas.DataSource = Nothing
            If dgv.CurrentRow IsNot Nothing Then MessageBox.Show("Erro ao carregar estoque por loja: " & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    ''' <summary>
    ''' Fills the per-size stock detail for one store. The store comes from cell 7 of the selected
    ''' dgvELojas row and the product from cell 0 of the selected dgv row, so both grids need a
    ''' current row.
    ''' </summary>
    Private Sub CarregaGrid4()
        Dim objcls As ClnProduto

        Try
            objcls = New ClnProduto

            With objcls
                .Filial = dgvELojas.CurrentRow.Cells(7).Value
            End With
            dgvDetLoja.DataSource = objcls.DetEstLoja(dgv.CurrentRow.Cells(0).Value).Tables(0)
            dgvDetLoja.AlternatingRowsDefaultCellStyle().BackColor = Color.LightCyan
            dgvDetLoja.Columns("Descricao").Width = 90
            dgvDetLoja.Columns("qtd01").Width = 30
            dgvDetLoja.Columns("qtd02").Width = 30
            dgvDetLoja.Columns("qtd03").Width = 30
            dgvDetLoja.Columns("qtd04").Width = 30
            dgvDetLoja.Columns("qtd05").Width = 30
            dgvDetLoja.Columns("qtd06").Width = 30
            dgvDetLoja.Columns("qtd07").Width = 30
            dgvDetLoja.Columns("qtd08").Width = 30
            dgvDetLoja.Columns("qtd09").Width = 30
            dgvDetLoja.Columns("qtd10").Width = 30
            dgvDetLoja.Columns("Tot").Width = 30
            dgvDetLoja.Columns("TG").Width = 30

            ' Thirteen columns are sized above and indices 0 to 12 are aligned here. Only index 0
            ' is left-aligned, so the mapping holds only if Descricao comes first in the result.
            With dgvDetLoja.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
            End With
            With dgvDetLoja.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvDetLoja.Columns(12)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception
            dgvDetLoja.DataSource = Nothing
            ' Both selections are checked because a missing row in either grid makes the reads
            ' above throw. In that case the grid is cleared without a message.
            If dgv.CurrentRow IsNot Nothing AndAlso dgvELojas.CurrentRow IsNot Nothing Then MessageBox.Show("Erro ao carregar estoque por grade: " & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Fills the sales detail for the store selected in dgvELojas and the product selected in dgv,
    ''' over the picker date range.
    ''' </summary>
    Private Sub CarregaGrid5()
        Dim objcls As ClnProduto

        Try
            objcls = New ClnProduto
            With objcls
                .Filial = dgvELojas.CurrentRow.Cells(7).Value
                .DataIni = dtpData1.Text
                .DataFin = dtpData2.Text
                ' Tipo is "G" when the start date lies more than 40 days before now, else "M".
                ' Now.AddDays(-40) keeps the current time of day, while a date-only picker text
                ' converts to midnight. So a start exactly 40 days back gives "G", and one 39 days
                ' back gives "M".
                If CDate(dtpData1.Text) < Date.Now.AddDays(-40) Then
                    .Tipo = "G"
                Else
                    .Tipo = "M"
                End If

            End With
            dgvVenda.DataSource = objcls.DetVenLoja(dgv.CurrentRow.Cells(0).Value).Tables(0)
            dgvVenda.AlternatingRowsDefaultCellStyle().BackColor = Color.Beige

            dgvVenda.Columns("Descricao").Width = 70
            dgvVenda.Columns("Ult_Entrada").Width = 60

            dgvVenda.Columns("q01").Width = 30
            dgvVenda.Columns("q02").Width = 30
            dgvVenda.Columns("q03").Width = 30
            dgvVenda.Columns("q04").Width = 30
            dgvVenda.Columns("q05").Width = 30
            dgvVenda.Columns("q06").Width = 30
            dgvVenda.Columns("q07").Width = 30
            dgvVenda.Columns("q08").Width = 30
            dgvVenda.Columns("q09").Width = 30
            dgvVenda.Columns("q10").Width = 30
            dgvVenda.Columns("Tot").Width = 30

            ' Descricao, Ult_Entrada, q01 to q10 and Tot make thirteen columns. Index 0 is
            ' left-aligned and 1 to 12 are centred, which matches those names only if the result
            ' keeps that order.
            With dgvVenda.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
            End With
            With dgvVenda.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvVenda.Columns(12)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception
            dgvVenda.DataSource = Nothing
            ' Same rule as the stock-by-size loader: with either selection missing, the grid is
            ' emptied silently.
            If dgv.CurrentRow IsNot Nothing AndAlso dgvELojas.CurrentRow IsNot Nothing Then MessageBox.Show("Erro ao carregar vendas: " & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    ''' <summary>
    ''' Fills the purchase-order grid through ClnCompra, filtered by the same date range. It is
    ''' keyed on cell 2 of the selected dgv row, while the product loaders use cell 0.
    ''' </summary>
    Private Sub CarregaGrid6()
        Dim objcls As ClnCompra

        Try
            objcls = New ClnCompra

            With objcls
                .DataIni = dtpData1.Text
                .DataFin = dtpData2.Text
            End With

            dgvCompra.DataSource = objcls.ListaGraCompra(dgv.CurrentRow.Cells(2).Value).Tables(0)
            dgvCompra.AlternatingRowsDefaultCellStyle().BackColor = Color.Silver
            dgvCompra.Columns("Pedido").Width = 50
            dgvCompra.Columns("Data").Width = 70
            dgvCompra.Columns("cor").Width = 60
            dgvCompra.Columns("Qtd01").Width = 25
            dgvCompra.Columns("Qtd02").Width = 25
            dgvCompra.Columns("Qtd03").Width = 25
            dgvCompra.Columns("Qtd04").Width = 25
            dgvCompra.Columns("Qtd05").Width = 25
            dgvCompra.Columns("Qtd06").Width = 25
            dgvCompra.Columns("Qtd07").Width = 25
            dgvCompra.Columns("Qtd08").Width = 25
            dgvCompra.Columns("Qtd09").Width = 25
            dgvCompra.Columns("Qtd10").Width = 25
            ' Index 2 is skipped below, so it keeps the grid's default alignment. Index 0 is
            ' left-aligned, and indices 1 and 3 to 12 are centred.
            With dgvCompra.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
            End With
            With dgvCompra.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCompra.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCompra.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCompra.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgvCompra.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCompra.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCompra.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCompra.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCompra.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCompra.Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCompra.Columns(12)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception
            dgvCompra.DataSource = Nothing
            If dgv.CurrentRow IsNot Nothing Then MessageBox.Show("Erro ao carregar pedidos de compra: " & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Lists the attributes of the selected product with no date filter. It is Public, unlike the
    ''' other loaders, and the delete handler runs it again after its work.
    ''' </summary>
    Public Sub CarregaGrid7()
        Dim objcls As ClnProduto

        Try
            objcls = New ClnProduto

            dgvAtribPro.DataSource = objcls.ListAtrPro(dgv.CurrentRow.Cells(0).Value).Tables(0)
            dgvAtribPro.AlternatingRowsDefaultCellStyle().BackColor = Color.LightGreen
            dgvAtribPro.Columns("Seq").Width = 40
            dgvAtribPro.Columns("Atributo").Width = 170
            With dgvAtribPro.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvAtribPro.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception
            dgvAtribPro.DataSource = Nothing
            If dgv.CurrentRow IsNot Nothing Then MessageBox.Show("Erro ao carregar atributos: " & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Dim validacao As Integer
        Dim codi As String
        Dim cls As ClnProduto
        Dim clsA As ClnAcerto
        Try
            codi = txtCodigo.Text
            ' MessageBox.Show returns a DialogResult, which is stored here as an Integer and
            ' compared back against DialogResult.Yes.
            validacao = MessageBox.Show("Deseja excluir o registro? " & txtCodigo.Text, txtRefFor.Text, MessageBoxButtons.YesNo)
            If validacao = (DialogResult.Yes) Then
                ' The label text is compared with 0 through implicit conversion. Zero or negative
                ' stock allows deletion, while a label reading 3 blocks it. A label that does not
                ' parse as a number throws, so nothing is deleted and the generic message below is
                ' shown.
                If lblSaldo.Text <= 0 Then
                    cls = New ClnProduto()
                    cls.Excluir(codi)
                    ' The adjustment entry is written only after Excluir returns; if Excluir
                    ' throws, nothing is logged and the grids are not reloaded. The entry carries
                    ' quantity 0, the deleted barcode in its text and the user name read from the
                    ' Login form's text box.
                    clsA = New ClnAcerto
                    With clsA
                        .Observacao = "Foi excluido o barras : " & txtCodiBar.Text
                        .Data = Date.Now
                        .Qtd = 0
                        .Usuario = Login.UsernameTextBox.Text
                    End With
                    clsA.Gravar()
                    MessageBox.Show("Registro excluído com sucesso", codi, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    btnExcluir.Enabled = False
                Else
                    MessageBox.Show("Produto com Saldo de Estoque", "EXCLUSÃO NÃO PERMITIDA", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    btnExcluir.Enabled = False
                End If
            Else
                ' Answering No leaves the button enabled, while both the successful delete and the
                ' refusal disable it.
                btnExcluir.Enabled = True
            End If


            ' Both grids are reloaded on every path that gets here, including No and the refusal
            ' for stock on hand.
            CarregaGrid()
            CarregaGrid7()

        Catch ex As Exception
            ' The exception text is discarded, so every failure from the confirmation onward shows
            ' only this fixed message.
            MessageBox.Show("Ocorreu um erro, procedimento não realizado.")
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form into new-record mode. It sets V_TipoGravacao to 1, resets the selectors to
    ''' their first item and enables the edit fields with blank or default values.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        ' Disabling dgv stops its selection, which the loaders read, from changing while the new
        ' record is typed.
        dgv.Enabled = False
        V_TipoGravacao = 1
        cmbEstatus.SelectedIndex = 0
        cmbProd.SelectedIndex = 0
        cmbCor.SelectedIndex = 0

        ' Only cmbFamilia and cmbGrupo are wrapped, so an empty list in either is ignored. Setting
        ' index 0 on any of the other combo boxes while its list is empty raises an exception out
        ' of this handler.
        Try
            cmbFamilia.SelectedIndex = 0
        Catch ex As Exception

        End Try

        cmbGrade.SelectedIndex = 0
        cmbFornecedor.SelectedIndex = 0
        cmbQualificacao.SelectedIndex = 0
        Try
            cmbGrupo.SelectedIndex = 0
        Catch ex As Exception

        End Try


        ' Only Gravar stays enabled, so during entry the record cannot be altered, duplicated,
        ' deleted or given attributes from these buttons.
        btnAlterar.Enabled = False
        btnNovo.Enabled = False
        btnExcluir.Enabled = False
        btnGravar.Enabled = True
        btnDuplicar.Enabled = False
        btnAtrib.Enabled = False
        txtRefFor.Clear()
        txtDescricao.Clear()
        ' Prices, ICMS and margin start at 0, the colour digit at "01" and CFOP at "5102". txtNCM,
        ' txtFatPro and txtDescoPro are enabled below but are not cleared, so they keep their
        ' current text.
        txtCusto.Text = 0
        txtVenda.Text = 0
        txtVenda2.Text = 0
        txtIcm.Text = 0
        txtMargem.Text = 0
        txtDigCor.Text = "01"
        txtCFOP.Text = "5102"
        txtCodiBar.Clear()
        txtRefFor.Enabled = True
        txtDescricao.Enabled = True
        txtIcm.Enabled = True
        txtCFOP.Enabled = True
        txtMargem.Enabled = True
        txtCusto.Enabled = True
        txtVenda.Enabled = True
        txtVenda2.Enabled = True
        txtNCM.Enabled = True
        txtCodiBar.Enabled = True
        cmbFamilia.Enabled = True
        cmbEstatus.Enabled = True
        cmbGrupo.Enabled = True
        cmbCor.Enabled = True
        cmbProd.Enabled = True
        txtFatPro.Enabled = True
        txtDescoPro.Enabled = True
        cmbGrade.Enabled = True
        cmbFornecedor.Enabled = True
        cmbQualificacao.Enabled = True
        cmbGrupo.Focus()

    End Sub

End Class
