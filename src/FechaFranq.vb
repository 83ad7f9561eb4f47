' A form that shows, for the date range in two date pickers, a general grid of rows from
' ClnFranquias1.LstFranqGer and three detail grids for the row currently selected there.
' CarregaGrid fills dgv. CarregaGrid2, CarregaGrid3 and CarregaGrid4 read the first cell of dgv's
' current row, so they only make sense after dgv is bound. Load, the refresh button and both
' pickers reload everything and sum column 2 of dgv into lblTotal, while a click on dgv reloads
' only the detail grids. The boleto button writes commands one at a time into ENT.Txt under the
' folder held in Login.wLocalACBr.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.IO


Public Class FechaFranq

    ''' <summary>
    ''' Row index used by the four total loops. It is shared form state, so each loop resets it to 0
    ''' before use.
    ''' </summary>
    Dim wdados As Integer = 0

    ''' <summary>
    ''' Passes the picker texts as the range, binds the first table returned and then formats the
    ''' columns. Any failure, such as a column name missing from the result, shows the message and
    ''' skips the formatting that follows.
    ''' </summary>
    Private Sub CarregaGrid()
        Dim wDadFra As ClnFranquias1
        Try
            wDadFra = New ClnFranquias1
            With wDadFra
                .DatIni = dtpInicio.Text
                .DatFin = dtpFinal.Text
            End With
            ' The columns are generated from the bound table, so every width and format below must
            ' come after this binding.
            dgv.DataSource = wDadFra.LstFranqGer("").Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver


            dgv.Columns("cnpj").Width = 110
            dgv.Columns("Nome").Width = 115
            dgv.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgv.Columns("Valor").Width = 85

            dgv.Columns("Royalties").DefaultCellStyle.Format = "C2"
            dgv.Columns("Royalties").Width = 70

            dgv.Columns("Marketing").DefaultCellStyle.Format = "C2"
            dgv.Columns("Marketing").Width = 70


            dgv.Columns("Seq").Width = 30

            ' These positional indexes depend on the column order of the query. Column 2 is also
            ' the one summed into lblTotal, so reordering the query changes both alignment and the
            ' total.
            With dgv.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the daily detail for the selected row into dgvfra.
    ''' </summary>
    Private Sub CarregaGrid2()
        Dim wDadFra As ClnFranquias1
        Try
            wDadFra = New ClnFranquias1
            With wDadFra
                .DatIni = dtpInicio.Text
                .DatFin = dtpFinal.Text
            End With
            ' The first cell of the current general row picks the unit. With no current row, the
            ' exception is caught and this grid is cleared.
            dgvfra.DataSource = wDadFra.LstFranqUni(CStr(dgv.CurrentRow.Cells(0).Value)).Tables(0)
            dgvfra.AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            dgvfra.Columns("Dia").Width = 30
            dgvfra.Columns("opccupom").Width = 110
            dgvfra.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgvfra.Columns("Valor").Width = 80

            With dgvfra.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvfra.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With



        Catch ex As Exception
            ' Clearing on failure keeps dgvfra from showing rows left over from a previous
            ' selection.
            dgvfra.DataSource = Nothing
            ' With no current row, for example when dgv is empty, the grid is cleared without any
            ' message.
            If dgv.CurrentRow IsNot Nothing Then MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub CarregaGrid3()
        Dim wDadFra As ClnFranquias1
        Try
            wDadFra = New ClnFranquias1
            With wDadFra
                .DatIni = dtpInicio.Text
                .DatFin = dtpFinal.Text
            End With
            ' Unlike the other detail grids, this one is cleared before the query runs. A failed
            ' query leaves it empty, and the Catch test then reports only failures that happen
            ' before binding, not errors in the column setup that follows.
            dgvfrapa.DataSource = Nothing
            dgvfrapa.DataSource = wDadFra.LstFranqPA(CStr(dgv.CurrentRow.Cells(0).Value)).Tables(0)
            dgvfrapa.AlternatingRowsDefaultCellStyle.BackColor = Color.Gainsboro

            dgvfrapa.Columns("Data").Width = 90
            dgvfrapa.Columns("Clientes").Width = 90
            dgvfrapa.Columns("Pecas").Width = 90
            dgvfrapa.Columns("PA").Width = 90
            With dgvfrapa.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvfrapa.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvfrapa.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvfrapa.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
            If dgvfrapa.DataSource Is Nothing AndAlso dgv.CurrentRow IsNot Nothing Then MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the grouped stock detail for the selected row into dgvfraEstoque.
    ''' </summary>
    Private Sub CarregaGrid4()
        Dim wDadFra As ClnFranquias1
        Try
            wDadFra = New ClnFranquias1
            With wDadFra
                .DatIni = dtpInicio.Text
                .DatFin = dtpFinal.Text
            End With
            dgvfraEstoque.DataSource = wDadFra.LstFranqEst(CStr(dgv.CurrentRow.Cells(0).Value)).Tables(0)
            dgvfraEstoque.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSteelBlue

            dgvfraEstoque.Columns("Gr").Width = 25
            dgvfraEstoque.Columns("Grupo").Width = 160
            dgvfraEstoque.Columns("Venda").Width = 70
            dgvfraEstoque.Columns("Recebimento").Width = 80
            With dgvfraEstoque.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgvfraEstoque.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvfraEstoque.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
            dgvfraEstoque.DataSource = Nothing
            If dgv.CurrentRow IsNot Nothing Then MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The order matters: dgv must be rebound before the total loop and the detail loads, because
    ''' both read its rows.
    ''' </summary>
    Private Sub btnAtualizar_Click(sender As System.Object, e As System.EventArgs) Handles btnAtualizar.Click
        CarregaGrid()
        wdados = 0
        lblTotal.Text = 0
        ' Text starts as "0" and each late-bound + adds the cell value numerically. For values
        ' 10.5 and 20, Text goes "0", "10.5", "30.5", and FormatCurrency then shows it with two
        ' decimals in the current culture. An empty grid leaves 0.
        Do Until wdados > dgv.RowCount - 1
            lblTotal.Text += dgv.Rows(wdados).Cells(2).Value
            wdados += 1
        Loop
        lblTotal.Text = FormatCurrency(lblTotal.Text, 2)
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
    End Sub

    ''' <summary>
    ''' CarregaGrid2 runs before the total here, which is harmless because the total reads only dgv.
    ''' </summary>
    Private Sub FechaFranq_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CarregaGrid()
        CarregaGrid2()
        wdados = 0
        lblTotal.Text = 0
        Do Until wdados > dgv.RowCount - 1
            lblTotal.Text += dgv.Rows(wdados).Cells(2).Value
            wdados += 1
        Loop
        lblTotal.Text = FormatCurrency(lblTotal.Text, 2)
        CarregaGrid3()
        CarregaGrid4()
    End Sub

    ''' <summary>
    ''' Reloads only the detail grids, for whichever row is current after the click. The total is
    ''' not recomputed.
    ''' </summary>
    Private Sub dgv_Click(sender As System.Object, e As System.EventArgs) Handles dgv.Click
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
    End Sub

    ''' <summary>
    ''' ValueChanged fires on every change of the start date, so each change re-runs all four
    ''' queries.
    ''' </summary>
    Private Sub dtpInicio_TextChanged(sender As System.Object, e As System.EventArgs) Handles dtpInicio.ValueChanged
        CarregaGrid()
        CarregaGrid2()
        wdados = 0
        lblTotal.Text = 0
        Do Until wdados > dgv.RowCount - 1
            lblTotal.Text += dgv.Rows(wdados).Cells(2).Value
            wdados += 1
        Loop
        lblTotal.Text = FormatCurrency(lblTotal.Text, 2)
        CarregaGrid3()
        CarregaGrid4()
    End Sub

    ''' <summary>
    ''' Same reload sequence as the start-date handler, for the end date.
    ''' </summary>
    Private Sub dtpFinal_TextChanged(sender As System.Object, e As System.EventArgs) Handles dtpFinal.ValueChanged
        CarregaGrid()
        CarregaGrid2()
        wdados = 0
        lblTotal.Text = 0
        Do Until wdados > dgv.RowCount - 1
            lblTotal.Text += dgv.Rows(wdados).Cells(2).Value
            wdados += 1
        Loop
        lblTotal.Text = FormatCurrency(lblTotal.Text, 2)
        CarregaGrid3()
        CarregaGrid4()
    End Sub

    ''' <summary>
    ''' Opens FechaFranqEst modally. The detail data is not passed to it.
    ''' </summary>
    Private Sub dgvfraEstoque_DoubleClick(sender As System.Object, e As System.EventArgs) Handles dgvfraEstoque.DoubleClick
        FechaFranqEst.ShowDialog()
    End Sub


    ''' <summary>
    ''' Each step opens ENT.Txt with append False, so the file holds only the latest command. The
    ''' message boxes block between writes, so each command stays in the file until the user
    ''' dismisses the box.
    ''' </summary>
    Private Sub btnGerarBoleto_Click(sender As System.Object, e As System.EventArgs) Handles btnGerarBoleto.Click

        Dim sw1 As StreamWriter
        sw1 = New StreamWriter(Login.wLocalACBr & "\ENT.Txt", False)
        sw1.WriteLine("BOLETO.LimparLista")
        sw1.Close()
        MessageBox.Show("Limpando Lista de Boletos")

        Dim sw2 As StreamWriter
        sw2 = New StreamWriter(Login.wLocalACBr & "\ENT.Txt", False)
        ' The ini path is built from Application.StartupPath, so cedente.ini is expected beside
        ' the executable.
        sw2.WriteLine("BOLETO.ConfigurarDados(" & Application.StartupPath & "\cedente.ini)")
        sw2.Close()
        MessageBox.Show("Configurando Boletos")

        Dim sw3 As StreamWriter
        sw3 = New StreamWriter(Login.wLocalACBr & "\ENT.Txt", False)
        ' The same applies to titulos.ini, followed by the ",I" argument.
        sw3.WriteLine("BOLETO.IncluirTitulos(" & Application.StartupPath & "\titulos.ini,I)")
        sw3.Close()
        MessageBox.Show("Gerando Boletos")

        Dim sw4 As StreamWriter
        sw4 = New StreamWriter(Login.wLocalACBr & "\ENT.Txt", False)
        ' No pause follows this last write, so the file is left holding this command.
        sw4.WriteLine("BOLETO.Imprimir")
        sw4.Close()

    End Sub
End Class
