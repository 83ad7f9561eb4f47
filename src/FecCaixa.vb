''' <summary>
''' Builds a cash-closing screen for one branch and a date range. Each CarregaGrid routine reads a
''' DataSet from ClnVendas or clnFuncionarios, binds its first table to one grid, and sets column
''' widths, currency formats and alignment. The load, date and branch handlers rerun those routines
''' and then sum grid columns into the total labels, using the form-level counter wdados for every
''' loop. The branch code is the first three characters of the selected cmbEmpresa item, and the
''' start and end dates come from dtpIni and dtpData2. btnCredito_Click walks the payment rows in
''' dgv6, splits each amount into dated installments taken from its payment form's schedule, and
''' records them; the double-click and button handlers open other dialogs or delete an expense, then
''' refresh.
''' </summary>
Public Class FecCaixa

    ''' <summary>
    ''' Fills dgv from ListaFCxRes, with the end date in Data and the start date as the argument.
    ''' Any exception is swallowed, including one from Substring on a cmbEmpresa text shorter than
    ''' three characters or from a missing column name, so the grid keeps its earlier content or is
    ''' only partly formatted. The totals loops later read column 1 as the amount and column 2 as
    ''' the S flag, so the query's column order matters.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim aln As New ClnVendas
            With aln
                .Data = dtpData2.Text
                ' FecCaixa_Load builds branch items as the code, three spaces, then the name; for
                ' an item "001   X" this yields "001".
                .Empresa = cmbEmpresa.Text.Substring(0, 3)

            End With
            ' Only the first table of the returned DataSet is bound. Rebinding can regenerate the
            ' columns, so the width and format settings below are applied after it on every call.
            dgv.DataSource = aln.ListaFCxRes(dtpIni.Text).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv.Columns("descricao").Width = 250
            dgv.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgv.Columns("Valor").Width = 110
            dgv.Columns("T").Width = 20
            ' Alignment goes by position while widths go by name, so reordering the query's
            ' columns moves the alignment onto other columns without any error.
            With dgv.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Fills dgv3 with per-store rows for the same branch and dates. The handlers sum column 1 of
    ''' dgv3 into lblTotLoj, so every row's column 1 must convert to a number.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try
            Dim aln As New ClnVendas
            With aln
                .Data = dtpData2.Text
                .Empresa = cmbEmpresa.Text.Substring(0, 3)

            End With

            dgv3.DataSource = aln.ListaTotLoja(dtpIni.Text).Tables(0)
            dgv3.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv3.Columns("Loja").Width = 230
            dgv3.Columns("valor").DefaultCellStyle.Format = "C2"
            dgv3.Columns("valor").Width = 110
            With dgv3.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Unlike most routines, it sets both dates and no branch, so the branch handler does not rerun
    ''' it. After binding, the handlers' ratio loop overwrites column 4 of dgvPA using columns 2 and
    ''' 3.
    ''' </summary>
    Private Sub CarregaGrid3()
        Try
            Dim aln As New ClnVendas
            With aln
                .Data = dtpIni.Text
                .Data2 = dtpData2.Text

            End With

            dgvPA.DataSource = aln.MapaPaCx("").Tables(0)
            dgvPA.AlternatingRowsDefaultCellStyle.BackColor = Color.LightSkyBlue
            dgvPA.Columns("Seq").Width = 30
            dgvPA.Columns("Unidades").Width = 115
            dgvPA.Columns("Clientes").Width = 50
            dgvPA.Columns("Peças").Width = 50
            dgvPA.Columns("PA").DefaultCellStyle.Format = "###.00"
            dgvPA.Columns("PA").Width = 50
            dgvPA.Columns("Pç_Médio").DefaultCellStyle.Format = "C2"
            dgvPA.Columns("Pç_Médio").Width = 75
            With dgvPA.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvPA.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvPA.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvPA.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvPA.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Per-seller rows: column 0 is the code that CarregaGrid8 reads from the current row, and
    ''' column 2 is the amount summed into lblTotVendedor. For that reason CarregaGrid4 runs before
    ''' CarregaGrid8 in every refresh.
    ''' </summary>
    Private Sub CarregaGrid4()
        Try
            Dim aln As New ClnVendas
            With aln
                .Data = dtpData2.Text
                .Empresa = cmbEmpresa.Text.Substring(0, 3)

            End With

            dgv4.DataSource = aln.ListaVendaFun(dtpIni.Text).Tables(0)
            dgv4.AlternatingRowsDefaultCellStyle.BackColor = Color.SeaShell
            dgv4.Columns("codigo").Width = 50
            dgv4.Columns("nome").Width = 200
            dgv4.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgv4.Columns("Valor").Width = 90
            With dgv4.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Payment rows for the branch and dates. The lblTotCxF loop adds column 3 when column 7 is S.
    ''' btnCredito_Click reads column 0 as the order number, column 1 as the payment form code and
    ''' column 3 as the amount, so these positions have to stay as they are.
    ''' </summary>
    Private Sub CarregaGrid6()
        Try
            Dim aln As New ClnVendas
            With aln
                .Data = dtpData2.Text
                .Empresa = cmbEmpresa.Text.Substring(0, 3)

            End With

            dgv6.DataSource = aln.ListaFCaixa(dtpIni.Text).Tables(0)
            dgv6.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv6.Columns("seq").Width = 60
            dgv6.Columns("Cod").Width = 30
            dgv6.Columns("forma").Width = 80
            dgv6.Columns("usuario").Width = 70
            dgv6.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgv6.Columns("Valor").Width = 80
            dgv6.Columns("Doc").Width = 50
            dgv6.Columns("Horas").Width = 40
            dgv6.Columns("I").Width = 20

            With dgv6.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv6.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv6.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv6.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv6.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv6.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Fills dgv7 from ListaFCaixa2 with the same branch and dates; no total is computed from this
    ''' grid.
    ''' </summary>
    Private Sub CarregaGrid7()
        Try
            Dim aln As New ClnVendas
            With aln
                .Data = dtpData2.Text
                .Empresa = cmbEmpresa.Text.Substring(0, 3)

            End With

            dgv7.DataSource = aln.ListaFCaixa2(dtpIni.Text).Tables(0)
            dgv7.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv7.Columns("Cod").Width = 60
            dgv7.Columns("forma").Width = 120
            dgv7.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgv7.Columns("Valor").Width = 100
            With dgv7.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv7.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads detail rows for the seller that is current in dgv4, passing the start and end dates
    ''' rather than a branch. When dgv4 has no rows, CurrentRow is Nothing; the resulting exception
    ''' is swallowed and dgv8 keeps its previous content.
    ''' </summary>
    Private Sub CarregaGrid8()
        Try
            Dim eal As New clnFuncionarios
            With eal
                .DataIni = dtpIni.Text
                .DataFin = dtpData2.Text
            End With

            dgv8.DataSource = eal.ListaCalcu(CStr(dgv4.CurrentRow.Cells(0).Value)).Tables(0)
            dgv8.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgv8.Columns("Descricao").Width = 160
            dgv8.Columns("T").Width = 20
            dgv8.Columns("Perc").Width = 40
            dgv8.Columns("Total").DefaultCellStyle.Format = "C2"
            dgv8.Columns("Total").Width = 90
            With dgv8.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

            End With
            With dgv8.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Like CarregaGrid, but it reads from ListaFCxGlo and sets no Empresa, so the result does not
    ''' depend on the branch and the branch handler skips it.
    ''' </summary>
    Private Sub CarregaGrid9()
        Try
            Dim aln As New ClnVendas
            With aln
                .Data = dtpData2.Text

            End With

            dgv9.DataSource = aln.ListaFCxGlo(dtpIni.Text).Tables(0)
            dgv9.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv9.Columns("descricao").Width = 210
            dgv9.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgv9.Columns("Valor").Width = 100
            dgv9.Columns("T").Width = 20
            With dgv9.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv9.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Fills dgv2 from ListaValeFun for the branch and dates; only column 1 gets right alignment.
    ''' </summary>
    Private Sub CarregaGrid5()
        Try
            Dim aln As New ClnVendas
            With aln
                .Data = dtpData2.Text
                .Empresa = cmbEmpresa.Text.Substring(0, 3)

            End With

            dgv2.DataSource = aln.ListaValeFun(dtpIni.Text).Tables(0)
            dgv2.AlternatingRowsDefaultCellStyle.BackColor = Color.MintCream
            dgv2.Columns("Nome").Width = 230
            dgv2.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgv2.Columns("Valor").Width = 90
            dgv2.Columns("usuario").Width = 90
            With dgv2.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills dgv5, which dgv5_DoubleClick uses for deletions: column 4 is the key passed to
    ''' ExcluirDespesas and column 0 goes into the log text. After each deletion attempt only this
    ''' grid is reloaded.
    ''' </summary>
    Private Sub CarregaGrid1()
        Try
            Dim aln As New ClnVendas
            With aln
                .Data = dtpData2.Text
                .Empresa = cmbEmpresa.Text.Substring(0, 3)

            End With

            dgv5.DataSource = aln.ListaDespLoja(dtpIni.Text).Tables(0)
            dgv5.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv5.Columns("descricao").Width = 170
            dgv5.Columns("Saida").DefaultCellStyle.Format = "C2"
            dgv5.Columns("Saida").Width = 80
            dgv5.Columns("Entrada").DefaultCellStyle.Format = "C2"
            dgv5.Columns("Entrada").Width = 80
            dgv5.Columns("usuario").Width = 90
            dgv5.Columns("Seq").Width = 50
            With dgv5.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv5.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

        Catch ex As Exception


        End Try


    End Sub
    ''' <summary>
    ''' Fills dgv10 from LtValeFun for the branch and dates, with Total formatted as currency.
    ''' </summary>
    Private Sub CarregaGrid10()
        Try
            Dim aln As New ClnVendas
            With aln
                .Data = dtpData2.Text
                .Empresa = cmbEmpresa.Text.Substring(0, 3)

            End With

            dgv10.DataSource = aln.LtValeFun(dtpIni.Text).Tables(0)
            dgv10.AlternatingRowsDefaultCellStyle.BackColor = Color.SeaShell
            dgv10.Columns("Descricao").Width = 90
            dgv10.Columns("nome").Width = 170
            dgv10.Columns("Total").DefaultCellStyle.Format = "C2"
            dgv10.Columns("Total").Width = 90
            With dgv10.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Row counter shared by every totals loop and by btnCredito_Click. Each loop sets it back to 0
    ''' first, because another handler, such as the one raised by setting dtpData2.Text, may run in
    ''' between and leave it past the end of a different grid.
    ''' </summary>
    Dim wdados As Integer = 0
    ''' <summary>
    ''' Holds the last ratio computed in the dgvPA loops; it is only read right after being set.
    ''' </summary>
    Dim wEst As Double = 0
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the branch list, then loads every grid and computes the four totals and the dgvPA
    ''' ratio. The same refresh-and-total sequence is repeated in dtpIni_TextChanged and
    ''' dtpData2_TextChanged, so a change to one copy has to be carried to the others.
    ''' </summary>
    Private Sub FecCaixa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbEmpresa.Items.Clear()
        'Carrega Empresas
        Dim flEmpresa As SqlClient.SqlDataReader
        With New ClnFiliais
            ' An empty wUnidadeAcesso lets the user see every branch: the list can be changed, and
            ' the store totals and the credit and adjustment buttons are available. Otherwise only
            ' the user's unit is listed, the choice is locked, and those parts are hidden or
            ' disabled.
            If Login.wUnidadeAcesso = "" Then
                flEmpresa = .ListarFiliais("")
                cmbEmpresa.Enabled = True
                TabControl3.Visible = True
                lblTotLoj.Visible = True
                btnIncVal.Enabled = True
                btnCredito.Enabled = True

            Else
                flEmpresa = .ListarUsuario(Login.wUnidadeAcesso)
                cmbEmpresa.Enabled = False
                TabControl3.Visible = False
                lblTotLoj.Visible = False
                Me.BackColor = Color.PaleGoldenrod
                btnIncVal.Enabled = False
                btnCredito.Enabled = False
            End If

            While flEmpresa.Read
                ' Only branches with estatus A and a pro_fra other than F are added.
                If flEmpresa("estatus") = "A" And flEmpresa("pro_fra") <> "F" Then
                    ' The code comes first, then three spaces and the name; every grid routine
                    ' takes the first three characters as the branch code.
                    cmbEmpresa.Items.Add(flEmpresa("cod_fil") & "   " & flEmpresa("nomefantasia"))
                End If
            End While
            flEmpresa.Close()
            ' The list must have at least one item here. Otherwise setting index 0 throws, and
            ' because no Try surrounds this line, the load stops.
            cmbEmpresa.SelectedIndex = 0
        End With
        CarregaGrid()
        CarregaGrid1()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        CarregaGrid5()
        CarregaGrid6()
        CarregaGrid7()
        CarregaGrid8()
        CarregaGrid9()
        CarregaGrid10()
        wdados = 0
        ' The label doubles as the accumulator: it holds the running sum as unformatted text, CDbl
        ' converts it back on each row, and it is formatted only after the loop.
        lblTotCx.Text = 0
        lblTotCxF.Text = 0
        While wdados <= dgv.RowCount - 1
            ' Example: rows of 10.5 with S, 4 with N and 2.25 with S give 12.75.
            If CStr(dgv.Rows(wdados).Cells(2).Value) = "S" Then
                ' An empty or non-numeric amount cell makes CDbl throw here, and the loops are not
                ' inside a Try.
                lblTotCx.Text = CDbl(lblTotCx.Text) + CDbl(CStr(dgv.Rows(wdados).Cells(1).Value))
            End If
            wdados = wdados + 1
        End While
        ' The ##,##0.00 pattern gives two decimals and group separators in the current culture;
        ' for example, 12345.6 becomes 12,345.60 in a dot-decimal culture.
        lblTotCx.Text = Format(Convert.ToDouble(lblTotCx.Text), "##,##0.00")

        wdados = 0
        lblTotLoj.Text = 0
        While wdados <= dgv3.RowCount - 1
            ' Every store row is added; unlike lblTotCx, this total has no flag filter.
            lblTotLoj.Text = CDbl(lblTotLoj.Text) + CDbl(CStr(dgv3.Rows(wdados).Cells(1).Value))
            wdados = wdados + 1
        End While
        lblTotLoj.Text = Format(Convert.ToDouble(lblTotLoj.Text), "##,##0.00")

        wdados = 0
        lblTotVendedor.Text = 0
        While wdados <= dgv4.RowCount - 1
            ' Adds column 2 of each seller row with no filter.
            lblTotVendedor.Text = CDbl(lblTotVendedor.Text) + CDbl(CStr(dgv4.Rows(wdados).Cells(2).Value))
            wdados = wdados + 1
        End While
        lblTotVendedor.Text = Format(Convert.ToDouble(lblTotVendedor.Text), "##,##0.00")

        wdados = 0
        While wdados <= dgvPA.RowCount - 1

            ' Overwrites cell 4 with cell 3 divided by cell 2, when a unit has customers. Example:
            ' 30 over 12 shows 2.50.
            If dgvPA.Rows(wdados).Cells(2).Value > 0 Then
                wEst = dgvPA.Rows(wdados).Cells(3).Value / dgvPA.Rows(wdados).Cells(2).Value
                dgvPA.Rows(wdados).Cells(4).Value = Format(wEst, "##0.00")
            End If
            wdados = wdados + 1
        End While


        wdados = 0
        While wdados <= dgv6.RowCount - 1
            ' Same pattern as lblTotCx, but over the payment rows in dgv6: column 3 is added when
            ' column 7 is S.
            If CStr(dgv6.Rows(wdados).Cells(7).Value) = "S" Then
                lblTotCxF.Text = CDbl(lblTotCxF.Text) + CDbl(CStr(dgv6.Rows(wdados).Cells(3).Value))
            End If

            wdados = wdados + 1
        End While
        lblTotCxF.Text = Format(Convert.ToDouble(lblTotCxF.Text), "##,##0.00")

    End Sub

    ''' <summary>
    ''' Reloads everything when the start date changes. For users whose wAcesso value is 3 or less,
    ''' a start date 15 or more days before today is replaced by today.
    ''' </summary>
    Private Sub dtpIni_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpIni.ValueChanged
        If Val(Login.wAcesso) <= 3 Then
            ' The Format call drops the time of day, so the comparison is by date alone: if today
            ' is day 20 of a month, day 5 or earlier is reset and day 6 is kept. Setting Text
            ' raises ValueChanged again, so this handler reruns with today's date before the outer
            ' call continues.
            If CDate(dtpIni.Text) <= CDate(Format(Date.Now.AddDays(-15), "dd/MM/yyyy")) Then
                dtpIni.Text = Format(Date.Now, "dd/MM/yyyy")
            End If

        End If

        CarregaGrid()
        CarregaGrid1()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        CarregaGrid5()
        CarregaGrid6()
        CarregaGrid7()
        CarregaGrid8()
        CarregaGrid9()
        CarregaGrid10()

        wdados = 0
        lblTotCx.Text = 0
        lblTotCxF.Text = 0

        While wdados <= dgv.RowCount - 1
            If CStr(dgv.Rows(wdados).Cells(2).Value) = "S" Then
                lblTotCx.Text = CDbl(lblTotCx.Text) + CDbl(CStr(dgv.Rows(wdados).Cells(1).Value))
            End If
            wdados = wdados + 1
        End While
        lblTotCx.Text = Format(Convert.ToDouble(lblTotCx.Text), "##,##0.00")

        wdados = 0
        lblTotLoj.Text = 0
        While wdados <= dgv3.RowCount - 1
            lblTotLoj.Text = CDbl(lblTotLoj.Text) + CDbl(CStr(dgv3.Rows(wdados).Cells(1).Value))
            wdados = wdados + 1
        End While
        lblTotLoj.Text = Format(Convert.ToDouble(lblTotLoj.Text), "##,##0.00")

        wdados = 0
        lblTotVendedor.Text = 0
        While wdados <= dgv4.RowCount - 1
            lblTotVendedor.Text = CDbl(lblTotVendedor.Text) + CDbl(CStr(dgv4.Rows(wdados).Cells(2).Value))
            wdados = wdados + 1
        End While
        lblTotVendedor.Text = Format(Convert.ToDouble(lblTotVendedor.Text), "##,##0.00")

        wdados = 0
        While wdados <= dgvPA.RowCount - 1

            ' dgvPA was rebound by CarregaGrid3 above, so the ratio column has to be written
            ' again.
            If dgvPA.Rows(wdados).Cells(2).Value > 0 Then
                wEst = dgvPA.Rows(wdados).Cells(3).Value / dgvPA.Rows(wdados).Cells(2).Value
                dgvPA.Rows(wdados).Cells(4).Value = Format(wEst, "##0.00")
            End If
            wdados = wdados + 1
        End While

        wdados = 0
        While wdados <= dgv6.RowCount - 1
            If CStr(dgv6.Rows(wdados).Cells(7).Value) = "S" Then
                lblTotCxF.Text = CDbl(lblTotCxF.Text) + CDbl(CStr(dgv6.Rows(wdados).Cells(3).Value))
            End If

            wdados = wdados + 1
        End While
        lblTotCxF.Text = Format(Convert.ToDouble(lblTotCxF.Text), "##,##0.00")


    End Sub

    ''' <summary>
    ''' Reloads only the routines that set Empresa. CarregaGrid3 and CarregaGrid9 are skipped, and
    ''' so is the dgvPA ratio loop, because those grids do not depend on the branch.
    ''' </summary>
    Private Sub cmbEmpresa_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEmpresa.SelectedValueChanged

        CarregaGrid()
        CarregaGrid1()
        CarregaGrid2()

        CarregaGrid4()
        CarregaGrid5()
        CarregaGrid6()
        CarregaGrid7()
        CarregaGrid8()


        CarregaGrid10()

        wdados = 0
        lblTotCx.Text = 0
        lblTotCxF.Text = 0

        While wdados <= dgv.RowCount - 1
            If CStr(dgv.Rows(wdados).Cells(2).Value) = "S" Then
                lblTotCx.Text = CDbl(lblTotCx.Text) + CDbl(CStr(dgv.Rows(wdados).Cells(1).Value))
            End If
            wdados = wdados + 1
        End While
        lblTotCx.Text = Format(Convert.ToDouble(lblTotCx.Text), "##,##0.00")

        wdados = 0
        lblTotLoj.Text = 0
        While wdados <= dgv3.RowCount - 1
            lblTotLoj.Text = CDbl(lblTotLoj.Text) + CDbl(CStr(dgv3.Rows(wdados).Cells(1).Value))
            wdados = wdados + 1
        End While
        lblTotLoj.Text = Format(Convert.ToDouble(lblTotLoj.Text), "##,##0.00")

        wdados = 0
        lblTotVendedor.Text = 0
        While wdados <= dgv4.RowCount - 1
            lblTotVendedor.Text = CDbl(lblTotVendedor.Text) + CDbl(CStr(dgv4.Rows(wdados).Cells(2).Value))
            wdados = wdados + 1
        End While
        lblTotVendedor.Text = Format(Convert.ToDouble(lblTotVendedor.Text), "##,##0.00")

        wdados = 0
        While wdados <= dgv6.RowCount - 1
            If CStr(dgv6.Rows(wdados).Cells(7).Value) = "S" Then
                lblTotCxF.Text = CDbl(lblTotCxF.Text) + CDbl(CStr(dgv6.Rows(wdados).Cells(3).Value))
            End If
            wdados = wdados + 1
        End While
        lblTotCxF.Text = Format(Convert.ToDouble(lblTotCxF.Text), "##,##0.00")


    End Sub

    Private Sub dgv6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv6.DoubleClick
        ' Requires at least one payment row and a user who is not restricted to a unit. After the
        ' AtuFPgto dialog closes, the full refresh in dtpData2_TextChanged reloads every grid and
        ' total.
        If dgv6.RowCount - 1 >= 0 And Login.wUnidadeAcesso = "" Then
            AtuFPgto.ShowDialog()
            dtpData2_TextChanged(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Full refresh that runs when the end date changes; other handlers also call it directly after
    ''' a dialog closes.
    ''' </summary>
    Private Sub dtpData2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpData2.ValueChanged
        CarregaGrid()
        CarregaGrid1()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        CarregaGrid5()
        CarregaGrid6()
        CarregaGrid7()
        CarregaGrid8()
        CarregaGrid9()
        CarregaGrid10()


        wdados = 0
        lblTotCx.Text = 0
        lblTotCxF.Text = 0
        While wdados <= dgv.RowCount - 1
            If CStr(dgv.Rows(wdados).Cells(2).Value) = "S" Then
                lblTotCx.Text = CDbl(lblTotCx.Text) + CDbl(CStr(dgv.Rows(wdados).Cells(1).Value))
            End If
            wdados = wdados + 1
        End While
        lblTotCx.Text = Format(Convert.ToDouble(lblTotCx.Text), "##,##0.00")

        wdados = 0
        lblTotLoj.Text = 0
        While wdados <= dgv3.RowCount - 1
            lblTotLoj.Text = CDbl(lblTotLoj.Text) + CDbl(CStr(dgv3.Rows(wdados).Cells(1).Value))
            wdados = wdados + 1
        End While

        lblTotLoj.Text = Format(Convert.ToDouble(lblTotLoj.Text), "##,##0.00")

        wdados = 0
        lblTotVendedor.Text = 0
        While wdados <= dgv4.RowCount - 1
            lblTotVendedor.Text = CDbl(lblTotVendedor.Text) + CDbl(CStr(dgv4.Rows(wdados).Cells(2).Value))
            wdados = wdados + 1
        End While
        lblTotVendedor.Text = Format(Convert.ToDouble(lblTotVendedor.Text), "##,##0.00")

        wdados = 0
        While wdados <= dgvPA.RowCount - 1

            If dgvPA.Rows(wdados).Cells(2).Value > 0 Then
                wEst = dgvPA.Rows(wdados).Cells(3).Value / dgvPA.Rows(wdados).Cells(2).Value
                dgvPA.Rows(wdados).Cells(4).Value = Format(wEst, "##0.00")
            End If
            wdados = wdados + 1
        End While


        wdados = 0
        While wdados <= dgv6.RowCount - 1
            If CStr(dgv6.Rows(wdados).Cells(7).Value) = "S" Then
                lblTotCxF.Text = CDbl(lblTotCxF.Text) + CDbl(CStr(dgv6.Rows(wdados).Cells(3).Value))
            End If
            wdados = wdados + 1
        End While
        lblTotCxF.Text = Format(Convert.ToDouble(lblTotCxF.Text), "##,##0.00")
    End Sub

    ''' <summary>
    ''' Generates dated credits for one day's payments. It refuses when PesqLCredito already finds
    ''' rows for the start date and branch. Otherwise it forces the end date to equal the start
    ''' date, walks dgv6, and records one credit per installment of each payment's form.
    ''' </summary>
    Private Sub btnCredito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCredito.Click
        Dim resp As Integer
        resp = MessageBox.Show("Deseja Gerar os Creditos? ", "Créditos do Caixa de :" & dtpIni.Text, MessageBoxButtons.YesNo)
        If resp = vbYes Then
            Dim aln As New ClnVendas
            With aln
                .Empresa = cmbEmpresa.Text.Substring(0, 3)
            End With

            Dim fld As SqlClient.SqlDataReader
            fld = aln.PesqLCredito(dtpIni.Text)
            ' A single row from PesqLCredito is enough to block the run, so credits for a given
            ' day are generated only once.
            If fld.Read Then
                fld.Close()
                MessageBox.Show("Não é possivel Realizar o Procedimento, pois ja existem Registros desta Data", "* * ATENÇÃO * *", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                fld.Close()
                ' Setting dtpData2.Text raises its ValueChanged handler, which already reloads the
                ' grids and totals, and the explicit calls then reload them again. Afterwards dgv6
                ' covers only the start date.
                If dtpIni.Text <> dtpData2.Text Then
                    MessageBox.Show("Adequando Datas", "* * ATENÇÃO * *", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    dtpData2.Text = dtpIni.Text
                    CarregaGrid()
                    CarregaGrid1()
                    CarregaGrid2()
                    CarregaGrid3()
                    CarregaGrid4()
                    CarregaGrid5()
                    CarregaGrid6()
                    CarregaGrid7()
                    CarregaGrid8()
                    CarregaGrid10()
                End If

                wdados = 0
                While wdados <= dgv6.RowCount - 1
                    Dim no1 As String = ""
                    Dim n_disp As String = ""
                    Dim n_banco As String = ""
                    Dim semana9, n_credito, v_credito, wTaxa As String
                    Dim semana0, semana1, semana2, semana3, semana4, semana5, semana6, semana7, semana8 As String
                    ' Every schedule field starts at 0, so a field that is never filled holds a
                    ' zero offset.
                    wTaxa = 0
                    semana0 = 0
                    semana1 = 0
                    semana2 = 0
                    semana3 = 0
                    semana4 = 0
                    semana5 = 0
                    semana6 = 0
                    semana7 = 0
                    semana8 = 0
                    semana9 = 0


                    ' n_credito keeps the cell's value as text for the installment arithmetic
                    ' below, while v_credito is turned into dot-decimal text.
                    n_credito = dgv6.Rows(wdados).Cells(3).Value
                    v_credito = dgv6.Rows(wdados).Cells(3).Value
                    ' Removing the dots first and then turning commas into dots converts
                    ' comma-decimal text; for example, 1.234,56 becomes 1234.56.
                    v_credito = Replace(v_credito, ".", "")
                    v_credito = Replace(v_credito, ",", ".")


                    With New ClnFormaPgt
                        Dim flPgt As SqlClient.SqlDataReader
                        ' Looks up the payment form by the code in column 1. When none is found,
                        ' no1 stays empty and wTaxa stays 0, so the first Substring below throws
                        ' and this row goes to the error message.
                        flPgt = .PesqForma(dgv6.Rows(wdados).Cells(1).Value)
                        If flPgt.Read Then
                            ' The trailing spaces give every field up to Substring(36, 3) room,
                            ' so a short schedule such as "030" reads its missing fields as blank.
                            no1 = flPgt("credito") & Space(39)
                            wTaxa = flPgt("taxa")
                            n_banco = flPgt("banco")
                            n_disp = flPgt("disporc")
                        End If
                        flPgt.Close()
                    End With

                    ' An exception anywhere in this block skips the rest of this row, but
                    ' installments already recorded for it stay. A non-numeric field can cause
                    ' this; the error is shown with the order it stopped at.
                    Try
                        Dim i, itens, inumer As Integer
                        itens = 0
                        ' The schedule holds up to ten three-character day offsets, starting at
                        ' positions 0, 4, 8 and so on up to 36, with one character between them.
                        ' Each non-blank field is stored and counted.
                        If Trim(no1.Substring(0, 3)).Length > 0 Then
                            semana0 = no1.Substring(0, 3)
                            itens = itens + 1
                        End If
                        If Trim(no1.Substring(4, 3)).Length > 0 Then
                            semana1 = no1.Substring(4, 3)
                            itens = itens + 1
                        End If
                        If Trim(no1.Substring(8, 3)).Length > 0 Then
                            semana2 = no1.Substring(8, 3)
                            itens = itens + 1
                        End If
                        If Trim(no1.Substring(12, 3)).Length > 0 Then
                            semana3 = no1.Substring(12, 3)
                            itens = itens + 1
                        End If
                        If Trim(no1.Substring(16, 3)).Length > 0 Then
                            semana4 = no1.Substring(16, 3)
                            itens = itens + 1
                        End If
                        If Trim(no1.Substring(20, 3)).Length > 0 Then
                            semana5 = no1.Substring(20, 3)
                            itens = itens + 1
                        End If
                        If Trim(no1.Substring(24, 3)).Length > 0 Then
                            semana6 = no1.Substring(24, 3)
                            itens = itens + 1
                        End If
                        If Trim(no1.Substring(28, 3)).Length > 0 Then
                            semana7 = no1.Substring(28, 3)
                            itens = itens + 1
                        End If
                        If Trim(no1.Substring(32, 3)).Length > 0 Then
                            semana8 = no1.Substring(32, 3)
                            itens = itens + 1
                        End If
                        If Trim(no1.Substring(36, 3)).Length > 0 Then
                            semana9 = no1.Substring(36, 3)
                            itens = itens + 1
                        End If
                        inumer = 0
                        ' Takes the first itens fields in order, from semana0 onward, so the
                        ' filled fields are expected at the front of the schedule with no gaps.
                        ' The implicit conversion turns text such as 030 into 30.
                        For i = 1 To itens
                            Dim v_parcela As String = n_credito
                            Select Case i
                                Case 1
                                    inumer = semana0
                                Case 2
                                    inumer = semana1
                                Case 3
                                    inumer = semana2
                                Case 4
                                    inumer = semana3
                                Case 5
                                    inumer = semana4
                                Case 6
                                    inumer = semana5
                                Case 7
                                    inumer = semana6
                                Case 8
                                    inumer = semana7
                                Case 9
                                    inumer = semana8
                                Case 10
                                    inumer = semana9

                            End Select

                            ' Each installment is the amount less the form's taxa percent, split
                            ' evenly. Example: 300 with taxa 2 and a schedule of 030 and 060 gives
                            ' (300 - 6) / 2 = 147 for each installment, dated 30 and 60 days after
                            ' the start date.
                            v_parcela = (n_credito - (n_credito * (wTaxa / 100))) / itens
                            ' Same conversion as for v_credito, so a result such as 98,5 is sent
                            ' as 98.5.
                            v_parcela = Replace(v_parcela, ".", "")
                            v_parcela = Replace(v_parcela, ",", ".")
                            Dim aln1 As New ClnVendas
                            With aln1
                                .Data = dtpIni.Text
                                ' DataCred is the start date plus this field's days, as dd/MM/yyyy
                                ' text, while Data stays the start date.
                                .DataCred = Trim(Format(dtpIni.Value.AddDays(inumer), "dd/MM/yyyy"))
                                .ValorCred = v_parcela
                                .NumPedido = dgv6.Rows(wdados).Cells(0).Value
                                .formapgto = dgv6.Rows(wdados).Cells(1).Value
                                .valor = v_credito
                                .Empresa = cmbEmpresa.Text.Substring(0, 3)
                            End With
                            ' With disporc N the installments are still computed, but none is
                            ' recorded.
                            If n_disp <> "N" Then
                                aln1.GravarCredito()
                            End If
                        Next

                    Catch ex As Exception
                        MessageBox.Show("Créditos não gerados para o pedido " & dgv6.Rows(wdados).Cells(0).Value & ": " & ex.Message, "Créditos do Caixa de :" & dtpIni.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    wdados = wdados + 1
                End While
                Dim ajt As New ClnVendas
                ' These two calls run once after all rows, whether or not some rows failed.
                ajt.AjustaDataCrDom("")
                ajt.AjustaDataCrSab("")
                MessageBox.Show("Processo Finalizado", "Créditos do Caixa de :" & dtpIni.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clicking the tab reloads dgv8 for whichever seller row is current in dgv4.
    ''' </summary>
    Private Sub TabControl2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl2.Click
        CarregaGrid8()

    End Sub

    ''' <summary>
    ''' After the AcerCaixa dialog closes, the full refresh reloads every grid and total.
    ''' </summary>
    Private Sub btnIncVal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIncVal.Click
        AcerCaixa.ShowDialog()
        dtpData2_TextChanged(sender, e)
    End Sub

    Private Sub dgv5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv5.DoubleClick
        ' Deleting requires an access level above 5 and at least one expense row.
        If Login.wAcesso > 5 Then
            If dgv5.Rows.Count > 0 Then
                Try
                    Dim resposta As Integer = MessageBox.Show("Deseja excluir o registro? " & CStr(dgv5.CurrentRow.Cells(4).Value), dgv5.CurrentRow.Cells(0).Value, MessageBoxButtons.YesNo)
                    If resposta = vbYes Then
                        Dim aln As New ClnVendas

                        ' The key is column 4 of the current row. After the delete, a ClnAcerto
                        ' entry records the start date, column 0 and the user name, with Qtd set
                        ' to 0.
                        aln.ExcluirDespesas(dgv5.CurrentRow.Cells(4).Value)

                        Dim acj As New ClnAcerto

                        With acj
                            .Observacao = dtpIni.Text & " Exc Caixa : " & CStr(dgv5.CurrentRow.Cells(0).Value)
                            .Data = DateTime.Now
                            .Qtd = 0
                            .Usuario = Login.UsernameTextBox.Text
                        End With

                        acj.Gravar()

                        MessageBox.Show("Registro excluído com sucesso", dgv5.CurrentRow.Cells(4).Value, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                Catch ex As Exception

                End Try
                ' Runs whether the user confirmed, declined or an error occurred; any exception
                ' above is dropped without a message.
                CarregaGrid1()
            End If
        End If
    End Sub

End Class
