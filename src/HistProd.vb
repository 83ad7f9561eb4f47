' A Windows form that shows one product's history in six grids. Five of the grids come from
' ClnProduto queries and one comes from a ClnBalanco query. On load, it fills cmbOrigem with
' branch entries from ClnFiliais, and selecting the first entry triggers the first refresh. Any
' change to the product text, the branch or either date runs all six loaders in order. Each loader
' builds a new query object, binds the first table of the returned DataSet and then sets column
' widths and alignments by name and by position. Exceptions are swallowed, so a failing loader
' leaves its grid in whatever state it had reached.
Imports System.Data.SqlClient

Public Class HistProd

    ''' <summary>
    ''' Loads sales history. The dates are sent as the pickers' display text, so their format
    ''' follows the pickers' Format setting. The branch code is the combo text's first three
    ''' characters, trimmed; for example, "12   Centro" becomes "12 " and then "12". Combo text
    ''' shorter than three characters makes Substring throw, and the grid is not refreshed.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim venda As New ClnProduto
            With venda
                .DataIni = (Me.dtpData.Text)
                .DataFin = (Me.dtpData2.Text)
                .Orige = Trim(cmbOrigem.Text.Substring(0, 3))
            End With
            ' The product text goes in untrimmed here, unlike in CarregaGrid3. Every named column
            ' below must exist in the query result, or formatting stops at the first missing one.
            dgv.DataSource = venda.HistVenda(txtNome.Text).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
            dgv.Columns("Barras").Width = 70
            dgv.Columns("Vendas").Width = 50
            dgv.Columns("Data").Width = 70
            dgv.Columns("Vl").Width = 80
            ' Formats the value as currency with two decimals in the current culture.
            dgv.Columns("Vl").DefaultCellStyle.Format = "C2"
            ' Positional indexes assume the query's column order, with Barras, Vendas and Data
            ' first.
            dgv.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same inputs as CarregaGrid, but the data comes from HistRoma, and the grid shows quantities,
    ''' origin, destination, invoice and order columns.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try
            Dim venda As New ClnProduto
            With venda
                .DataIni = (Me.dtpData.Text)
                .DataFin = (Me.dtpData2.Text)
                .Orige = Trim(cmbOrigem.Text.Substring(0, 3))
            End With
            dgv2.DataSource = venda.HistRoma(txtNome.Text).Tables(0)
            dgv2.AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            dgv2.Columns("Barras").Width = 70
            dgv2.Columns("Qtd").Width = 40
            dgv2.Columns("Data").Width = 70
            dgv2.Columns("Origem").Width = 130
            dgv2.Columns("Destino").Width = 130
            dgv2.Columns("Nota").Width = 50
            dgv2.Columns("Pedido").Width = 60
            dgv2.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Sets no branch, so this query is given only the dates and the trimmed product text. Its
    ''' alignment loop starts at column 1, leaving column 0, the unit, at the default alignment.
    ''' </summary>
    Private Sub CarregaGrid3()
        Try
            Dim venda As New ClnProduto
            With venda
                .DataIni = (Me.dtpData.Text)
                .DataFin = (Me.dtpData2.Text)
            End With
            dgvELojas.DataSource = venda.Lista2(Trim(txtNome.Text)).Tables(0)
            dgvELojas.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            dgvELojas.Columns("Unidade").Width = 100
            dgvELojas.Columns("Vendas").Width = 50
            dgvELojas.Columns("Ult_Entrada").Width = 70
            dgvELojas.Columns("Entradas").Width = 50
            dgvELojas.Columns("Saidas").Width = 50
            dgvELojas.Columns("Receb").Width = 50
            dgvELojas.Columns("Saldo").Width = 50
            dgvELojas.Columns("Num").Width = 30
            dgvELojas.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvELojas.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvELojas.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvELojas.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvELojas.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvELojas.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same inputs as CarregaGrid, bound to Lista_Defeitos with the untrimmed product text.
    ''' </summary>
    Private Sub CarregaGrid4()
        Try
            Dim venda As New ClnProduto
            With venda
                .DataIni = (Me.dtpData.Text)
                .DataFin = (Me.dtpData2.Text)
                .Orige = Trim(cmbOrigem.Text.Substring(0, 3))
            End With
            dgvDef.DataSource = venda.Lista_Defeitos(txtNome.Text).Tables(0)
            dgvDef.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
            dgvDef.Columns("Barras").Width = 80
            dgvDef.Columns("Qtd").Width = 40
            dgvDef.Columns("Data").Width = 70
            dgvDef.Columns("usuario").Width = 80
            dgvDef.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvDef.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvDef.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same inputs as CarregaGrid, bound to Lista_BDireta, and it adds an observacao column.
    ''' </summary>
    Private Sub CarregaGrid5()
        Try
            Dim venda As New ClnProduto
            With venda
                .DataIni = (Me.dtpData.Text)
                .DataFin = (Me.dtpData2.Text)
                .Orige = Trim(cmbOrigem.Text.Substring(0, 3))
            End With
            dgvBDir.DataSource = venda.Lista_BDireta(txtNome.Text).Tables(0)
            dgvBDir.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
            dgvBDir.Columns("Barras").Width = 80
            dgvBDir.Columns("Qtd").Width = 40
            dgvBDir.Columns("Data").Width = 70
            dgvBDir.Columns("observacao").Width = 80
            dgvBDir.Columns("usuario").Width = 80
            dgvBDir.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvBDir.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvBDir.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Uses only the branch code. Neither the product text nor the dates reach this query, yet it
    ''' is re-run on every change event.
    ''' </summary>
    Private Sub CarregaGrid6()
        Try
            'Inventario / Balanco
            Dim venda As New ClnBalanco
            dgvHBal.DataSource = venda.Lista5(Trim(cmbOrigem.Text.Substring(0, 3))).Tables(0)
            dgvHBal.AlternatingRowsDefaultCellStyle.BackColor = Color.Linen
            dgvHBal.Columns("Data").Width = 70
            dgvHBal.Columns("Balanco").Width = 70
            dgvHBal.Columns("Dif").Width = 60
            dgvHBal.Columns("Confirmado").Width = 100
            dgvHBal.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvHBal.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvHBal.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' ListarFiliais returns an open SqlDataReader, which is read to the end and closed before the
    ''' selection is made.
    ''' </summary>
    Private Sub HistProd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Result As SqlDataReader
        Dim filial As New ClnFiliais
        Result = filial.ListarFiliais("")

        While Result.Read = True
            ' Three spaces separate the code from the name. The loaders later read the first three
            ' characters back, so a code longer than three characters would be cut off.
            Me.cmbOrigem.Items.Add(Result("cod_fil") & "   " & Result("nomefantasia"))
        End While
        Result.Close()
        ' Setting the index raises SelectedIndexChanged, which performs the first load of all six
        ' grids. If no branches were returned, this line throws.
        cmbOrigem.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Runs on every keystroke, so typing a product issues six queries per character, and partial
    ''' text is queried too.
    ''' </summary>
    Private Sub txtNome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        CarregaGrid5()
        CarregaGrid6()

    End Sub

    ''' <summary>
    ''' Bound to SelectedIndexChanged despite its name. It reloads everything when another branch is
    ''' picked.
    ''' </summary>
    Private Sub cmbOrigem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigem.SelectedIndexChanged
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        CarregaGrid5()
        CarregaGrid6()
    End Sub

    ''' <summary>
    ''' Bound to ValueChanged despite its name, so any change to the start date reloads all grids.
    ''' </summary>
    Private Sub dtpData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpData.ValueChanged
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        CarregaGrid5()
        CarregaGrid6()
    End Sub

    ''' <summary>
    ''' Same as the start-date handler, but for the end-date picker.
    ''' </summary>
    Private Sub dtpData2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpData2.ValueChanged
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        CarregaGrid5()
        CarregaGrid6()
    End Sub


End Class
