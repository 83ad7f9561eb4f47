' Keeps a customer's receivable entries. It lists them, creates, edits, receives and deletes them,
' and prints them. ContasR_Load fills the lookup combo boxes and both grids. A double-click on a
' customer row starts a new entry with V_TipoGravacao = 1, and a double-click on a receivable row
' loads that entry for Alterar or Receber, which set V_TipoGravacao = 2. btnGravar_Click then
' inserts or updates according to that mode. A receipt also posts a bank entry and a balance
' change, and it can split the unpaid remainder into a new open entry. Printing either writes a
' text file and runs impre.bat, or draws pages through m_PrintDocument, with paginaAtual and
' wdados carrying the page number and the next grid row from one PrintPage call to the next.
Imports System
Imports System.IO.StreamReader
Imports System.IO
Imports System.Data.SqlClient

Public Class ContasR
    ''' <summary>
    ''' Page number drawn in the footer. btnRecibo_Click and BeginPrint reset it to 1, and each
    ''' PrintPage call raises it by one.
    ''' </summary>
    Dim paginaAtual As Integer = 1
    ''' <summary>
    ''' Index of the next dgvCr row to output, shared by the text report loop and PrintPage. It is
    ''' reset to 0 in the same places as paginaAtual, so each print starts from the first row.
    ''' </summary>
    Dim wdados As Integer = 0
    Dim wLinhas As Integer = 0
    ''' <summary>
    ''' Set to 1 for direct printing and 2 for preview. PrintPage starts its line counter at 0 or 3
    ''' from it, so preview rows begin three font lines lower.
    ''' </summary>
    Dim wtP As Integer = 0
    ''' <summary>
    ''' Set to 1 by dgvClientes_DoubleClick (insert with GravarCr) and to 2 by Alterar or Receber
    ''' (AlterarCr plus bank posting). It holds 0 until one of those handlers runs and is not reset
    ''' after saving.
    ''' </summary>
    Dim V_TipoGravacao As Integer
    ''' <summary>
    ''' Declared WithEvents so that the PrintPage and BeginPrint handlers attach to each new
    ''' PrintDocument assigned in btnRecibo_Click.
    ''' </summary>
    Dim WithEvents m_PrintDocument As Printing.PrintDocument
    Dim wValorExtenso As String

    ''' <summary>
    ''' Reloads dgvCr from ListaCr, filtered by the trimmed txtNome text. It passes Tipo "A" for
    ''' open entries, or "P" when ChkBaixada is checked. Any exception is caught and ignored, so the
    ''' formatting steps after a failing line are skipped.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim wTipo As String
            wTipo = "A"
            If ChkBaixada.Checked Then wTipo = "P"
            Dim objContas As New ClnContas
            With objContas
                .Tipo = wTipo
            End With
            dgvCr.DataSource = objContas.ListaCr(Trim(txtNome.Text)).Tables(0)
            ' The alternating row colour tells the open list (Silver) from the paid list
            ' (LightCyan).
            If ChkBaixada.Checked = False Then dgvCr.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver _
            Else dgvCr.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            dgvCr.Columns("Seq").Width = 50
            dgvCr.Columns("Tipo").Width = 70
            dgvCr.Columns("Documento").Width = 80
            dgvCr.Columns("Data").Width = 70
            dgvCr.Columns("Descricao").Width = 190
            dgvCr.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgvCr.Columns("Valor").Width = 80
            dgvCr.Columns("Recebido").DefaultCellStyle.Format = "C2"
            dgvCr.Columns("Recebido").Width = 80
            dgvCr.Columns("nome").Width = 240
            ' Alignment is set by position. Other handlers also read cells by index 0 to 7, with
            ' index 7 used as the key for ExcluirCr and PesqContasR, so the column order of
            ' ListaCr's result must stay fixed.
            With dgvCr.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCr.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCr.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCr.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvCr.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvCr.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the customer grid with ListaCli, using the same txtNome text untrimmed.
    ''' dgvClientes_DoubleClick reads column 4 as the customer code and column 0 as the name.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try
            Dim objUsuario As New clnClientes
            dgvClientes.DataSource = objUsuario.ListaCli(txtNome.Text).Tables(0)
            dgvClientes.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgvClientes.Columns("Nome").Width = 250
            dgvClientes.Columns("Bairro").Width = 250
            dgvClientes.Columns("Telefone").Width = 120
            dgvClientes.Columns("Email").Width = 120
            dgvClientes.Columns("Codigo").Width = 60
            With dgvClientes.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the combo boxes before the grids. Setting cmbTDoc.SelectedIndex raises
    ''' SelectedIndexChanged, which fills cmbPlanCta through cmbTDoc_TextChanged. The filtered
    ''' reload that follows then replaces that list, so only accounts with condicao "C" remain.
    ''' </summary>
    Private Sub ContasR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objPlanoContas As New ClnContas
        Dim rst As SqlDataReader
        Dim rst2 As SqlDataReader
        Dim rst3 As SqlDataReader
        Dim rst4 As SqlDataReader
        Dim objFilial As ClnFiliais
        Dim objBanco As ClnBancos

        Dim objPlanoCta As New ClnContas
        ' Called with the combo's current text, before the combo is cleared and refilled.
        rst3 = objPlanoCta.FiltroPlanCtaC(cmbTDoc.Text)
        cmbTDoc.Items.Clear()
        ' The blank first item is the "no group" choice. It keeps index 0 valid even when the
        ' query returns no rows.
        cmbTDoc.Items.Add("                     ")
        Do While rst3.Read()
            cmbTDoc.Items.Add(rst3("Grupo"))
        Loop
        rst3.Close()
        Try
            cmbTDoc.SelectedIndex = 0
        Catch ex As Exception
        End Try

        rst4 = objPlanoContas.FPlanCta(cmbTDoc.Text)
        cmbPlanCta.Items.Clear()
        ' The blank item is 21 spaces long, so the Substring(0, 20) in btnGravar_Click still works
        ' when it is selected. Trimmed, it is empty, which the cost-center check rejects.
        cmbPlanCta.Items.Add("                     ")
        Do While rst4.Read()
            ' Items are referencia followed by 14 spaces and Classificacao. btnGravar_Click reads
            ' back the first 20 characters.
            If rst4("condicao") = "C" Then cmbPlanCta.Items.Add(rst4("referencia") & "              " & rst4("Classificacao"))
        Loop
        rst4.Close()
        Try
            cmbPlanCta.SelectedIndex = 0
        Catch ex As Exception
        End Try

        cmbEmpresa.Items.Clear()
        objFilial = New ClnFiliais
        rst = objFilial.ListarFiliais("")
        Do While rst.Read()
            ' Items start with cod_fil. btnGravar_Click takes the first three characters and trims
            ' them as the company code, and dgvCr_DoubleClick1 rebuilds the same text to reselect
            ' a company.
            cmbEmpresa.Items.Add(rst("cod_fil") & "   " & rst("nomefantasia"))
        Loop
        rst.Close()
        ' This has no Try, unlike the selections above, so an empty branch list raises an
        ' exception here.
        cmbEmpresa.SelectedIndex = 0

        objBanco = New ClnBancos
        rst2 = objBanco.ListarBanco("")
        Do While rst2.Read()
            ' Items start with the bank codigo. btnGravar_Click takes the first two characters for
            ' the bank posting and the first three for PesqBanco.
            cmbBanco.Items.Add(rst2("codigo") & "  " & Trim(rst2("Conta")) & " - " & rst2("Banco"))
        Loop
        rst2.Close()
        CarregaGrid()
        CarregaGrid2()
    End Sub

    ''' <summary>
    ''' Nothing happens on the paid list. txtValRec stays disabled here, which is how
    ''' btnGravar_Click tells an edit from a receipt when checking the paid value.
    ''' </summary>
    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        If ChkBaixada.Checked = True Then
            Exit Sub
        Else
        End If
        dtpData.Enabled = True
        txtDescricao.Enabled = True
        txtValor.Enabled = True
        cmbTipoDoc.Enabled = True
        cmbEmpresa.Enabled = True
        btnGravar.Enabled = True
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        btnReceber.Enabled = False
        cmbPlanCta.Enabled = True
        dtpData.Focus()
        V_TipoGravacao = 2
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Dim Msg As Integer
        Try
            ' The prompt shows column 0 and uses column 3 as the caption. An exception anywhere in
            ' this block, such as having no current row, ends in the generic failure message.
            Msg = CStr(MessageBox.Show("Deseja excluir o registro? " & dgvCr.CurrentRow.Cells(0).Value, dgvCr.CurrentRow.Cells(3).Value, MessageBoxButtons.YesNo))
            ' CStr on a DialogResult yields its number.
            If Msg = DialogResult.Yes Then
                Dim objContas As New ClnContas
                ' Deletes by the key in column 7. A ClnAcerto record is then written with columns
                ' 0, 1, 2 and 4, the current time, Qtd 1 and the user name from the Login form.
                objContas.ExcluirCr(dgvCr.CurrentRow.Cells(7).Value)
                Dim objAcerto As New ClnAcerto
                With objAcerto
                    .Observacao = "Exc. Cta Receb: " & dgvCr.CurrentRow.Cells(0).Value & " " & dgvCr.CurrentRow.Cells(1).Value & " " & dgvCr.CurrentRow.Cells(2).Value & "  Vl. " & dgvCr.CurrentRow.Cells(4).Value
                    .Data = CStr(Date.Now)
                    .Qtd = CStr(1)
                    .Usuario = Login.UsernameTextBox.Text
                End With
                objAcerto.Gravar()
                MessageBox.Show("Registro excluído com sucesso", dgvCr.CurrentRow.Cells(2).Value, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' The grid is reloaded whether or not the user confirmed.
            CarregaGrid()
        Catch ex As Exception
            MessageBox.Show("Não foi possível realizar a Exclusão.")
        End Try
    End Sub

    ''' <summary>
    ''' Prepares a receipt for the entry loaded by dgvCr_DoubleClick1, which is the only handler
    ''' that enables this button. cmbBanco has no blank item, so index 0 selects the first bank, and
    ''' an empty bank list raises an exception.
    ''' </summary>
    Private Sub btnReceber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReceber.Click
        dtpRecebe.Value = Date.Now
        dtpRecebe.Enabled = True
        txtValRec.Enabled = True
        cmbBanco.Enabled = True
        cmbTDoc.Enabled = True
        cmbPlanCta.Enabled = True
        ' Starting at 0 makes btnGravar_Click refuse the receipt until a positive paid value is
        ' typed.
        txtValRec.Text = 0
        cmbBanco.SelectedIndex = 0
        cmbPlanCta.SelectedIndex = 0
        ' If the index changes, cmbTDoc_TextChanged refills cmbPlanCta without the condicao filter
        ' and selects its blank item again.
        cmbTDoc.SelectedIndex = 0
        btnGravar.Enabled = True
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        btnReceber.Enabled = False
        V_TipoGravacao = 2
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        ' New entries always send sequence 0.
        If V_TipoGravacao = 1 Then txtSequencia.Text = 0
        If txtDescricao.Text = "" Then
            MessageBox.Show("Digite uma Descricao")
            txtNome.Focus()
            Exit Sub
        End If

        ' Any mode other than 1, which includes both Alterar and Receber, needs a cost center.
        ' Receber, where the paid-value box is enabled, also needs a paid value above zero. The
        ' blank first item of cmbPlanCta trims to empty and is rejected here.
        If V_TipoGravacao <> 1 Then
            If Trim(cmbPlanCta.Text) = "" Then
                MessageBox.Show("Não foi informado o Plano de Contas")
                cmbPlanCta.Focus()
                Exit Sub
            End If
            If txtValRec.Enabled AndAlso Val(Replace(Replace(txtValRec.Text, ".", ""), ",", ".")) <= 0 Then
                MessageBox.Show("Informe o Valor Pago")
                txtValRec.Focus()
                Exit Sub
            End If
        End If

        ' Values typed as "1.234,56" lose the thousands point and turn the comma into a point,
        ' giving "1234.56". Val reads that as 1234.56 whatever the current culture is.
        Dim wValor As String
        Dim wValRec As String
        wValor = txtValor.Text
        wValRec = txtValRec.Text
        wValor = Replace(wValor, ".", "")
        wValor = Replace(wValor, ",", ".")
        wValRec = Replace(wValRec, ".", "")
        wValRec = Replace(wValRec, ",", ".")

        Dim wTipo As String
        wTipo = "A"
        ' A positive paid value marks the entry as paid ("P"). An edit without payment keeps it
        ' open ("A").
        If Val(wValRec) > 0 Then wTipo = "P"
        Dim objContas As New ClnContas
        With objContas
            .Data = dtpData.Text
            .Sequencia = txtSequencia.Text
            .Valor = wValor
            .Descricao = txtDescricao.Text
            .Codigo = Trim(txtCodigo.Text)
            .Controle = wTipo
            .Obs = ""
            .ValorPg = wValRec
            .DataPg = dtpRecebe.Text
            .Documento = txtDocumento.Text
            .TipoDoc = cmbTipoDoc.Text
            ' The company code is the first three characters of cmbEmpresa, trimmed. Text shorter
            ' than three characters raises an exception.
            .Empresa = Trim(cmbEmpresa.Text.Substring(0, 3))
            ' Items are referencia plus 14 spaces, so a referencia of up to 20 characters comes
            ' out padded with spaces. For example, "1.1.01" gives "1.1.01" followed by 14 spaces.
            ' The blank item gives 20 spaces.
            .Referencia = cmbPlanCta.Text.Substring(0, 20)
        End With
        ' Mode 1 inserts a new entry. Any other mode updates the existing one by its sequence.
        If V_TipoGravacao = 1 Then
            objContas.GravarCr()
        Else
            objContas.AlterarCr()
            ' A payment is also posted as a bank credit. The debit is 0, the month and year come
            ' from the receipt date and the bank is the first two characters of cmbBanco. A
            ' failure of GraLancFolhaCaixa is ignored, so the entry stays updated even if this
            ' posting is not written.
            If Val(wValRec) > 0 Then
                Dim objLancBanco As New ClnBancos
                With objLancBanco
                    .Registro = dtpRecebe.Text
                    .Credito = wValRec
                    .Debito = 0
                    .Descricao = cmbTipoDoc.Text & " " & txtDocumento.Text
                    .Nome = "Lanç. Cta a Receber"
                    .Fator = "x>"
                    .Usuario = Login.UsernameTextBox.Text
                    .Mes = CDate(dtpRecebe.Text).Month
                    .Ano = CDate(dtpRecebe.Text).Year
                    .Banco = cmbBanco.Text.Substring(0, 2)
                    .Unidade = Trim(cmbEmpresa.Text.Substring(0, 3))
                    .Tipo = "$"
                End With
                Try
                    objLancBanco.GraLancFolhaCaixa()
                Catch ex As Exception
                End Try
            End If

            ' Runs whenever cmbBanco has text, including in an edit. The bank codigo comes from
            ' the first row PesqBanco returns, or stays empty when there is none. AlterarSaldo is
            ' then called with the paid value.
            If cmbBanco.Text.Length > 0 Then
                Dim bnc As String = ""
                Dim fpg As SqlDataReader = New ClnBancos().PesqBanco(cmbBanco.Text.Substring(0, 3))
                If fpg.Read() Then
                    bnc = fpg("codigo")
                End If
                Dim objBanco As New ClnBancos
                With objBanco
                    .Saldo = wValRec
                    .Codigo = bnc
                End With
                objBanco.AlterarSaldo()
                ' A partial payment can leave the rest open. For example, a value of 100,00 with
                ' 60,00 paid gives wValor "100.00" and wValRec "60.00", so the remainder is 40.
                ' Converting the Double to a string uses the current culture, so 40.5 becomes
                ' "40,5" under a comma-decimal culture, and the two Replace calls turn it into
                ' "40.5".
                If Val(wValRec) > 0 And Val(wValor) > Val(wValRec) Then
                    Dim Msg As Integer
                    Try
                        Msg = CStr(MessageBox.Show("A Diferença ficará em aberto? " & dgvCr.CurrentRow.Cells(2).Value, txtValRec.Text, MessageBoxButtons.YesNo))
                        If Msg = DialogResult.Yes Then
                            Dim wRec As String
                            wRec = Val(wValor) - Val(wValRec)
                            wRec = Replace(wRec, ".", "")
                            wRec = Replace(wRec, ",", ".")
                            Dim objContas2 As New ClnContas
                            ' The remainder is inserted as a new open entry, with ValorPg 0 and
                            ' the same sequence text, description, document and company.
                            With objContas2
                                .Data = dtpData.Text
                                .Sequencia = txtSequencia.Text
                                .Valor = wRec
                                .Descricao = txtDescricao.Text
                                .Codigo = Trim(txtCodigo.Text)
                                .Controle = "A"
                                .Obs = ""
                                .ValorPg = 0
                                .DataPg = dtpRecebe.Text
                                .Documento = txtDocumento.Text
                                .TipoDoc = cmbTipoDoc.Text
                                .Empresa = Trim(cmbEmpresa.Text.Substring(0, 3))
                            End With
                            objContas2.GravarCr()
                        End If
                        CarregaGrid()
                    Catch ex As Exception
                        MessageBox.Show("Ocorreu um erro, Efetuar o lançamento do saldo Residual manualmente..")
                    End Try
                End If
            End If
        End If

        ' Returns the form to browsing state and reloads both grids so that the change shows.
        ' V_TipoGravacao keeps its value, but btnGravar is disabled until a mode handler runs
        ' again.
        dgvCr.Enabled = True
        dtpData.Enabled = False
        txtCodigo.Enabled = False
        txtDescricao.Enabled = False
        txtValor.Enabled = False
        txtValRec.Enabled = False
        dtpRecebe.Enabled = False
        cmbBanco.Enabled = False
        cmbTipoDoc.Enabled = False
        cmbEmpresa.Enabled = False
        txtDocumento.Enabled = False
        cmbPlanCta.Enabled = False
        cmbTDoc.Enabled = False
        btnGravar.Enabled = False
        btnExcluir.Enabled = True
        btnAlterar.Enabled = True
        CarregaGrid()
        CarregaGrid2()
    End Sub

    ''' <summary>
    ''' Enter moves focus to btnGravar. A typed "." becomes ",", so the comma is the only decimal
    ''' mark. A second comma, or any key other than a digit, backspace or comma, has its character
    ''' cleared so nothing is added.
    ''' </summary>
    Private Sub txtValor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValor.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            btnGravar.Focus()
        End If
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = "," And InStr(txtValor.Text, ",") <> 0 Then
            e.KeyChar = ""
        ElseIf (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> Chr(8) And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If

    End Sub

    ''' <summary>
    ''' Same input rules as txtValor, except that Enter does not move focus.
    ''' </summary>
    Private Sub txtValRec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValRec.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
        End If
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = "," And InStr(txtValRec.Text, ",") <> 0 Then
            e.KeyChar = ""
        ElseIf (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> Chr(8) And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If

    End Sub

    ''' <summary>
    ''' The first prompt chooses printing or preview. On Yes, the second prompt picks either a plain
    ''' text report for a dot-matrix printer or a direct print through m_PrintDocument. On No, the
    ''' page setup dialog and then the preview are shown.
    ''' </summary>
    Private Sub btnRecibo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecibo.Click
        paginaAtual = 1
        wdados = 0
        Dim Msg As Integer
        If ChkBaixada.Checked = True Then
            Msg = CStr(MessageBox.Show("Deseja Imprimir? ", "Contas Recebidas", MessageBoxButtons.YesNo))
        Else
            Msg = CStr(MessageBox.Show("Deseja Imprimir? ", "Contas a Receber", MessageBoxButtons.YesNo))
        End If
        If Msg = DialogResult.Yes Then
            Dim Msg2 As Integer
            Msg2 = CStr(MessageBox.Show("Emitir em Impressora Matricial? ", "Impressora", MessageBoxButtons.YesNo))
            If Msg2 = DialogResult.Yes Then
                Dim saveDialog As New SaveFileDialog
                Dim s1 As String = ""
                ' The report is written to Texto.txt in the folder held in Login.wLocalImp, and
                ' impre.bat is started afterwards. What the batch file does lies outside this
                ' code.
                Dim arquivoEmpresa As New System.IO.StreamWriter(Login.wLocalImp & "\" & "Texto.txt")
                Dim texto As String
                Dim descricoes As String = " "
                Dim quebraP As Integer = 0
                s1 &= "------------------------------------------" & vbCrLf
                s1 &= Login.wEmpreNome & vbCrLf
                s1 &= Login.wEmpEnder & vbCrLf
                s1 &= "------------------------------------------" & vbCrLf
                s1 &= Chr(14) & " Demonstrativo de Contas" & vbCrLf
                s1 &= "------------------------------------------" & vbCrLf
                s1 &= " Data   Descricao        Valor" & vbCrLf
                s1 &= "                                 Documento" & vbCrLf
                s1 &= "------------------------------------------" & vbCrLf
                ' Walks every grid row from wdados. The value comes from column 5 on the paid list
                ' and from column 4 otherwise.
                Do While wdados <= dgvCr.RowCount - 1
                    texto = dgvCr.Rows(wdados).Cells(2).Value
                    Dim Valor As String
                    If ChkBaixada.Checked = True Then
                        Valor = dgvCr.Rows(wdados).Cells(5).Value
                    Else
                        Valor = dgvCr.Rows(wdados).Cells(4).Value
                    End If
                    Dim data As String = dgvCr.Rows(wdados).Cells(1).Value
                    Dim desc As String = dgvCr.Rows(wdados).Cells(3).Value
                    If desc.Length > 20 Then desc = desc.Substring(0, 20)
                    ' Prints column 2 as a heading whenever it differs from the previous row's.
                    ' descricoes starts as a single space, so the first row gets a heading. Rows
                    ' are grouped only as far as the grid order keeps equal values together.
                    If texto <> descricoes Then
                        descricoes = texto
                        s1 &= texto & vbCrLf
                        s1 &= "----------" & vbCrLf
                    End If
                    ' Padding with spaces and cutting at 20 characters gives a fixed-width column.
                    ' For example, "Aluguel" becomes "Aluguel" plus 13 spaces, and longer
                    ' descriptions were already cut to 20 above.
                    s1 &= (desc & "                              ").Substring(0, 20) & " -> " & FormatCurrency(CDbl(Valor), 2) & vbCrLf
                    s1 &= "                             " & data & vbCrLf
                    wdados = wdados + 1
                Loop
                s1 &= "------------------------------------------" & vbCrLf
                s1 &= " " & vbCrLf
                s1 &= " " & vbCrLf
                s1 &= "        " & DateTime.Now.ToString & vbCrLf
                s1 &= "Impresso por: " & Trim(Login.UsernameTextBox.Text) & vbCrLf
                s1 &= "Exemplo Sistemas Comerciais" & vbCrLf
                s1 &= " " & vbCrLf
                s1 &= " " & vbCrLf
                s1 &= " " & vbCrLf
                s1 &= " " & vbCrLf
                s1 &= " " & vbCrLf
                s1 &= " " & vbCrLf
                s1 &= " " & vbCrLf
                s1 &= " " & vbCrLf
                s1 &= "------------------------------------------" & vbCrLf
                ' The text is uppercased, then six accented capitals are replaced with plain
                ' letters. Other accented letters stay as they are.
                s1 = Replace(s1.ToUpper(), "Ç", "C")
                s1 = Replace(s1.ToUpper(), "Ã", "A")
                s1 = Replace(s1.ToUpper(), "Õ", "O")
                s1 = Replace(s1.ToUpper(), "Ó", "O")
                s1 = Replace(s1.ToUpper(), "É", "E")
                s1 = Replace(s1.ToUpper(), "Í", "I")
                arquivoEmpresa.Write(s1)
                arquivoEmpresa.Close()
                Shell("impre.bat", AppWinStyle.MinimizedFocus)
                If File.Exists(Application.StartupPath & "\" & "texto.txt") Then
                End If
            Else
                wtP = 1
                ' A new PrintDocument is created on each run. Print() raises BeginPrint once and
                ' then PrintPage until HasMorePages is False.
                m_PrintDocument = New System.Drawing.Printing.PrintDocument
                PrintPreviewDialog1.Text = "Vizualizando Impressão"
                m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
                PrintPreviewDialog1.Document = m_PrintDocument
                PageSetupDialog1.Document = m_PrintDocument
                PageSetupDialog1.PageSettings.Landscape = True
                m_PrintDocument.Print()
            End If
        Else
            ' The preview renders pages by running BeginPrint and PrintPage. Printing from the
            ' preview runs them again, and BeginPrint resets the counters before each run.
            wtP = 2
            m_PrintDocument = New System.Drawing.Printing.PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument
            PageSetupDialog1.Document = m_PrintDocument
            PageSetupDialog1.PageSettings.Landscape = True
            PageSetupDialog1.ShowDialog()
            PrintPreviewDialog1.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Draws one page: the header, the column titles, then as many grid rows from wdados as fit.
    ''' xpos counts font lines and rises by 2 per row, and each row is placed at topo plus xpos
    ''' times the font height. For example, with a margin height of 900 and a font height of 12.5,
    ''' linhas is 72 - 10 = 62. Starting at xpos 1, rows sit at 1, 3, up to 61, so 31 rows fit.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        Dim totlinhas As Integer
        Dim linhas As Single = 0
        Dim esquerda As Single
        Dim topo As Single
        Dim direita As Single
        Dim fundo As Single
        Dim ypos As Single = 0
        Dim lin As Integer = 0
        Dim xpos As Integer = 0
        'pontos golden
        esquerda = e.MarginBounds.Left
        ' Rows start 100 units below the top margin, under the header and column titles drawn at
        ' fixed positions.
        topo = e.MarginBounds.Top + 100
        direita = e.MarginBounds.Right
        fundo = e.MarginBounds.Bottom

        Dim myPen As Pen = New Pen(Drawing.Color.Black, 1)

        ' The left edge is fixed at 40, whatever the page margins are.
        esquerda = 40

        Dim Data As String
        Dim Tipo As String
        Dim documento As String
        Dim descricao As String
        Dim Valor As String
        Dim cli As String = CStr(0)
        Dim refer As String = ""

        Dim Printfont As Font = New Font("Arial", 9, FontStyle.Bold)
        Dim Printfont3 As Font = New Font("Verdana", 15, FontStyle.Bold)
        Dim Printfont2 As Font = New Font("Verdana", 12, FontStyle.Bold)
        Dim fonte As Font = New Font("Arial", 7)
        Dim fonte9 As Font = New Font("Verdana", 8)

        If wtP = 2 Then
            xpos = 3
        Else
            xpos = 0
        End If
        totlinhas = 0
        If ChkBaixada.Checked = True Then
            e.Graphics.DrawString("CONTAS RECEBIDAS", Printfont, Brushes.Black, esquerda + 670, 25, New StringFormat)
        Else
            e.Graphics.DrawString("CONTAS A RECEBER", Printfont, Brushes.Black, esquerda + 670, 25, New StringFormat)
        End If
        e.Graphics.DrawString(Login.wEmpreNome, Printfont2, Brushes.Black, esquerda + 200, 25, New StringFormat)
        e.Graphics.DrawString(Login.wEmpEnder, fonte9, Brushes.Black, esquerda + 200, 45, New StringFormat)
        e.Graphics.DrawString(CStr(Date.Now), fonte9, Brushes.Brown, esquerda + 560, 120, New StringFormat)
        e.Graphics.DrawString("", fonte9, Brushes.Brown, esquerda + 170, 85, New StringFormat)

        e.Graphics.DrawLine(myPen, esquerda, 160, direita, 160)

        e.Graphics.DrawString("Data", Printfont, Brushes.Black, esquerda + 10, 170, New StringFormat)
        e.Graphics.DrawString("Tipo", Printfont, Brushes.Black, esquerda + 70, 170, New StringFormat)
        e.Graphics.DrawString("Documento", Printfont, Brushes.Black, esquerda + 150, 170, New StringFormat)
        e.Graphics.DrawString("Descrição", Printfont, Brushes.Black, esquerda + 250, 170, New StringFormat)
        If ChkBaixada.Checked = False Then
            e.Graphics.DrawString("Valor", Printfont, Brushes.Black, esquerda + 710, 170, New StringFormat)
        Else
            e.Graphics.DrawString("Pago", Printfont, Brushes.Black, esquerda + 710, 170, New StringFormat)
        End If
        e.Graphics.DrawString("Cliente", Printfont, Brushes.Black, esquerda + 800, 170, New StringFormat)

        ypos = 90
        linhas = e.MarginBounds.Height / fonte9.GetHeight(e.Graphics) - 10
        xpos = xpos + 1
        ' Stops at the page limit or the last row. wdados is left on the next row, so the
        ' following PrintPage call continues from there.
        Do While xpos < linhas AndAlso wdados <= dgvCr.RowCount - 1
            totlinhas = totlinhas + 1
            Data = dgvCr.Rows(wdados).Cells(0).Value
            Tipo = dgvCr.Rows(wdados).Cells(1).Value
            documento = dgvCr.Rows(wdados).Cells(2).Value
            descricao = dgvCr.Rows(wdados).Cells(3).Value
            If ChkBaixada.Checked = True Then
                Valor = dgvCr.Rows(wdados).Cells(5).Value
            Else
                Valor = dgvCr.Rows(wdados).Cells(4).Value
            End If
            cli = dgvCr.Rows(wdados).Cells(6).Value
            ypos = topo + (xpos * fonte9.GetHeight(e.Graphics))
            ' Column 2 is converted with CDate and shown as dd/MM/yyyy only when it changes. refer
            ' is local, so the first row on each page always shows it. A value that is not a date
            ' raises an exception.
            If documento <> refer Then
                e.Graphics.DrawString(Trim(Format(CDate(documento), "dd/MM/yyyy")), fonte, Brushes.Black, esquerda + 10, ypos, New StringFormat)
                refer = documento
            End If
            e.Graphics.DrawString(Data, fonte, Brushes.Black, esquerda + 70, ypos, New StringFormat)
            e.Graphics.DrawString(Tipo, fonte, Brushes.Black, esquerda + 160, ypos, New StringFormat)
            e.Graphics.DrawString(descricao, fonte, Brushes.Black, esquerda + 250, ypos, New StringFormat)
            e.Graphics.DrawString(FormatCurrency(CDbl(Valor)), fonte, Brushes.Black, esquerda + 710, ypos, New StringFormat)
            e.Graphics.DrawString(cli, fonte, Brushes.Black, esquerda + 800, ypos, New StringFormat)
            xpos = xpos + 1
            ' The separator is drawn 20 units below the row. The next row's position is
            ' recalculated from xpos, not from ypos.
            ypos = ypos + 20
            e.Graphics.DrawLine(myPen, esquerda, ypos, direita, ypos)
            xpos = xpos + 1
            wdados = wdados + 1
        Loop
        ypos = ypos + 20
        e.Graphics.DrawLine(myPen, esquerda, ypos, direita, ypos)
        e.Graphics.DrawLine(myPen, direita, 160, direita, ypos)
        e.Graphics.DrawLine(myPen, esquerda, 160, esquerda, ypos)
        ypos = topo + (xpos * fonte9.GetHeight(e.Graphics))

        ypos = ypos + 20
        xpos = xpos + 1
        e.Graphics.DrawImage(My.Resources.SU_Logo, 30, 20, 160, 60)

        ' The footer line, text and page number are drawn on the bottom margin.
        e.Graphics.DrawLine(myPen, esquerda, fundo, direita, fundo)
        e.Graphics.DrawString("Exemplo Sistemas Comerciais", fonte, Brushes.Black, esquerda, fundo, New StringFormat)
        xpos = xpos + CInt(fonte9.GetHeight(e.Graphics))
        xpos = xpos + 1
        e.Graphics.DrawString("Pg : " & CStr(paginaAtual), fonte, Brushes.Black, direita - 50, fundo, New StringFormat)
        paginaAtual = paginaAtual + 1
        ' More pages are requested while grid rows remain. paginaAtual has already been advanced
        ' for the next page.
        If wdados >= dgvCr.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
    End Sub

    ''' <summary>
    ''' Resets the counters at the start of each print or preview run, so every run starts at page 1
    ''' and row 0.
    ''' </summary>
    Private Sub m_PrintDocument_BeginPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs) Handles m_PrintDocument.BeginPrint
        paginaAtual = 1
        wdados = 0
    End Sub

    ''' <summary>
    ''' Switching between the open and paid lists reloads only dgvCr.
    ''' </summary>
    Private Sub ChkBaixada_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBaixada.CheckedChanged
        CarregaGrid()
    End Sub

    ''' <summary>
    ''' Every change to the name reloads both grids, so each keystroke runs both queries.
    ''' </summary>
    Private Sub txtNome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged
        CarregaGrid()
        CarregaGrid2()
    End Sub

    ''' <summary>
    ''' Digits pass through. Any other key, including Enter and backspace, is swallowed and moves
    ''' focus to the next control with TAB.
    ''' </summary>
    Private Sub cmbTipoDoc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTipoDoc.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the next control, and all other keys pass through.
    ''' </summary>
    Private Sub txtDocumento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDocumento.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Same rule as cmbTipoDoc: only digits are typed, and any other key tabs away.
    ''' </summary>
    Private Sub dtpData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpData.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Same digits-only rule, with any other key moving to the next control.
    ''' </summary>
    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the next control, and all other keys pass through.
    ''' </summary>
    Private Sub txtDescricao_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescricao.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtObs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Same digits-only rule as dtpData, with any other key tabbing away.
    ''' </summary>
    Private Sub dtpRecebe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpRecebe.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub cmbForma_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
            btnGravar.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Starts a new entry for the selected customer. The code comes from column 4 and the name from
    ''' column 0. dgvCr is disabled so that no receivable row can be loaded during the entry. An
    ''' empty cmbTipoDoc list raises an exception at its SelectedIndex.
    ''' </summary>
    Private Sub dgvClientes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvClientes.DoubleClick
        dgvCr.Enabled = False
        dtpData.Enabled = True
        txtDescricao.Enabled = True
        txtValor.Enabled = True
        txtDocumento.Enabled = True
        cmbTipoDoc.Enabled = True
        cmbEmpresa.Enabled = True
        txtValor.Text = 0
        txtCodigo.Text = dgvClientes.CurrentRow.Cells(4).Value
        Label11.Text = dgvClientes.CurrentRow.Cells(0).Value
        txtDocumento.Text = 0
        txtDescricao.Clear()
        txtValRec.Text = 0
        cmbTipoDoc.SelectedIndex = 0
        cmbPlanCta.SelectedIndex = 0
        btnGravar.Enabled = True
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        btnReceber.Enabled = False
        cmbTipoDoc.Focus()
        V_TipoGravacao = 1
    End Sub

    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        dtpData.Enabled = False
        txtDescricao.Enabled = False
        txtValor.Enabled = False
        txtDocumento.Enabled = False
        cmbTipoDoc.Enabled = False
        btnGravar.Enabled = False
    End Sub

    ''' <summary>
    ''' A single click disables Receber and Alterar. Only a double-click, which loads the row's
    ''' controle, can enable them again.
    ''' </summary>
    Private Sub dgvCr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvCr.Click
        btnReceber.Enabled = False
        btnAlterar.Enabled = False

    End Sub

    ''' <summary>
    ''' Loads the entry whose key is in column 7 into the edit fields. The unidade read sits in a
    ''' Try, so a missing row or column leaves bq empty. Alterar and Receber are enabled only when
    ''' controle is "A", and Excluir is always enabled.
    ''' </summary>
    Private Sub dgvCr_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvCr.DoubleClick
        Dim bq As String = ""
        Dim ct As String = ""
        Dim objCTR As New ClnContas
        Dim rst As SqlDataReader
        rst = objCTR.PesqContasR(dgvCr.CurrentRow.Cells(7).Value)
        If rst.Read() Then
            dtpData.Text = rst("data")
            txtValor.Text = rst("valor")
            txtSequencia.Text = rst("sequencia")
            txtCodigo.Text = rst("codigo")
            txtDescricao.Text = rst("descricao")
            dtpRecebe.Text = rst("datapgto")
            txtValRec.Text = rst("valorpgto")
            cmbTipoDoc.Text = rst("tipodoc")
            ct = rst("controle")
            txtDocumento.Text = rst("documento")
        End If
        Try
            bq = rst("unidade")
        Catch ex As Exception
        End Try

        Dim objClientes As New clnClientes
        Dim rst2 As SqlDataReader
        ' Shows the customer name for the loaded code.
        rst2 = objClientes.ListarUsuario(txtCodigo.Text)
        If rst2.Read() Then
            Label11.Text = rst2("nome")
        End If


        If ct = "A" Then
            btnAlterar.Enabled = True
            btnReceber.Enabled = True
        Else
            btnReceber.Enabled = False
        End If
        btnExcluir.Enabled = True

        Dim objFiliais As New ClnFiliais
        Dim rst3 As SqlDataReader
        ' Reselects the company by rebuilding the item text in Load's format. If several rows come
        ' back, the last one wins.
        rst3 = objFiliais.ListarUsuario(bq)
        Do While rst3.Read()
            cmbEmpresa.Text = rst3("cod_fil") & "   " & rst3("nomefantasia")
        Loop
    End Sub

    ''' <summary>
    ''' Refills cmbPlanCta with the accounts of the chosen group, without the condicao "C" filter
    ''' used in Load, and selects the blank first item.
    ''' </summary>
    Private Sub cmbTDoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTDoc.SelectedIndexChanged
        Dim objPlanoContas As New ClnContas
        Dim rst4 As SqlDataReader
        rst4 = objPlanoContas.FPlanCta(cmbTDoc.Text)
        cmbPlanCta.Items.Clear()
        cmbPlanCta.Items.Add("                     ")
        Do While rst4.Read()
            cmbPlanCta.Items.Add(rst4("referencia") & "              " & rst4("Classificacao"))
        Loop
        rst4.Close()
        Try
            cmbPlanCta.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Puts every edit control back to read-only and restores the browse buttons.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        dgvCr.Enabled = True
        dtpData.Enabled = False
        txtCodigo.Enabled = False
        txtDescricao.Enabled = False
        txtValor.Enabled = False
        cmbPlanCta.Enabled = False
        cmbTDoc.Enabled = False
        txtValRec.Enabled = False
        dtpRecebe.Enabled = False
        cmbBanco.Enabled = False
        cmbTipoDoc.Enabled = False
        cmbEmpresa.Enabled = False
        txtDocumento.Enabled = False
        btnGravar.Enabled = False
        btnExcluir.Enabled = True
        btnAlterar.Enabled = True

        Dim bq As String = ""
        Dim ct As String = ""
        Dim objCTR As New ClnContas
        Dim rst As SqlDataReader
        ' Cancel discards edits by reloading the current grid row from the database, when a row is
        ' current.
        If dgvCr.CurrentRow Is Nothing Then Exit Sub
        rst = objCTR.PesqContasR(dgvCr.CurrentRow.Cells(7).Value)
        If rst.Read() Then
            dtpData.Text = rst("data")
            txtValor.Text = rst("valor")
            txtSequencia.Text = rst("sequencia")
            txtCodigo.Text = rst("codigo")
            txtDescricao.Text = rst("descricao")
            dtpRecebe.Text = rst("datapgto")
            txtValRec.Text = rst("valorpgto")
            cmbTipoDoc.Text = rst("tipodoc")
            ct = rst("controle")
            txtDocumento.Text = rst("documento")
        End If
        Try
            bq = rst("unidade")
        Catch ex As Exception
        End Try

        Dim objClientes As New clnClientes
        Dim rst2 As SqlDataReader
        rst2 = objClientes.ListarUsuario(txtCodigo.Text)
        If rst2.Read() Then
            Label11.Text = rst2("nome")
        End If

    End Sub

    ''' <summary>
    ''' Writes four command lines one after another to ENT.Txt in the folder held in
    ''' Login.wLocalACBr. Each writer opens with append set to False, so the file holds only the
    ''' latest command. The message boxes between the writes hold back the next write until the user
    ''' clicks OK.
    ''' </summary>
    Private Sub btnGerarBoleto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGerarBoleto.Click

        Dim LimpaLista As New System.IO.StreamWriter(Login.wLocalACBr & "\" & "ENT.Txt", False)
        LimpaLista.WriteLine("BOLETO.LimparLista")
        LimpaLista.Close()
        MessageBox.Show("Limpando Lista de Boletos")

        Dim Configura_Boleto As New System.IO.StreamWriter(Login.wLocalACBr & "\" & "ENT.Txt", False)
        ' The configuration and title files are taken from the application's startup folder.
        Configura_Boleto.WriteLine("BOLETO.ConfigurarDados(" & Application.StartupPath & "\" & "cedente.ini)")
        Configura_Boleto.Close()
        MessageBox.Show("Configurando Boletos")

        Dim GerarBoleto As New System.IO.StreamWriter(Login.wLocalACBr & "\" & "ENT.Txt", False)
        GerarBoleto.WriteLine("BOLETO.IncluirTitulos(" & Application.StartupPath & "\" & "titulos.ini" & ",I)")
        GerarBoleto.Close()
        MessageBox.Show("Gerando Boletos")

        Dim ImprimeBoleto As New System.IO.StreamWriter(Login.wLocalACBr & "\" & "ENT.Txt", False)
        ImprimeBoleto.WriteLine("BOLETO.Imprimir")
        ImprimeBoleto.Close()

    End Sub

End Class
