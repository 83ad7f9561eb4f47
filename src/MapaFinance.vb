''' <summary>
''' Mapa de Contas: for one year, and all units or one, month by month: sales (ClnVendas.SomaVendas),
''' card credits due (SomaContasR), payables open by due month (SomaContasP, Estatus "A") and
''' payables paid by payment month (SomaContasP, Estatus "P").
''' </summary>
Public Class MapaFinance

    ''' <summary>
    ''' Setting cmbAno.Text and SelectedIndex in Load raises the change events. The flag stays False
    ''' until both filters are set, so those early events do not query the data, and Load then
    ''' triggers a single load.
    ''' </summary>
    Dim wCarregado As Boolean = False

    ''' <summary>Reads the one-row Total of a monthly sum; a month without rows gives NULL, read as 0.</summary>
    Private Function Total(ByVal dr As SqlClient.SqlDataReader) As Double
        Total = 0
        If dr.Read Then
            If Not IsDBNull(dr("Total")) Then Total = CDbl(dr("Total"))
        End If
        ' Each reader is closed before the next monthly sum opens another one.
        dr.Close()
    End Function

    Private Sub CarregaGrid()
        If Not wCarregado Then Exit Sub
        Dim wOrigem As String = ""
        ' The first item, "    Geral", stands for every unit.
        If cmbEmpresa.SelectedIndex > 0 Then wOrigem = Trim(cmbEmpresa.Text.Substring(0, 3))
        Dim tb As New DataTable
        tb.Columns.Add("Mês", GetType(String))
        tb.Columns.Add("Vendas", GetType(Double))
        tb.Columns.Add("Créditos", GetType(Double))
        tb.Columns.Add("Contas a Pagar", GetType(Double))
        tb.Columns.Add("Contas Pagas", GetType(Double))
        Dim wMeses() As String = {"Janeiro", "Fevereiro", "Março", "Abril", "Maio", "Junho", "Julho", "Agosto", "Setembro", "Outubro", "Novembro", "Dezembro"}
        Dim tVendas, tCred, tPagar, tPagas As Double
        Try
            ' Each month gets a fresh ClnVendas with the chosen year and unit, and the month is
            ' passed as "1" to "12". Estatus is switched between the two SomaContasP calls, so the
            ' same month is read once as open and once as paid.
            For i As Integer = 1 To 12
                Dim aln As New ClnVendas
                aln.Ano = cmbAno.Text
                aln.Origem = wOrigem
                Dim wVendas As Double = Total(aln.SomaVendas(CStr(i)))
                Dim wCred As Double = Total(aln.SomaContasR(CStr(i)))
                aln.Estatus = "A"
                Dim wPagar As Double = Total(aln.SomaContasP(CStr(i)))
                aln.Estatus = "P"
                Dim wPagas As Double = Total(aln.SomaContasP(CStr(i)))
                ' wMeses is zero-based, so month i takes its name from i - 1.
                tb.Rows.Add(wMeses(i - 1), wVendas, wCred, wPagar, wPagas)
                tVendas = tVendas + wVendas
                tCred = tCred + wCred
                tPagar = tPagar + wPagar
                tPagas = tPagas + wPagas
            Next
        Catch ex As Exception
        End Try
        ' An exception partway through the loop is swallowed. The grid then shows only the months
        ' already added, and the labels total only those months.
        dgv.DataSource = tb
        dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
        For c As Integer = 1 To 4
            ' Columns 1 to 4 are the numeric ones. "C2" uses the current culture's currency
            ' symbol, while the total labels below use a plain pattern with no symbol.
            dgv.Columns(c).DefaultCellStyle.Format = "C2"
            dgv.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns(c).Width = 140
        Next
        lblTotVendas.Text = Format(tVendas, "##,##0.00")
        lblTotCred.Text = Format(tCred, "##,##0.00")
        lblTotPagar.Text = Format(tPagar, "##,##0.00")
        lblTotPagas.Text = Format(tPagas, "##,##0.00")
    End Sub

    Private Sub MapaFinance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbAno.Items.Clear()
        ' Offers seven years: the five before the current one, the current one and the next.
        For i As Integer = Date.Now.Year - 5 To Date.Now.Year + 1
            cmbAno.Items.Add(CStr(i))
        Next
        cmbEmpresa.Items.Clear()
        cmbEmpresa.Items.Add("    Geral")
        Dim drEmpre As SqlClient.SqlDataReader = New ClnFiliais().ListarFiliais("")
        While drEmpre.Read()
            cmbEmpresa.Items.Add(drEmpre.Item("cod_fil") & "   " & drEmpre.Item("nomefantasia"))
        End While
        ' Selecting the current year, which is always in the list, is what raises the first
        ' SelectedIndexChanged, still ignored at this point by the flag.
        cmbAno.Text = CStr(Date.Now.Year)
        cmbEmpresa.SelectedIndex = 0
        wCarregado = True
        CarregaGrid()
    End Sub

    Private Sub Filtro_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAno.SelectedIndexChanged, cmbEmpresa.SelectedIndexChanged
        CarregaGrid()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
