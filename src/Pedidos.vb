''' <summary>
''' Shows a grid of orders for a chosen franchise and date range, and reloads it whenever the range
''' or the franchise changes. On load, the combo box gets a "Geral" entry followed by each active
''' franchise, each written as an 18-character padded CNPJ field, a separator and the name.
''' CarregaGrid reads both date pickers and the first 18 characters of the combo text, asks
''' ClnVendas for the matching orders, and binds the first table of the result. It then sizes,
''' formats and aligns the columns. The value-changed events of both pickers and the combo's
''' selection change all call CarregaGrid.
''' </summary>
Public Class Pedidos
    ''' <summary>
    ''' Widths and formats find columns by name, but alignments find them by position. Both depend
    ''' on the column names and order of the table the query returns.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim Vndas As New ClnVendas
            With vndas
                .Data = dtpDatIni.Text
                .Data2 = dtpDatFin.Text
            End With
            ' The first 18 characters of the combo text hold the padded CNPJ, and trimming them
            ' gives the bare value. The "Geral" entry is 20 spaces plus the word, so its first 18
            ' characters are all spaces and an empty string is passed. Text shorter than 18
            ' characters makes Substring throw.
            dgv.DataSource = vndas.LstFranqPedidos(Trim(Me.cmbFranquia.Text.Substring(0, 18))).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv.Columns.Item("Empresa").Width = 130
            dgv.Columns.Item("Pedido").Width = 50
            dgv.Columns.Item("Data").Width = 70
            dgv.Columns.Item("DatEntre").Width = 70
            dgv.Columns.Item("Fornecedor").Width = 130
            dgv.Columns.Item("Produto").Width = 120
            dgv.Columns.Item("Qtd").Width = 50
            dgv.Columns.Item("Custo").Width = 70
            ' "C2" shows the value as currency with two decimals, using the current culture.
            dgv.Columns.Item("Custo").DefaultCellStyle.Format = "C2"
            dgv.Columns.Item("Valor").Width = 70
            dgv.Columns.Item("Valor").DefaultCellStyle.Format = "C2"
            dgv.Columns.Item("TotBEx").Width = 70
            dgv.Columns.Item("TotBEx").DefaultCellStyle.Format = "C2"
            dgv.Columns.Item("TotFra").Width = 70
            dgv.Columns.Item("TotFra").DefaultCellStyle.Format = "C2"
            dgv.Columns.Item("Comissao").Width = 70
            dgv.Columns.Item("Comissao").DefaultCellStyle.Format = "C2"
            dgv.Columns.Item("ValorRec").Width = 80
            dgv.Columns.Item("ValorRec").DefaultCellStyle.Format = "C2"
            dgv.Columns.Item("St").Width = 30
            dgv.Columns.Item("NF").Width = 30
            dgv.Columns.Item("SeP").Width = 30
            dgv.Columns.Item("Pgto").Width = 30
            dgv.Columns.Item("Par").Width = 30
            dgv.Columns.Item("SeqNfe").Width = 50
            dgv.Columns.Item("DtNFe").Width = 100
            dgv.Columns.Item("NFe").Width = 180
            ' Indexes count from zero in the bound table's column order. For example, columns 1
            ' and 2 are centred, while 6 to 10 are right-aligned.
            With dgv.Columns.Item(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns.Item(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns.Item(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns.Item(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns.Item(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns.Item(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns.Item(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns.Item(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns.Item(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns.Item(12)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns.Item(13)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns.Item(14)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns.Item(15)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns.Item(16)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns.Item(17)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns.Item(18)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns.Item(19)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Pedidos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbFranquia.Items.Clear()
        Dim freader As SqlClient.SqlDataReader
        Dim Franq As New ClnVendas
        ' The reader is read forward once, and only rows whose estatus is "A" become entries.
        freader = Franq.ListarFranq("")
        Me.cmbFranquia.Items.Add("                    Geral")
        While freader.Read
            If freader("estatus") = "A" Then
                ' The CNPJ is padded with 17 spaces and cut to 18 characters. A 14-digit value
                ' becomes 14 digits plus 4 spaces, so the separator always starts at position 18,
                ' and CarregaGrid relies on this fixed width.
                Me.cmbFranquia.Items.Add((freader("cnpj") & "                 ").ToString.Substring(0, 18) & " - " & freader("nome"))
            End If
        End While
        freader.Close()
        ' Moving the selection from none to the first entry raises SelectedIndexChanged, which
        ' also runs CarregaGrid.
        Me.cmbFranquia.SelectedIndex = 0

        CarregaGrid()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changing either date reloads the grid using the current text of both pickers.
    ''' </summary>
    Private Sub dtpDatFin_TextChanged(sender As Object, e As EventArgs) Handles dtpDatFin.ValueChanged
        CarregaGrid()
    End Sub

    Private Sub dtpDatIni_TextChanged(sender As Object, e As EventArgs) Handles dtpDatIni.ValueChanged
        CarregaGrid()
    End Sub

    Private Sub cmbFranquia_TextChanged(sender As Object, e As EventArgs) Handles cmbFranquia.SelectedIndexChanged
        CarregaGrid()
    End Sub
End Class
