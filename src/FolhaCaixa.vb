''' <summary>
''' Folha Caixa ("My Folha"): the monthly sheet of one bank and one unit (table FolhaCaixa). The
''' month is opened with a zero row, entries are posted, changed and deleted here, and ContasP and
''' ContasR post their payments into it. ListaFolhaCaixa returns Saldo 0 in every row, so the
''' running balance is computed here, row by row, in the order the query gives.
''' </summary>
Public Class FolhaCaixa

    Dim wdados As Integer = 0
    ''' <summary>Tipo of the entry loaded by a double-click; Alterar writes it back unchanged.</summary>
    Dim wTipo As String = "$"

    ''' <summary>The bank code is the start of the combo text, cut as ContasP cuts it.</summary>
    Private Function CodBanco() As String
        Return Trim(cmbBanco.Text.Substring(0, 2))
    End Function

    Private Sub CarregaGrid()
        Try
            Dim clBanco As New ClnBancos
            With clBanco
                .Mes = cmbMes.Text
                .Ano = cmbAno.Text
                .Unidade = Trim(cmbEmpresa.Text.Substring(0, 3))
            End With
            Dim tb As DataTable = clBanco.ListaFolhaCaixa(CodBanco()).Tables(0)
            ' Saldo comes from a constant of the query; the loop below writes into it.
            tb.Columns("Saldo").ReadOnly = False
            dgv.DataSource = tb
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv.Columns("Seq").Width = 50
            dgv.Columns("Data").Width = 80
            dgv.Columns("Descricao").Width = 300
            dgv.Columns("Tp").Width = 30
            dgv.Columns("Credito").DefaultCellStyle.Format = "C2"
            dgv.Columns("Debito").DefaultCellStyle.Format = "C2"
            dgv.Columns("Saldo").DefaultCellStyle.Format = "C2"
            dgv.Columns("Credito").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns("Debito").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns("Saldo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

            ' Running balance: each row's Saldo is the previous one plus its credit less its debit.
            ' Example: credit 100, then debit 30, then credit 5 give 100, 70 and 75.
            Dim wSaldo As Double = 0
            wdados = 0
            While wdados <= dgv.RowCount - 1
                wSaldo = wSaldo + CDbl(dgv.Rows(wdados).Cells("Credito").Value) - CDbl(dgv.Rows(wdados).Cells("Debito").Value)
                dgv.Rows(wdados).Cells("Saldo").Value = wSaldo
                wdados = wdados + 1
            End While
            lblSaldo.Text = Format(wSaldo, "##,##0.00")

            lblSaldoBanco.Text = "0,00"
            Dim drBanco As SqlClient.SqlDataReader = clBanco.PesqBanco(CodBanco())
            If drBanco.Read Then
                lblSaldoBanco.Text = Format(CDbl(drBanco("saldo")), "##,##0.00")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Limpar()
        txtSequencia.Clear()
        txtDescricao.Clear()
        txtCredito.Text = 0
        txtDebito.Text = 0
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
    End Sub

    ''' <summary>Money text to the dot-decimal form the data class quotes: "1.234,56" → "1234.56".</summary>
    Private Function Valor(ByVal texto As String) As String
        texto = Replace(texto, ".", "")
        texto = Replace(texto, ",", ".")
        If Trim(texto) = "" Then texto = "0"
        Return texto
    End Function

    Private Sub FolhaCaixa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim drBanco As SqlClient.SqlDataReader
        Dim clbanco As New ClnBancos
        cmbBanco.Items.Clear()
        drBanco = clbanco.ListarBanco("")
        While drBanco.Read()
            cmbBanco.Items.Add(drBanco.Item("codigo") & "  " & Trim(drBanco.Item("Conta")) & " - " & drBanco.Item("Banco"))
        End While

        Dim drEmpre As SqlClient.SqlDataReader
        cmbEmpresa.Items.Clear()
        drEmpre = New ClnFiliais().ListarFiliais("")
        While drEmpre.Read()
            cmbEmpresa.Items.Add(drEmpre.Item("cod_fil") & "   " & drEmpre.Item("nomefantasia"))
        End While

        cmbMes.Items.Clear()
        For i As Integer = 1 To 12
            cmbMes.Items.Add(CStr(i))
        Next
        cmbAno.Items.Clear()
        For i As Integer = Date.Now.Year - 5 To Date.Now.Year + 1
            cmbAno.Items.Add(CStr(i))
        Next
        cmbMes.Text = CStr(Date.Now.Month)
        cmbAno.Text = CStr(Date.Now.Year)
        If cmbBanco.Items.Count > 0 Then cmbBanco.SelectedIndex = 0
        If cmbEmpresa.Items.Count > 0 Then cmbEmpresa.SelectedIndex = 0
        dtpRegistro.Value = Date.Now
        Limpar()
        CarregaGrid()
    End Sub

    Private Sub Filtro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBanco.SelectedIndexChanged, cmbEmpresa.SelectedIndexChanged, cmbMes.SelectedIndexChanged, cmbAno.SelectedIndexChanged
        Limpar()
        CarregaGrid()
    End Sub

    ''' <summary>
    ''' Opens the month with the zero row of CriaFolhaCaixa on day 1. Its Fator "$" sorts before the
    ''' "x>" of the entries, so it comes first. A month that already has rows is not opened again.
    ''' </summary>
    Private Sub btnAbrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbrir.Click
        If cmbBanco.Text = "" Or cmbEmpresa.Text = "" Then
            MessageBox.Show("Informe o Banco e a Unidade")
            Exit Sub
        End If
        If dgv.RowCount > 0 Then
            MessageBox.Show("Este Mês já está aberto")
            Exit Sub
        End If
        Dim clBanco As New ClnBancos
        With clBanco
            .Registro = Format(New Date(CInt(cmbAno.Text), CInt(cmbMes.Text), 1), "dd/MM/yyyy")
            .Descricao = "Abertura do Mês " & cmbMes.Text & "/" & cmbAno.Text
            .Banco = CodBanco()
            .Fator = "$"
            .Mes = cmbMes.Text
            .Ano = cmbAno.Text
            .Unidade = Trim(cmbEmpresa.Text.Substring(0, 3))
        End With
        clBanco.CriaFolhaCaixa()
        CarregaGrid()
    End Sub

    Private Sub btnLancar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLancar.Click
        If cmbBanco.Text = "" Or cmbEmpresa.Text = "" Then
            MessageBox.Show("Informe o Banco e a Unidade")
            Exit Sub
        End If
        If Trim(txtDescricao.Text) = "" Then
            MessageBox.Show("Digite uma Descricao")
            txtDescricao.Focus()
            Exit Sub
        End If
        If Val(Valor(txtCredito.Text)) <= 0 And Val(Valor(txtDebito.Text)) <= 0 Then
            MessageBox.Show("Informe o Valor")
            txtCredito.Focus()
            Exit Sub
        End If
        ' Same fields as the ContasP posting; month and year come from the entry's date.
        Dim clBanco As New ClnBancos
        With clBanco
            .Registro = dtpRegistro.Text
            .Credito = Valor(txtCredito.Text)
            .Debito = Valor(txtDebito.Text)
            .Descricao = txtDescricao.Text
            .Nome = "Lanç. Manual"
            .Fator = "x>"
            .Usuario = Login.UsernameTextBox.Text
            .Mes = dtpRegistro.Value.Month
            .Ano = dtpRegistro.Value.Year
            .Banco = CodBanco()
            .Unidade = Trim(cmbEmpresa.Text.Substring(0, 3))
            .Tipo = "$"
        End With
        clBanco.GraLancFolhaCaixa()
        Limpar()
        CarregaGrid()
    End Sub

    Private Sub dgv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.DoubleClick
        If dgv.CurrentRow Is Nothing Then Exit Sub
        Dim drCred As SqlClient.SqlDataReader = New ClnBancos().PesqCred(CStr(dgv.CurrentRow.Cells("Seq").Value))
        If drCred.Read Then
            txtSequencia.Text = CStr(drCred("sequencia"))
            dtpRegistro.Value = CDate(drCred("registro"))
            txtDescricao.Text = CStr(drCred("descricao"))
            txtCredito.Text = Format(CDbl(drCred("credito")), "##0.00")
            txtDebito.Text = Format(CDbl(drCred("debito")), "##0.00")
            wTipo = CStr(drCred("tipo"))
            btnAlterar.Enabled = True
            btnExcluir.Enabled = True
        End If
    End Sub

    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        If Trim(txtDescricao.Text) = "" Then
            MessageBox.Show("Digite uma Descricao")
            txtDescricao.Focus()
            Exit Sub
        End If
        Dim clBanco As New ClnBancos
        With clBanco
            .Sequencia = txtSequencia.Text
            .Credito = Valor(txtCredito.Text)
            .Debito = Valor(txtDebito.Text)
            .Descricao = txtDescricao.Text
            .Tipo = wTipo
        End With
        clBanco.AltFolhaCaixa()
        Limpar()
        CarregaGrid()
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Dim rint As Integer = MessageBox.Show("Deseja excluir o registro? " & txtSequencia.Text, txtDescricao.Text, MessageBoxButtons.YesNo)
        If rint = DialogResult.Yes Then
            Dim clBanco As New ClnBancos
            clBanco.ExcluirFolhaCaixa(txtSequencia.Text)
            Dim clacerto As New ClnAcerto
            With clacerto
                .Observacao = "Exc. Folha Caixa: " & txtSequencia.Text & " " & txtDescricao.Text & "  C. " & txtCredito.Text & "  D. " & txtDebito.Text
                .Data = Date.Now
                .Qtd = 1
                .Usuario = Login.UsernameTextBox.Text
            End With
            clacerto.Gravar()
        End If
        Limpar()
        CarregaGrid()
    End Sub

    ''' <summary>
    ''' Fills the entry with the day's totals of the date chosen: card credits due that day for the
    ''' forms bound to this bank (SomaCreditos) and open payables dated that day (SomaDebitos).
    ''' The user posts them with Lançar.
    ''' </summary>
    Private Sub btnTotDia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTotDia.Click
        If cmbBanco.Text = "" Or cmbEmpresa.Text = "" Then
            MessageBox.Show("Informe o Banco e a Unidade")
            Exit Sub
        End If
        Dim clBanco As New ClnBancos
        With clBanco
            .Registro = dtpRegistro.Text
            .Unidade = Trim(cmbEmpresa.Text.Substring(0, 3))
        End With
        Limpar()
        Dim drCred As SqlClient.SqlDataReader = clBanco.SomaCreditos(CodBanco())
        If drCred.Read Then txtCredito.Text = Format(CDbl(drCred("VCred")), "##0.00")
        Dim drDeb As SqlClient.SqlDataReader = clBanco.SomaDebitos("")
        If drDeb.Read Then txtDebito.Text = Format(CDbl(drDeb("VDeb")), "##0.00")
        txtDescricao.Text = "Totais do Dia " & dtpRegistro.Text
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
