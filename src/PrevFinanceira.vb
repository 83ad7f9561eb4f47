''' <summary>
''' Future card credits (table Creditos, made by FecCaixa and LancCreditos): per bank, those due
''' after a date (dgv1, ClnVendas.ListaCreditoFut), and day by day for a month (dgv2), in total or
''' for one payment form, one group of forms (formapgto.descricao) or one unit and group
''' (ClnContas.ListaCredA/ListaCredF/ListaCredDesc/ListaCredFil).
''' </summary>
Public Class PrevFinanceira

    ''' <summary>
    ''' Shared loop counter that Soma resets and advances, so nothing else should rely on its value
    ''' after a call to Soma.
    ''' </summary>
    Dim wdados As Integer = 0
    ''' <summary>
    ''' Stays False while Load fills and selects the combos, so the SelectedIndexChanged events
    ''' raised then don't reload dgv2 with half-set filters.
    ''' </summary>
    Dim wCarregado As Boolean = False

    Private Sub CarregaGrid1()
        Try
            Dim aln As New ClnVendas
            ' The bank code is the first two characters of the item built in Load, trimmed, so "7
            ' 0012 - Banco" gives "7"; an empty selection makes Substring throw, and the empty
            ' Catch leaves dgv1 and its total unchanged.
            aln.Banco = Trim(cmbBanco.Text.Substring(0, 2))
            dgv1.DataSource = aln.ListaCreditoFut(dtpData.Text).Tables(0)
            dgv1.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv1.Columns("forma").Width = 220
            dgv1.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgv1.Columns("Valor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            lblTotal1.Text = Format(Soma(dgv1), "##,##0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CarregaGrid2()
        If Not wCarregado Then Exit Sub
        Try
            Dim clConta As New ClnContas
            clConta.Ano = cmbAno.Text
            clConta.Mes = cmbMes.Text
            ' The filter combos shown follow cmbTipo: 0 shows none, 1 shows the form, 2 shows the
            ' group, and 3 shows the group and the unit.
            cmbForma.Visible = cmbTipo.SelectedIndex = 1
            cmbDescricao.Visible = cmbTipo.SelectedIndex >= 2
            cmbEmpresa.Visible = cmbTipo.SelectedIndex = 3
            Select Case cmbTipo.SelectedIndex
                Case 1
                    ' The form code is the text before the first double space, e.g. "12  Cartão"
                    ' gives "12"; with no double space, IndexOf returns -1 and Substring throws
                    ' into the Catch below.
                    clConta.Cod_forma = Trim(cmbForma.Text.Substring(0, cmbForma.Text.IndexOf("  ")))
                    dgv2.DataSource = clConta.ListaCredF("").Tables(0)
                Case 2
                    clConta.Descricao = cmbDescricao.Text
                    dgv2.DataSource = clConta.ListaCredDesc("").Tables(0)
                Case 3
                    clConta.Descricao = cmbDescricao.Text
                    ' Unit items are built as cod_fil plus three spaces, so the first three
                    ' characters, trimmed, hold the unit code.
                    clConta.Fil = Trim(cmbEmpresa.Text.Substring(0, 3))
                    dgv2.DataSource = clConta.ListaCredFil("").Tables(0)
                Case Else
                    dgv2.DataSource = clConta.ListaCredA("").Tables(0)
            End Select
            dgv2.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv2.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgv2.Columns("Valor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            lblTotal2.Text = Format(Soma(dgv2), "##,##0.00")
        Catch ex As Exception
            ' Any failure, including one thrown by Soma, empties the grid and shows a zero total.
            dgv2.DataSource = Nothing
            lblTotal2.Text = "0,00"
        End Try
    End Sub

    ''' <summary>Sum of the grid's Valor column.</summary>
    Private Function Soma(ByVal grade As DataGridView) As Double
        Dim wTotal As Double = 0
        wdados = 0
        While wdados <= grade.RowCount - 1
            ' A null or non-numeric Valor makes CDbl throw, and the caller's Try block handles it.
            wTotal = wTotal + CDbl(grade.Rows(wdados).Cells("Valor").Value)
            wdados = wdados + 1
        End While
        Return wTotal
    End Function

    Private Sub PrevFinanceira_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim drBanco As SqlClient.SqlDataReader = New ClnBancos().ListarBanco("")
        cmbBanco.Items.Clear()
        While drBanco.Read()
            cmbBanco.Items.Add(drBanco.Item("codigo") & "  " & Trim(drBanco.Item("Conta")) & " - " & drBanco.Item("Banco"))
        End While

        ' Payment forms: active sales forms, as in LancCreditos; groups: their distinct descricao.
        cmbForma.Items.Clear()
        cmbDescricao.Items.Clear()
        With New ClnFormaPgt()
            Dim mdados As SqlClient.SqlDataReader = .ListarForma("")
            While mdados.Read
                ' Only forms with status "A" and type "V" are listed; Contains keeps each
                ' descricao group to a single entry.
                If mdados("estatus") = "A" And mdados("tipoforma") = "V" Then
                    cmbForma.Items.Add(mdados("codigo") & "  " & mdados("forma"))
                    If Not cmbDescricao.Items.Contains(CStr(mdados("descricao"))) Then cmbDescricao.Items.Add(CStr(mdados("descricao")))
                End If
            End While
        End With

        Dim drEmpre As SqlClient.SqlDataReader = New ClnFiliais().ListarFiliais("")
        cmbEmpresa.Items.Clear()
        While drEmpre.Read()
            cmbEmpresa.Items.Add(drEmpre.Item("cod_fil") & "   " & drEmpre.Item("nomefantasia"))
        End While

        cmbMes.Items.Clear()
        For i As Integer = 1 To 12
            cmbMes.Items.Add(CStr(i))
        Next
        cmbAno.Items.Clear()
        ' Offers the five years before the current one, the current year and the next one.
        For i As Integer = Date.Now.Year - 5 To Date.Now.Year + 1
            cmbAno.Items.Add(CStr(i))
        Next
        cmbTipo.Items.Clear()
        cmbTipo.Items.AddRange(New Object() {"Geral", "Forma", "Descrição", "Unidade"})

        If cmbForma.Items.Count > 0 Then cmbForma.SelectedIndex = 0
        If cmbDescricao.Items.Count > 0 Then cmbDescricao.SelectedIndex = 0
        If cmbEmpresa.Items.Count > 0 Then cmbEmpresa.SelectedIndex = 0
        ' Setting Text to a listed value selects that item, which leaves it in the combo's list.
        cmbMes.Text = CStr(Date.Now.Month)
        cmbAno.Text = CStr(Date.Now.Year)
        cmbTipo.SelectedIndex = 0
        ' Set only after every filter has a value, so CarregaGrid2 below runs a single complete
        ' query.
        wCarregado = True
        ' Selecting a bank raises Banco_Changed, which already loads dgv1 before the explicit call
        ' on the next line.
        If cmbBanco.Items.Count > 0 Then cmbBanco.SelectedIndex = 0
        CarregaGrid1()
        CarregaGrid2()
    End Sub

    Private Sub Banco_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBanco.SelectedIndexChanged, dtpData.ValueChanged
        CarregaGrid1()
    End Sub

    ''' <summary>
    ''' Every period or filter change goes through CarregaGrid2, which does nothing until Load has
    ''' finished.
    ''' </summary>
    Private Sub Mes_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMes.SelectedIndexChanged, cmbAno.SelectedIndexChanged, cmbTipo.SelectedIndexChanged, cmbForma.SelectedIndexChanged, cmbDescricao.SelectedIndexChanged, cmbEmpresa.SelectedIndexChanged
        CarregaGrid2()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
