' Shows a sales map grid for one branch or for all branches over a date range, with column totals,
' a cost-versus-sale summary and a paginated printout. Choosing a branch or changing either date
' runs the same sequence: CarregaGrid binds the grid, a loop sums each numeric column into labels
' and writes a computed stock figure into column 10 of every row, and a second query fills the
' cost, sale, difference and percentage labels. The printing code reads those grid cells and label
' texts back, so a totals pass must run before printing. The field wDados is the row cursor for
' both the totals loops and the page loop, and paginaAtual counts pages; both are reset before
' each print run.
Imports WeldaVex.ClnVendas
Imports WeldaVex.ClnTranferencia
Imports System.Drawing.Printing
Imports System.Data.SqlClient

Public Class MapaVendas
    ''' <summary>
    ''' Row cursor shared by every totals loop and by m_PrintDocument_PrintPage. Between print pages
    ''' it holds the index of the next row to draw, so it must be set to 0 before a loop or a new
    ''' print run.
    ''' </summary>
    Dim wDados As Integer = 0
    ''' <summary>
    ''' Per-row stock figure, restarted at zero for each row and written into column 10.
    ''' </summary>
    Dim wEstoque As Integer = 0
    ''' <summary>
    ''' Sum of the per-row stock figures over all rows, shown in lblEstoque and printed on the
    ''' totals line.
    ''' </summary>
    Dim wEstData As Integer = 0
    ''' <summary>
    ''' Number of the page being printed; PrintPage uses page 1 to restart the row cursor and
    ''' increments it after each page.
    ''' </summary>
    Dim paginaAtual As Integer = 1
    Dim wLinhas As Integer = 0
    ''' <summary>
    ''' Declared WithEvents so the PrintPage and BeginPrint handlers attach to whichever instance
    ''' btnImprimir_Click assigns.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument

    ''' <summary>
    ''' Binds the grid for the selected branch and dates and formats its columns. Any exception is
    ''' shown in a message, and callers then go on to total whatever the grid still holds.
    ''' </summary>
    Private Sub CarregaGrid()
        Try

            ' A new ClnVendas is filled from the current picker values on every load.
            Dim cln As New ClnVendas
            With cln
                ' Dates are passed as the pickers' display text, so their form follows the picker
                ' format and the current culture.
                .Data = dtpIni.Text
                .Data2 = dtpFin.Text
                ' Only the start date decides the mode: a start more than 40 days before now
                ' selects "G", anything later selects "M". For example, a start 41 days ago gives
                ' "G" and one 30 days ago gives "M".
                If CDate(dtpIni.Text) < Date.Now.AddDays(-40) Then
                    .TpLan = "G"
                Else
                    .TpLan = "M"   '* para a media
                End If
            End With

            ' The first three characters of the combo text are the branch code. The "    Geral"
            ' entry yields three blanks. Text shorter than three characters makes Substring throw,
            ' and the Catch then shows the error and leaves the grid bound to its previous data.
            dgv1.DataSource = cln.LstVendas(cmbEmpresa.Text.Substring(0, 3)).Tables(0)

            ' Alternate rows are shaded; the style is set again on every reload.
            dgv1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray


            ' These column names must exist in the returned table. A missing name throws, and the
            ' Catch skips all the width and alignment settings below it.
            dgv1.Columns("codigo").Width = 40
            dgv1.Columns("descricao").Width = 100
            dgv1.Columns("Vendas").Width = 60
            dgv1.Columns("Defeitos").Width = 50
            dgv1.Columns("Entradas").Width = 60
            dgv1.Columns("Recebimentos").Width = 70
            dgv1.Columns("Saida").Width = 50
            dgv1.Columns("Saldo").Width = 60
            dgv1.Columns("Vcustos").DefaultCellStyle.Format = "C2"
            dgv1.Columns("Vcustos").Width = 90
            dgv1.Columns("Vvendas").DefaultCellStyle.Format = "C2"
            dgv1.Columns("Vvendas").Width = 90
            dgv1.Columns("Estoque").Width = 60

            ' Columns are also addressed by position: 0 and 10 centred, 2 through 9 right-aligned,
            ' 1 left at its default. These positions must match the order of the returned table,
            ' since the totals loops and the printout read cells by the same indices.
            With dgv1.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv1.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv1.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv1.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv1.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv1.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv1.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv1.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv1.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With


            With dgv1.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the branch list, then loads the grid, totals and cost figures for the first entry.
    ''' </summary>
    Private Sub MapaVendas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CR As SqlClient.SqlDataReader

        cmbEmpresa.Items.Clear()
        Dim cln As New ClnFiliais


        ' An empty access unit lets the user pick any branch plus the consolidated "    Geral"
        ' entry, added first so index 0 selects it; otherwise only the user's own branch is listed
        ' and the combo is locked.
        If Login.wUnidadeAcesso = "" Then
            CR = cln.ListarFiliais("")
            cmbEmpresa.Enabled = True
            cmbEmpresa.Items.Add("    Geral")
        Else
            CR = cln.ListarUsuario(Login.wUnidadeAcesso)
            cmbEmpresa.Enabled = False
        End If

        ' Only rows whose estatus is "A" become items. Each item is the branch code, three spaces
        ' and the display name; CarregaGrid and the cost queries take its first three characters
        ' as the code.
        While CR.Read

            If CR.Item("estatus") = "A" Then
                cmbEmpresa.Items.Add(CR.Item("cod_fil") & "   " & CR.Item("nomefantasia"))
            End If
        End While
        CR.Close()
        ' Setting SelectedIndex raises SelectedValueChanged, which already loads the grid and
        ' totals once before the calls below repeat them. With no item in the list, for example a
        ' restricted user whose branch is not "A", the form stays empty.
        If cmbEmpresa.Items.Count = 0 Then Exit Sub
        cmbEmpresa.SelectedIndex = 0


        CarregaGrid()

        ' The block below is the same recompute as the date and branch handlers, and the four must
        ' be changed together.
        wDados = 0


        ' Labels are zeroed because the loop accumulates into their text; without this the
        ' previous formatted totals would be added to.
        lblVendas.Text = 0
        lblDefeitos.Text = 0
        lblRecebimento.Text = 0
        lblEntradas.Text = 0
        lblTransfer.Text = 0
        lblSaldo.Text = 0
        lblVCusto.Text = 0
        lblVVendas.Text = 0
        wEstData = 0
        ' Walks every row by index; with RowCount 0 the loop is skipped and every total stays 0.
        While wDados <= dgv1.RowCount - 1
            wEstoque = 0
            ' Double plus String makes VB convert the string to Double and add, so the label holds
            ' the raw running sum until it is formatted after the loop.
            lblVendas.Text = CDbl(lblVendas.Text) + CStr(dgv1.Rows(wDados).Cells(2).Value)
            ' Stock per row is sales + defects - entries - receipts + exits + balance. For example
            ' 10, 2, 5, 3, 1 and 20 give 10 + 2 - 5 - 3 + 1 + 20 = 25.
            wEstoque += dgv1.Rows(wDados).Cells(2).Value

            lblDefeitos.Text = CDbl(lblDefeitos.Text) + CStr(dgv1.Rows(wDados).Cells(3).Value)
            wEstoque += dgv1.Rows(wDados).Cells(3).Value

            lblEntradas.Text = CDbl(lblEntradas.Text) + CStr(dgv1.Rows(wDados).Cells(4).Value)
            wEstoque -= dgv1.Rows(wDados).Cells(4).Value

            lblRecebimento.Text = CDbl(lblRecebimento.Text) + CStr(dgv1.Rows(wDados).Cells(5).Value)
            wEstoque -= dgv1.Rows(wDados).Cells(5).Value

            lblTransfer.Text = CDbl(lblTransfer.Text) + CStr(dgv1.Rows(wDados).Cells(6).Value)
            wEstoque += dgv1.Rows(wDados).Cells(6).Value

            lblSaldo.Text = CDbl(lblSaldo.Text) + CStr(dgv1.Rows(wDados).Cells(7).Value)
            wEstoque += dgv1.Rows(wDados).Cells(7).Value

            lblVCusto.Text = CDbl(lblVCusto.Text) + CStr(dgv1.Rows(wDados).Cells(8).Value)
            lblVVendas.Text = CDbl(lblVVendas.Text) + CStr(dgv1.Rows(wDados).Cells(9).Value)
            ' The result replaces the bound value in column 10 (Estoque), which is where the
            ' printout reads it.
            dgv1.Rows(wDados).Cells(10).Value = wEstoque


            ' The same signed combination is added again straight from the cells, so wEstData ends
            ' as the sum of column 10; the row above plus a second row giving 5 totals 30.
            wEstData = wEstData + (dgv1.Rows(wDados).Cells(3).Value + dgv1.Rows(wDados).Cells(2).Value + dgv1.Rows(wDados).Cells(6).Value + dgv1.Rows(wDados).Cells(7).Value) - (dgv1.Rows(wDados).Cells(4).Value + dgv1.Rows(wDados).Cells(5).Value)
            wDados += 1
        End While
        ' The "," in the pattern is the group separator, rendered with the current culture; under
        ' a culture that groups with commas, 1234567 shows as 1,234,567. Counts get no decimals.
        lblEstoque.Text = Format(Convert.ToDouble(wEstData), "###,##0")
        lblVendas.Text = Format(Convert.ToDouble(lblVendas.Text), "###,##0")
        lblDefeitos.Text = Format(Convert.ToDouble(lblDefeitos.Text), "###,##0")
        lblRecebimento.Text = Format(Convert.ToDouble(lblRecebimento.Text), "###,##0")
        lblTransfer.Text = Format(Convert.ToDouble(lblTransfer.Text), "###,##0")
        lblSaldo.Text = Format(Convert.ToDouble(lblSaldo.Text), "###,##0")
        lblEntradas.Text = Format(Convert.ToDouble(lblEntradas.Text), "###,##0")

        ' Money totals keep two decimals: 1234.5 becomes 1,234.50 under the same rule.
        lblVCusto.Text = Format(Convert.ToDouble(lblVCusto.Text), "##,##0.00")
        lblVVendas.Text = Format(Convert.ToDouble(lblVVendas.Text), "##,##0.00")
        ' Cost and sale totals come from a separate query over the same dates, not from the grid
        ' columns.
        Dim CR2 As SqlClient.SqlDataReader
        Dim cln2 As New ClnProduto
        With cln2
            .DataIni = dtpIni.Text
            .DataFin = dtpFin.Text
        End With
        ' The "    Geral" entry trims to an empty code and selects the all-branch query; any other
        ' item passes its trimmed three-character code.
        If Trim(cmbEmpresa.Text.Substring(0, 3)) = "" Then
            CR2 = cln2.PTCusGer("")
        Else
            CR2 = cln2.PTCusLoj(Trim(cmbEmpresa.Text.Substring(0, 3)))
        End If
        ' Only the first result row is read. If there is none, the four labels keep their previous
        ' text and are merely reformatted below.
        If CR2.Read Then
            lblValorCusto.Text = CR2.Item("tcusto")
            lblValorVenda.Text = CR2.Item("tvenda")
            ' Difference is sale minus cost: a sale of 1000 and a cost of 600 give 400.
            lblDifValor.Text = CR2.Item("tvenda") - CR2.Item("tcusto")
            If CR2.Item("tvenda") > 0 Then
                ' Cost as a percentage of sale: 600 over 1000 gives 60. A sale of zero or less
                ' takes the else branch, so no division happens.
                lblDifPer.Text = (CR2.Item("tcusto") / CR2.Item("tvenda")) * 100

            Else
                lblDifPer.Text = "0,00"

            End If
        End If
        ' The reader is closed once its values are in label text; the formatting below works on
        ' the labels alone.
        CR2.Close()

        lblValorCusto.Text = Format(Convert.ToDouble(lblValorCusto.Text), "##,##0.00")
        lblValorVenda.Text = Format(Convert.ToDouble(lblValorVenda.Text), "##,##0.00")

        lblDifValor.Text = Format(Convert.ToDouble(lblDifValor.Text), "##,##0.00")
        ' The percentage gets two decimals and no grouping, so 60 becomes 60.00.
        lblDifPer.Text = Format(Convert.ToDouble(lblDifPer.Text), "##0.00")

    End Sub

    ''' <summary>
    ''' Each date change reloads the grid and recomputes every total and the cost/sale figures.
    ''' Handles ValueChanged: Mono's DateTimePicker raises no TextChanged when a date is picked.
    ''' </summary>
    Private Sub dtpIni_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpIni.ValueChanged


        ' Reads both pickers, so this gives the same result as the end-date handler for the same
        ' pair of dates.
        CarregaGrid()

        wDados = 0
        lblVendas.Text = 0
        lblDefeitos.Text = 0
        lblRecebimento.Text = 0
        lblEntradas.Text = 0
        lblTransfer.Text = 0
        lblSaldo.Text = 0
        lblVCusto.Text = 0
        lblVVendas.Text = 0
        wEstData = 0
        While wDados <= dgv1.RowCount - 1
            wEstoque = 0
            lblVendas.Text = CDbl(lblVendas.Text) + CStr(dgv1.Rows(wDados).Cells(2).Value)
            wEstoque += dgv1.Rows(wDados).Cells(2).Value

            lblDefeitos.Text = CDbl(lblDefeitos.Text) + CStr(dgv1.Rows(wDados).Cells(3).Value)
            wEstoque += dgv1.Rows(wDados).Cells(3).Value

            lblEntradas.Text = CDbl(lblEntradas.Text) + CStr(dgv1.Rows(wDados).Cells(4).Value)
            wEstoque -= dgv1.Rows(wDados).Cells(4).Value

            lblRecebimento.Text = CDbl(lblRecebimento.Text) + CStr(dgv1.Rows(wDados).Cells(5).Value)
            wEstoque -= dgv1.Rows(wDados).Cells(5).Value

            lblTransfer.Text = CDbl(lblTransfer.Text) + CStr(dgv1.Rows(wDados).Cells(6).Value)
            wEstoque += dgv1.Rows(wDados).Cells(6).Value

            lblSaldo.Text = CDbl(lblSaldo.Text) + CStr(dgv1.Rows(wDados).Cells(7).Value)
            wEstoque += dgv1.Rows(wDados).Cells(7).Value

            lblVCusto.Text = CDbl(lblVCusto.Text) + CStr(dgv1.Rows(wDados).Cells(8).Value)
            lblVVendas.Text = CDbl(lblVVendas.Text) + CStr(dgv1.Rows(wDados).Cells(9).Value)
            ' Column 10 is overwritten on every reload, because the freshly bound table brings its
            ' own Estoque value.
            dgv1.Rows(wDados).Cells(10).Value = wEstoque


            wEstData = wEstData + (dgv1.Rows(wDados).Cells(3).Value + dgv1.Rows(wDados).Cells(2).Value + dgv1.Rows(wDados).Cells(6).Value + dgv1.Rows(wDados).Cells(7).Value) - (dgv1.Rows(wDados).Cells(4).Value + dgv1.Rows(wDados).Cells(5).Value)
            wDados += 1
        End While
        lblEstoque.Text = Format(Convert.ToDouble(wEstData), "###,##0")
        lblVendas.Text = Format(Convert.ToDouble(lblVendas.Text), "###,##0")
        lblDefeitos.Text = Format(Convert.ToDouble(lblDefeitos.Text), "###,##0")
        lblRecebimento.Text = Format(Convert.ToDouble(lblRecebimento.Text), "###,##0")
        lblTransfer.Text = Format(Convert.ToDouble(lblTransfer.Text), "###,##0")
        lblSaldo.Text = Format(Convert.ToDouble(lblSaldo.Text), "###,##0")
        lblEntradas.Text = Format(Convert.ToDouble(lblEntradas.Text), "###,##0")

        lblVCusto.Text = Format(Convert.ToDouble(lblVCusto.Text), "##,##0.00")
        lblVVendas.Text = Format(Convert.ToDouble(lblVVendas.Text), "##,##0.00")

        Dim CR2 As SqlClient.SqlDataReader
        Dim cln2 As New ClnProduto
        With cln2
            .DataIni = dtpIni.Text
            .DataFin = dtpFin.Text
        End With
        If Trim(cmbEmpresa.Text.Substring(0, 3)) = "" Then
            CR2 = cln2.PTCusGer("")
        Else
            CR2 = cln2.PTCusLoj(Trim(cmbEmpresa.Text.Substring(0, 3)))
        End If
        If CR2.Read Then
            lblValorCusto.Text = CR2.Item("tcusto")
            lblValorVenda.Text = CR2.Item("tvenda")
            lblDifValor.Text = CR2.Item("tvenda") - CR2.Item("tcusto")
            If CR2.Item("tvenda") > 0 Then
                lblDifPer.Text = (CR2.Item("tcusto") / CR2.Item("tvenda")) * 100

            Else
                lblDifPer.Text = "0,00"

            End If
        End If

        lblValorCusto.Text = Format(Convert.ToDouble(lblValorCusto.Text), "##,##0.00")
        lblValorVenda.Text = Format(Convert.ToDouble(lblValorVenda.Text), "##,##0.00")

        lblDifValor.Text = Format(Convert.ToDouble(lblDifValor.Text), "##,##0.00")
        lblDifPer.Text = Format(Convert.ToDouble(lblDifPer.Text), "##0.00")
        ' Here the reader stays open until the labels are formatted and is closed last.
        CR2.Close()

    End Sub

    ''' <summary>
    ''' Same recompute as dtpIni_TextChanged, for a change of the end date.
    ''' Handles ValueChanged: Mono's DateTimePicker raises no TextChanged when a date is picked.
    ''' </summary>
    Private Sub dtpFin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFin.ValueChanged


        ' The 40-day rule in CarregaGrid looks at the start date only, so moving the end date
        ' never switches between "G" and "M".
        CarregaGrid()

        wDados = 0


        lblVendas.Text = 0
        lblDefeitos.Text = 0
        lblRecebimento.Text = 0
        lblEntradas.Text = 0
        lblTransfer.Text = 0
        lblSaldo.Text = 0
        lblVCusto.Text = 0
        lblVVendas.Text = 0
        wEstData = 0
        While wDados <= dgv1.RowCount - 1
            wEstoque = 0
            lblVendas.Text = CDbl(lblVendas.Text) + CStr(dgv1.Rows(wDados).Cells(2).Value)
            wEstoque += dgv1.Rows(wDados).Cells(2).Value

            lblDefeitos.Text = CDbl(lblDefeitos.Text) + CStr(dgv1.Rows(wDados).Cells(3).Value)
            wEstoque += dgv1.Rows(wDados).Cells(3).Value

            lblEntradas.Text = CDbl(lblEntradas.Text) + CStr(dgv1.Rows(wDados).Cells(4).Value)
            wEstoque -= dgv1.Rows(wDados).Cells(4).Value

            lblRecebimento.Text = CDbl(lblRecebimento.Text) + CStr(dgv1.Rows(wDados).Cells(5).Value)
            wEstoque -= dgv1.Rows(wDados).Cells(5).Value

            lblTransfer.Text = CDbl(lblTransfer.Text) + CStr(dgv1.Rows(wDados).Cells(6).Value)
            wEstoque += dgv1.Rows(wDados).Cells(6).Value

            lblSaldo.Text = CDbl(lblSaldo.Text) + CStr(dgv1.Rows(wDados).Cells(7).Value)
            wEstoque += dgv1.Rows(wDados).Cells(7).Value

            lblVCusto.Text = CDbl(lblVCusto.Text) + CStr(dgv1.Rows(wDados).Cells(8).Value)
            lblVVendas.Text = CDbl(lblVVendas.Text) + CStr(dgv1.Rows(wDados).Cells(9).Value)
            dgv1.Rows(wDados).Cells(10).Value = wEstoque


            wEstData = wEstData + (dgv1.Rows(wDados).Cells(3).Value + dgv1.Rows(wDados).Cells(2).Value + dgv1.Rows(wDados).Cells(6).Value + dgv1.Rows(wDados).Cells(7).Value) - (dgv1.Rows(wDados).Cells(4).Value + dgv1.Rows(wDados).Cells(5).Value)
            wDados += 1
        End While
        lblEstoque.Text = Format(Convert.ToDouble(wEstData), "###,##0")
        lblVendas.Text = Format(Convert.ToDouble(lblVendas.Text), "###,##0")
        lblDefeitos.Text = Format(Convert.ToDouble(lblDefeitos.Text), "###,##0")
        lblRecebimento.Text = Format(Convert.ToDouble(lblRecebimento.Text), "###,##0")
        lblTransfer.Text = Format(Convert.ToDouble(lblTransfer.Text), "###,##0")
        lblSaldo.Text = Format(Convert.ToDouble(lblSaldo.Text), "###,##0")
        lblEntradas.Text = Format(Convert.ToDouble(lblEntradas.Text), "###,##0")

        lblVCusto.Text = Format(Convert.ToDouble(lblVCusto.Text), "##,##0.00")
        lblVVendas.Text = Format(Convert.ToDouble(lblVVendas.Text), "##,##0.00")

        Dim CR2 As SqlClient.SqlDataReader
        Dim cln2 As New ClnProduto
        With cln2
            .DataIni = dtpIni.Text
            .DataFin = dtpFin.Text
        End With
        If Trim(cmbEmpresa.Text.Substring(0, 3)) = "" Then
            CR2 = cln2.PTCusGer("")
        Else
            CR2 = cln2.PTCusLoj(Trim(cmbEmpresa.Text.Substring(0, 3)))
        End If
        If CR2.Read Then
            lblValorCusto.Text = CR2.Item("tcusto")
            lblValorVenda.Text = CR2.Item("tvenda")
            lblDifValor.Text = CR2.Item("tvenda") - CR2.Item("tcusto")
            If CR2.Item("tvenda") > 0 Then
                lblDifPer.Text = (CR2.Item("tcusto") / CR2.Item("tvenda")) * 100

            Else
                lblDifPer.Text = "0,00"

            End If
        End If

        lblValorCusto.Text = Format(Convert.ToDouble(lblValorCusto.Text), "##,##0.00")
        lblValorVenda.Text = Format(Convert.ToDouble(lblValorVenda.Text), "##,##0.00")

        lblDifValor.Text = Format(Convert.ToDouble(lblDifValor.Text), "##,##0.00")
        lblDifPer.Text = Format(Convert.ToDouble(lblDifPer.Text), "##0.00")
        CR2.Close()
    End Sub

    ''' <summary>
    ''' Runs on every selection change, including when MapaVendas_Load sets SelectedIndex; a locked
    ''' combo can only reach here from Load.
    ''' </summary>
    Private Sub cmbEmpresa_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEmpresa.SelectedValueChanged

        CarregaGrid()
        wDados = 0

        lblVendas.Text = 0
        lblDefeitos.Text = 0
        lblRecebimento.Text = 0
        lblEntradas.Text = 0
        lblTransfer.Text = 0
        lblSaldo.Text = 0
        lblVCusto.Text = 0
        lblVVendas.Text = 0
        wEstData = 0
        While wDados <= dgv1.RowCount - 1
            wEstoque = 0
            lblVendas.Text = CDbl(lblVendas.Text) + CStr(dgv1.Rows(wDados).Cells(2).Value)
            wEstoque += dgv1.Rows(wDados).Cells(2).Value

            lblDefeitos.Text = CDbl(lblDefeitos.Text) + CStr(dgv1.Rows(wDados).Cells(3).Value)
            wEstoque += dgv1.Rows(wDados).Cells(3).Value

            lblEntradas.Text = CDbl(lblEntradas.Text) + CStr(dgv1.Rows(wDados).Cells(4).Value)
            wEstoque -= dgv1.Rows(wDados).Cells(4).Value

            lblRecebimento.Text = CDbl(lblRecebimento.Text) + CStr(dgv1.Rows(wDados).Cells(5).Value)
            wEstoque -= dgv1.Rows(wDados).Cells(5).Value

            lblTransfer.Text = CDbl(lblTransfer.Text) + CStr(dgv1.Rows(wDados).Cells(6).Value)
            wEstoque += dgv1.Rows(wDados).Cells(6).Value

            lblSaldo.Text = CDbl(lblSaldo.Text) + CStr(dgv1.Rows(wDados).Cells(7).Value)
            wEstoque += dgv1.Rows(wDados).Cells(7).Value

            lblVCusto.Text = CDbl(lblVCusto.Text) + CStr(dgv1.Rows(wDados).Cells(8).Value)
            lblVVendas.Text = CDbl(lblVVendas.Text) + CStr(dgv1.Rows(wDados).Cells(9).Value)
            dgv1.Rows(wDados).Cells(10).Value = wEstoque


            wEstData = wEstData + (dgv1.Rows(wDados).Cells(3).Value + dgv1.Rows(wDados).Cells(2).Value + dgv1.Rows(wDados).Cells(6).Value + dgv1.Rows(wDados).Cells(7).Value) - (dgv1.Rows(wDados).Cells(4).Value + dgv1.Rows(wDados).Cells(5).Value)
            wDados += 1
        End While
        lblEstoque.Text = Format(Convert.ToDouble(wEstData), "###,##0")
        lblVendas.Text = Format(Convert.ToDouble(lblVendas.Text), "###,##0")
        lblDefeitos.Text = Format(Convert.ToDouble(lblDefeitos.Text), "###,##0")
        lblRecebimento.Text = Format(Convert.ToDouble(lblRecebimento.Text), "###,##0")
        lblTransfer.Text = Format(Convert.ToDouble(lblTransfer.Text), "###,##0")
        lblSaldo.Text = Format(Convert.ToDouble(lblSaldo.Text), "###,##0")
        lblEntradas.Text = Format(Convert.ToDouble(lblEntradas.Text), "###,##0")

        lblVCusto.Text = Format(Convert.ToDouble(lblVCusto.Text), "##,##0.00")
        lblVVendas.Text = Format(Convert.ToDouble(lblVVendas.Text), "##,##0.00")
        Dim CR As SqlClient.SqlDataReader
        Dim cln As New ClnProduto
        With cln
            .DataIni = dtpIni.Text
            .DataFin = dtpFin.Text
        End With
        ' A blank code after Trim selects the general cost query, as in the date handlers.
        If Trim(cmbEmpresa.Text.Substring(0, 3)) = "" Then
            CR = cln.PTCusGer("")
        Else
            CR = cln.PTCusLoj(Trim(cmbEmpresa.Text.Substring(0, 3)))
        End If
        If CR.Read Then
            lblValorCusto.Text = CR.Item("tcusto")
            lblValorVenda.Text = CR.Item("tvenda")
            lblDifValor.Text = CR.Item("tvenda") - CR.Item("tcusto")
            If CR.Item("tvenda") > 0 Then
                lblDifPer.Text = (CR.Item("tcusto") / CR.Item("tvenda")) * 100

            Else
                lblDifPer.Text = "0,00"

            End If
        End If
        CR.Close()
        lblValorCusto.Text = Format(Convert.ToDouble(lblValorCusto.Text), "##,##0.00")
        lblValorVenda.Text = Format(Convert.ToDouble(lblValorVenda.Text), "##,##0.00")

        lblDifValor.Text = Format(Convert.ToDouble(lblDifValor.Text), "##,##0.00")
        lblDifPer.Text = Format(Convert.ToDouble(lblDifPer.Text), "##0.00")
      
    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click

        ' Cursor and page number are reset here and again in BeginPrint, which runs at the start
        ' of each rendering, including a print started from the preview.
        wDados = 0
        paginaAtual = 1

        ' A fresh document on every click; assigning the WithEvents field wires the Handles
        ' clauses to it.
        m_PrintDocument = New PrintDocument()

        Me.PrintPreviewDialog1.Text = "Vizualizando Impressão"
        ' Portrait page; the fixed column offsets below are laid out for that width.
        Me.m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
        Me.PrintPreviewDialog1.Document = Me.m_PrintDocument
        ' ShowDialog renders the preview, which raises BeginPrint and then PrintPage once per
        ' page.
        Me.PrintPreviewDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Draws the report page by page. Rows that would pass margemInferior, and the totals when they
    ''' do not fit, continue on the following page.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles m_PrintDocument.PrintPage

        Dim posX As Single = 0
        Dim margemEsquerda As Single
        Dim margemDireita As Single
        Dim margemTopo As Single
        Dim margemInferior As Single
        Dim posY As Single = 0
        Dim cabecalho As Integer = 0
        Dim qtdeRefSemDescricao As Integer = 0
        Dim maisPaginas As Boolean = False

        'desenha margens e cabeçalho do documento
        margemEsquerda = e.MarginBounds.Left
        margemTopo = e.MarginBounds.Top + 100

        margemDireita = e.MarginBounds.Right
        margemInferior = e.MarginBounds.Bottom

        Dim LPen As New System.Drawing.Pen(Color.Black, 1)

        ' The left edge is fixed at 20 rather than taken from the margins, and every column below
        ' is an offset from it.
        margemEsquerda = 20
        Dim fonte As New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
        Dim fonte1 As New System.Drawing.Font("Tahoma", 15, FontStyle.Bold)
        Dim fonte2 As New System.Drawing.Font("Tahoma", 12, FontStyle.Bold)
        Dim fonte3 As New System.Drawing.Font("Tahoma", 6)
        Dim fonte4 As New System.Drawing.Font("Tahoma", 8)
        cabecalho = 0
        qtdeRefSemDescricao = 0

        Dim posX2 As Integer = 0

        Dim alinhamento As New StringFormat
        ' Far alignment inside each fixed-width rectangle right-aligns the numbers under their
        ' headings.
        alinhamento.Alignment = StringAlignment.Far

        ' The header block is drawn on every page at fixed coordinates.
        e.Graphics.DrawString("Mapa de Famílias", fonte2, Brushes.Black, margemEsquerda + 200, 25, New StringFormat())

        e.Graphics.DrawString("Usuario.:", fonte4, Brushes.Blue, margemEsquerda + 530, 25, New StringFormat())
        ' The user name comes from the Login form's text box, lowercased.
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower(), fonte4, Brushes.Blue, margemEsquerda + 590, 25, New StringFormat())
        e.Graphics.DrawString(cmbEmpresa.Text, fonte, Brushes.Brown, margemEsquerda + 200, 65, New StringFormat())
        ' Rule under the header at y 110; column titles sit at 95 and rows start at 120.
        e.Graphics.DrawLine(LPen, margemEsquerda, 110, margemDireita, 110)
        e.Graphics.DrawString("Periodo.:", fonte4, Brushes.Brown, margemEsquerda + 510, 65, New StringFormat())
        e.Graphics.DrawString(dtpIni.Text & " / " & dtpFin.Text, fonte4, Brushes.Brown, margemEsquerda + 570, 65, New StringFormat())

        ' Reset on the first page because the same cursor was left at RowCount by the last totals loop.
        If paginaAtual = 1 Then wDados = 0

        e.Graphics.DrawString("Familias", fonte4, Brushes.Black, margemEsquerda + 10, 95, New StringFormat())
        e.Graphics.DrawString("Vendas", fonte4, Brushes.Black, margemEsquerda + 170, 95, New StringFormat())
        e.Graphics.DrawString("Def", fonte4, Brushes.Black, margemEsquerda + 240, 95, New StringFormat())
        e.Graphics.DrawString("Ent", fonte4, Brushes.Black, margemEsquerda + 280, 95, New StringFormat())
        e.Graphics.DrawString("Rec.", fonte4, Brushes.Black, margemEsquerda + 330, 95, New StringFormat())
        e.Graphics.DrawString("Saí", fonte4, Brushes.Black, margemEsquerda + 380, 95, New StringFormat())
        e.Graphics.DrawString("SALDO", fonte4, Brushes.Black, margemEsquerda + 430, 95, New StringFormat())
        e.Graphics.DrawString("Vl. Custo", fonte4, Brushes.Black, margemEsquerda + 480, 95, New StringFormat())
        e.Graphics.DrawString("Vl. Venda", fonte4, Brushes.Black, margemEsquerda + 560, 95, New StringFormat())
        e.Graphics.DrawString("Inicial", fonte4, Brushes.Black, margemEsquerda + 650, 95, New StringFormat())

        posY = 120
        ' Resumes from wDados as the previous page left it.
        While wDados <= dgv1.RowCount - 1

            ' Each row needs 30 units, 20 for its text and 10 after its rule. If
            ' MarginBounds.Bottom were 1000, rows would start at 120, 150 and so on, and the last
            ' to fit would start at 960, giving 29 rows before the page breaks.
            If posY + 30 > margemInferior Then
                maisPaginas = True
                Exit While
            End If
            posX = 0
            ' Code and description share the first column, in the small font.
            e.Graphics.DrawString(dgv1.Rows(wDados).Cells(0).Value & " - " & dgv1.Rows(wDados).Cells(1).Value, fonte3, Brushes.Black, margemEsquerda + 10, posY, New StringFormat())
            ' Count columns use FormatNumber with no decimals; money columns 8 and 9 use
            ' FormatCurrency with two, in the current culture.
            e.Graphics.DrawString(FormatNumber(dgv1.Rows(wDados).Cells(2).Value, 0), fonte3, Brushes.Black, New RectangleF(margemEsquerda + 150, posY, 60, fonte4.Height), alinhamento)
            e.Graphics.DrawString(FormatNumber(dgv1.Rows(wDados).Cells(3).Value, 0), fonte3, Brushes.Black, New RectangleF(margemEsquerda + 200, posY, 60, fonte4.Height), alinhamento)
            e.Graphics.DrawString(FormatNumber(dgv1.Rows(wDados).Cells(4).Value, 0), fonte3, Brushes.Black, New RectangleF(margemEsquerda + 250, posY, 60, fonte4.Height), alinhamento)
            e.Graphics.DrawString(FormatNumber(dgv1.Rows(wDados).Cells(5).Value, 0), fonte3, Brushes.Black, New RectangleF(margemEsquerda + 300, posY, 60, fonte4.Height), alinhamento)
            e.Graphics.DrawString(FormatNumber(dgv1.Rows(wDados).Cells(6).Value, 0), fonte3, Brushes.Black, New RectangleF(margemEsquerda + 350, posY, 60, fonte4.Height), alinhamento)
            e.Graphics.DrawString(FormatNumber(dgv1.Rows(wDados).Cells(7).Value, 0), fonte3, Brushes.Black, New RectangleF(margemEsquerda + 410, posY, 60, fonte4.Height), alinhamento)
            e.Graphics.DrawString(FormatCurrency(dgv1.Rows(wDados).Cells(8).Value, 2), fonte3, Brushes.Black, New RectangleF(margemEsquerda + 470, posY, 80, fonte4.Height), alinhamento)
            e.Graphics.DrawString(FormatCurrency(dgv1.Rows(wDados).Cells(9).Value, 2), fonte3, Brushes.Black, New RectangleF(margemEsquerda + 550, posY, 80, fonte4.Height), alinhamento)
            ' Column 10 holds the stock figure written by the last totals loop.
            e.Graphics.DrawString(FormatNumber(dgv1.Rows(wDados).Cells(10).Value, 0), fonte3, Brushes.Black, New RectangleF(margemEsquerda + 630, posY, 70, fonte4.Height), alinhamento)

            posY += 20
            e.Graphics.DrawLine(LPen, margemEsquerda, posY, margemDireita, posY)
            posY += 10
            wDados += 1
        End While
        ' The totals and the summary line below take 60 units.
        If Not maisPaginas AndAlso posY + 60 > margemInferior Then
            maisPaginas = True
        End If
        ' When the totals are deferred, the next page's row loop finds no rows left and the totals
        ' are drawn right under its header at y 120.
        If Not maisPaginas Then
            e.Graphics.DrawString("Totais --> ", fonte, Brushes.Black, margemEsquerda + 20, posY, New StringFormat())


            ' Totals are the label texts as already formatted, not recomputed from the grid.
            e.Graphics.DrawString(lblVendas.Text, fonte3, Brushes.Black, New RectangleF(margemEsquerda + 150, posY, 60, fonte4.Height), alinhamento)
            e.Graphics.DrawString(lblDefeitos.Text, fonte3, Brushes.Black, New RectangleF(margemEsquerda + 200, posY, 60, fonte4.Height), alinhamento)
            e.Graphics.DrawString(lblEntradas.Text, fonte3, Brushes.Black, New RectangleF(margemEsquerda + 250, posY, 60, fonte4.Height), alinhamento)
            e.Graphics.DrawString(lblRecebimento.Text, fonte3, Brushes.Black, New RectangleF(margemEsquerda + 300, posY, 60, fonte4.Height), alinhamento)
            e.Graphics.DrawString(lblTransfer.Text, fonte3, Brushes.Black, New RectangleF(margemEsquerda + 350, posY, 60, fonte4.Height), alinhamento)
            e.Graphics.DrawString(lblSaldo.Text, fonte3, Brushes.Black, New RectangleF(margemEsquerda + 410, posY, 60, fonte4.Height), alinhamento)
            e.Graphics.DrawString(lblVCusto.Text, fonte3, Brushes.Black, New RectangleF(margemEsquerda + 470, posY, 80, fonte4.Height), alinhamento)
            e.Graphics.DrawString(lblVVendas.Text, fonte3, Brushes.Black, New RectangleF(margemEsquerda + 550, posY, 80, fonte4.Height), alinhamento)
            e.Graphics.DrawString(lblEstoque.Text, fonte3, Brushes.Black, New RectangleF(margemEsquerda + 630, posY, 70, fonte4.Height), alinhamento)
            posY += 20
            e.Graphics.DrawLine(LPen, margemEsquerda, posY, margemDireita, posY)
        End If

        Try
            ' The logo is reloaded from the program folder on each page; a missing or unreadable
            ' file is ignored and the page prints without it. Using disposes the image after
            ' drawing.
            Using logo As Image = Image.FromFile(Application.StartupPath + "\logo.jpg")
                e.Graphics.DrawImage(logo, 30, 20, 100, 60)
            End Using
        Catch ex As Exception

        End Try

        ' The summary line is printed on the last page only, after every row and the totals.
        If wDados > dgv1.RowCount - 1 AndAlso Not maisPaginas Then
            posY += 20

            ' Label13 and Label11 supply the captions; the sale value and the percentage are
            ' parsed back from their formatted label text with CDbl and formatted again.
            e.Graphics.DrawString(Label13.Text & ".." & Format(CDbl(lblValorVenda.Text), "#,###,##0.00") & "  -  " & Label11.Text & "..." & Format(CDbl(lblDifPer.Text), "##,##0.00"), fonte, Brushes.Black, margemEsquerda + 80, posY, New StringFormat())
            posY += 20
        End If

        ' The footer rule, footer text and page number are drawn at the bottom margin on every
        ' page, below the last row.
        e.Graphics.DrawLine(LPen, margemEsquerda, margemInferior, margemDireita, margemInferior)

        e.Graphics.DrawString("Peltebex Up Soluções em Informática Ltda. - suportesoutoup@hotmail.com", fonte3, Brushes.Black, margemEsquerda, margemInferior, New StringFormat())

        posX2 = posX2 + CInt(fonte4.GetHeight(e.Graphics))
        posX2 = posX2 + 1

        e.Graphics.DrawString("Pg : " & paginaAtual, fonte3, Brushes.Black, margemDireita - 50, margemInferior, New StringFormat())
        ' Advanced after drawing so the next PrintPage call numbers its page one higher.
        paginaAtual += 1

        ' True makes the document raise PrintPage again for the next page; false ends the run.
        e.HasMorePages = maisPaginas

    End Sub

    ''' <summary>
    ''' Resets the cursor and page counter for each print run, so printing from the preview starts
    ''' again at the first row on page 1.
    ''' </summary>
    Private Sub m_PrintDocument_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles m_PrintDocument.BeginPrint
        wDados = 0
        paginaAtual = 1
    End Sub

    Private Sub dgv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv1.DoubleClick
        ' Opens the DetMapVendas form modally; no row or filter is passed from here.
        DetMapVendas.ShowDialog()
    End Sub

    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        ' Opens the GraficoMapa form modally.
        GraficoMapa.ShowDialog()
    End Sub

    Private Sub btnExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportar.Click

    End Sub
End Class
