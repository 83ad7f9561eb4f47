' Manages bills to pay: dgvCp lists open ("A") or paid ("P") bills filtered by name and date
' range, and dgvFornecedor lists suppliers filtered by the same name box. A double-click on a
' supplier starts a new bill, and Alterar or Receber on a loaded bill starts an edit or a payment.
' The shared V_TipoGravacao flag then tells btnGravar whether to insert or update through
' ClnContas. On a payment it also debits the bank, withdraws the balance and can open a new bill
' for any unpaid remainder. Reports are either written to a text file and handed to impre.bat, or
' drawn page by page through a PrintDocument whose handlers share the wdados row cursor and the
' paginaAtual page counter with btnRelatorio_Click.
Imports System.Drawing.Printing

Public Class ContasP
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Page number shown in each printed page footer; reset to 1 before every report and in
    ''' BeginPrint, and incremented after each page is drawn.
    ''' </summary>
    Dim paginaAtual As Integer = 1
    ''' <summary>
    ''' Index of the next dgvCp row to print; it survives between PrintPage calls so each page
    ''' continues where the previous one stopped, and it is reset to 0 before each report and in
    ''' BeginPrint.
    ''' </summary>
    Dim wdados As Integer = 0
    Dim wLinhas As Integer = 0
    ''' <summary>
    ''' Print mode: 1 when printing directly, 2 when showing the preview; PrintPage starts its line
    ''' counter at 3 for mode 2 and at 0 otherwise.
    ''' </summary>
    Dim wtP As Integer = 0
    ''' <summary>
    ''' Declared WithEvents so the BeginPrint and PrintPage handlers attach to every new
    ''' PrintDocument assigned here.
    ''' </summary>
    Dim WithEvents m_PrintDocument As PrintDocument
    ''' <summary>
    ''' 1 after a supplier double-click (new bill), 2 after Alterar or Receber (update); btnGravar
    ''' calls GravarPg only for 1, so the initial value 0 is handled like an update.
    ''' </summary>
    Dim V_TipoGravacao As Integer
    Dim wValorExtenso As String

    ''' <summary>
    ''' Reloads dgvCp from ClnContas.ListaPg with the status, the date range taken from the pickers'
    ''' text and the trimmed name filter, then sizes and aligns the columns; any exception is caught
    ''' and ignored, so the grid keeps whatever it showed before.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            ' Open bills by default; the paid listing is used when ChkBaixada is checked.
            Dim wcPagar As String = "A"
            If ChkBaixada.Checked = True Then
                wcPagar = "P"
            End If
            Dim Cor_Row As Color
            Dim clConta As New ClnContas
            With clConta
                .Tipo = wcPagar
                .DataIni = dtpDataIni.Text
                .DataFin = dtpDataFin.Text
            End With
            ' Binds the first table of the returned DataSet; the column names used below must
            ' exist in that result, or the remaining formatting is skipped by the Catch.
            dgvCp.DataSource = clConta.ListaPg(Trim(txtNome.Text)).Tables(0)
            ' The alternating row colour distinguishes the open listing from the paid one.
            If ChkBaixada.Checked = False Then
                dgvCp.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.Silver
            Else
                dgvCp.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.LightCyan
            End If
            dgvCp.Columns("Seq").Width = 50
            dgvCp.Columns("Tipo").Width = 70
            dgvCp.Columns("Documento").Width = 80
            dgvCp.Columns("Data").Width = 70
            dgvCp.Columns("Descricao").Width = 190

            dgvCp.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgvCp.Columns("Valor").Width = 80
            dgvCp.Columns("Recebido").DefaultCellStyle.Format = "C2"
            dgvCp.Columns("Recebido").Width = 80
            dgvCp.Columns("razao").Width = 240
            ' Alignment is set by column index, so it depends on the column order of the query
            ' result; elsewhere cell 7 is read as the bill key, cell 4 as the value and cell 5 as
            ' the paid value.
            With dgvCp.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCp.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCp.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvCp.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvCp.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvCp.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the supplier grid with the untrimmed name filter; cell 0 is later read as the
    ''' supplier code and cell 1 as the name shown in Label11.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try
            Dim Cor_Row As Color
            Dim clnFornec As New clnFornecedor
            dgvFornecedor.DataSource = clnFornec.ListaFornec(txtNome.Text).Tables(0)
            dgvFornecedor.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.Silver
            dgvFornecedor.Columns("razao").Width = 260
            dgvFornecedor.Columns("nomefantasia").Width = 250
            dgvFornecedor.Columns("telefone").Width = 120
            dgvFornecedor.Columns("cnpj").Width = 120
            dgvFornecedor.Columns("cod_for").Width = 60
            With dgvFornecedor.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvFornecedor.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvFornecedor.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the lookup combos before loading the grids, because btnGravar and the payment flow
    ''' read fixed-width prefixes of their item texts; setting the date pickers also raises
    ''' ValueChanged, so dgvCp is loaded more than once during Load.
    ''' </summary>
    Private Sub ContasP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsPlano As New ClnContas
        Dim drPlan As SqlClient.SqlDataReader

        Dim clsPlanoD As New ClnContas
        Dim drPland As SqlClient.SqlDataReader
        ' Called with whatever text cmbTDoc holds before it is filled.
        drPland = clsPlanoD.FiltroPlanCtaD(cmbTDoc.Text)
        cmbTDoc.Items.Clear()
        ' A blank first item acts as the "no choice" entry that the reset paths select with index
        ' 0.
        cmbTDoc.Items.Add("                     ")
        While drPland.Read()
            cmbTDoc.Items.Add(drPland.Item("Grupo"))
        End While
        Try
            ' Selecting index 0 raises SelectedIndexChanged, which fills cmbPlanCta without the
            ' condition filter; the filtered reload just below replaces that list.
            cmbTDoc.SelectedIndex = 0
        Catch ex As Exception
        End Try

        drPlan = clsPlano.FPlanCta(cmbTDoc.Text)
        cmbPlanCta.Items.Clear()
        cmbPlanCta.Items.Add("                     ")
        While drPlan.Read()
            ' Only plan accounts whose condicao is "D" are offered here, unlike the reload done
            ' when cmbTDoc changes.
            If drPlan.Item("condicao") = "D" Then
                ' The item starts with referencia, and btnGravar takes the first 20 characters as
                ' the account reference, so every item must be at least 20 characters long.
                cmbPlanCta.Items.Add(drPlan.Item("referencia") & "              " & drPlan.Item("Classificacao"))
            End If
        End While
        Try
            cmbPlanCta.SelectedIndex = 0
        Catch ex As Exception
        End Try

        Dim drEmpre As SqlClient.SqlDataReader
        cmbEmpresa.Items.Clear()
        Dim ClsEmpre As New ClnFiliais

        drEmpre = ClsEmpre.ListarFiliais("")
        While drEmpre.Read()
            ' btnGravar takes the first 3 characters, trimmed, as the company code; for example
            ' "01   Shop" gives "01 " and then "01".
            cmbEmpresa.Items.Add(drEmpre.Item("cod_fil") & "   " & drEmpre.Item("nomefantasia"))
        End While
        ' Needs at least one branch row; an empty list makes this assignment throw, and it is not
        ' inside a Try.
        cmbEmpresa.SelectedIndex = 0

        Dim drBanco As SqlClient.SqlDataReader
        Dim clbanco As New ClnBancos
        drBanco = clbanco.ListarBanco("")
        While drBanco.Read()
            ' btnGravar uses the first 2 characters of this text as the bank for the movement and
            ' the first 3 to look the bank up, so the codigo prefix must fit those widths.
            cmbBanco.Items.Add(drBanco.Item("codigo") & "  " & Trim(drBanco.Item("Conta")) & " - " & drBanco.Item("Banco"))
        End While

        ' The range starts 7 days before today and ends 30 days after that start, which is 23 days
        ' after today; each assignment raises ValueChanged and reloads dgvCp.
        dtpDataIni.Value = dtpDataIni.Value.Date.AddDays(-7)
        dtpDataFin.Value = dtpDataIni.Value.Date.AddDays(+30)
        Call CarregaGrid()
        Call CarregaGrid2()
    End Sub

    ''' <summary>
    ''' Allowed only for the open listing; it enables the bill fields but not txtValRec, so
    ''' btnGravar skips the paid-value check and saves the edit with whatever paid value is loaded.
    ''' </summary>
    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        If ChkBaixada.Checked = False Then 'Contas a receber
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
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, deletes the bill by its cell 7 key and writes an audit entry through
    ''' ClnAcerto; any exception, including having no current row, shows the generic failure
    ''' message.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Try
            Dim rint As Integer
            rint = MessageBox.Show("Deseja excluir o registro? " & dgvCp.CurrentRow.Cells(0).Value, dgvCp.CurrentRow.Cells(3).Value, MessageBoxButtons.YesNo)
            If rint = DialogResult.Yes Then
                Dim clconta As New ClnContas
                clconta.ExcluirPg(dgvCp.CurrentRow.Cells(7).Value)
                Dim clacerto As New ClnAcerto
                With clacerto
                    ' Built from the still-selected row before the grid is reloaded, so the entry
                    ' describes the bill that was removed.
                    .Observacao = "Exc. Cta Pagar: " & dgvCp.CurrentRow.Cells(0).Value & " " & dgvCp.CurrentRow.Cells(1).Value & " " & dgvCp.CurrentRow.Cells(2).Value & "  Vl. " & dgvCp.CurrentRow.Cells(4).Value
                    .Data = Date.Now
                    .Qtd = 1
                    ' The user name is read from the Login form's text box.
                    .Usuario = Login.UsernameTextBox.Text
                End With
                clacerto.Gravar()
                MessageBox.Show("Registro excluído com sucesso", dgvCp.CurrentRow.Cells(2).Value, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' The grid is reloaded whether or not the user confirmed.
            Call CarregaGrid()
        Catch ex As Exception
            MessageBox.Show("Não foi possível realizar a Exclusão.")
        End Try
    End Sub

    ''' <summary>
    ''' Arms a payment on the loaded bill: it enables the payment fields, resets them and sets
    ''' update mode, so the next save runs the bank movement.
    ''' </summary>
    Private Sub btnReceber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReceber.Click
        dtpRecebe.Value = Date.Now
        dtpRecebe.Enabled = True
        txtValRec.Enabled = True
        cmbBanco.Enabled = True
        cmbTDoc.Enabled = True
        cmbPlanCta.Enabled = True
        ' Starts at zero so that btnGravar's check forces the user to type a paid value above
        ' zero.
        txtValRec.Text = 0.0
        ' cmbBanco has no blank entry, so index 0 preselects the first bank; with no banks loaded
        ' this throws.
        cmbBanco.SelectedIndex = 0
        ' The plan account is reset to the blank entry, and btnGravar refuses to save until one is
        ' chosen.
        cmbPlanCta.SelectedIndex = 0
        cmbTDoc.SelectedIndex = 0

        btnGravar.Enabled = True
        btnAlterar.Enabled = False
        btnExcluir.Enabled = False
        btnReceber.Enabled = False
        V_TipoGravacao = 2
    End Sub

    ''' <summary>
    ''' Saves the form: it validates, converts the typed amounts, then inserts or updates the bill.
    ''' For a payment it also records the bank debit, withdraws the balance and can open a bill for
    ''' the remainder, and it finally locks the fields and reloads both grids.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If V_TipoGravacao = 1 Then
            ' A new bill is always sent with sequence 0.
            txtSequencia.Text = 0
        End If
        If txtDescricao.Text = "" Then
            MessageBox.Show("Digite uma Descricao")
            txtNome.Focus()
        Else
            ' Every save that is not a new bill requires a chosen plan account, and a payment,
            ' where the paid value box is enabled, a paid value above zero.
            If V_TipoGravacao <> 1 Then
                If Trim(cmbPlanCta.Text) = "" Then
                    MessageBox.Show("Não foi informado o Plano de Contas")
                    cmbPlanCta.Focus()
                    Exit Sub
                End If
                ' The text is normalised the same way as below before Val, so "1.234,56" is read
                ' as 1234.56.
                If txtValRec.Enabled AndAlso Val(Replace(Replace(txtValRec.Text, ".", ""), ",", ".")) <= 0 Then
                    MessageBox.Show("Informe o Valor Pago")
                    txtValRec.Focus()
                    Exit Sub
                End If
            End If
            Dim wValor As String = txtValor.Text
            Dim wValorPg As String = txtValRec.Text

            ' Converts the comma-decimal input to the dot form Val reads: "1.500,00" loses its
            ' thousands point to become "1500,00", then "1500.00".
            wValor = Replace(wValor, ".", "")
            wValor = Replace(wValor, ",", ".")
            wValorPg = Replace(wValorPg, ".", "")
            wValorPg = Replace(wValorPg, ",", ".")
            Dim wTipo As String = "A"
            ' Any paid value above zero marks the bill "P", even a partial one; the unpaid part is
            ' handled by the remainder prompt further down.
            If Val(wValorPg) > 0 Then
                wTipo = "P"
            End If
            Dim clConta As New ClnContas
            With clConta
                .Data = dtpData.Text
                .Sequencia = txtSequencia.Text
                .Valor = wValor
                .Descricao = txtDescricao.Text
                .Codigo = Trim(txtCodigo.Text)
                .Controle = wTipo
                .Obs = ""
                .ValorPg = wValorPg
                .DataPg = dtpRecebe.Text
                .Documento = txtDocumento.Text
                .TipoDoc = cmbTipoDoc.Text
                ' Needs a company selected with at least 3 characters of text, or Substring
                ' throws.
                .Empresa = Trim(cmbEmpresa.Text.Substring(0, 3))
                ' Takes the first 20 characters of the plan item; for a new bill the plan is not
                ' validated, so the blank entry yields 20 spaces.
                .Referencia = cmbPlanCta.Text.Substring(0, 20)
            End With
            If V_TipoGravacao = 1 Then
                clConta.GravarPg()
            Else
                clConta.AlterarPg()
                ' The bank movement is a debit for the paid value, with month and year taken from
                ' the payment date.
                If Val(wValorPg) > 0 Then
                    Dim ClsBanco As New ClnBancos
                    With ClsBanco
                        .Registro = dtpRecebe.Text
                        .Credito = 0
                        .Debito = wValorPg
                        .Descricao = cmbTipoDoc.Text & " " & txtDocumento.Text
                        .Nome = "Lanç. Cta Pagar"
                        .Fator = "x>"
                        .Usuario = Login.UsernameTextBox.Text
                        .Mes = CDate(dtpRecebe.Text).Month
                        .Ano = CDate(dtpRecebe.Text).Year
                        ' The bank is the first 2 characters of the bank item.
                        .Banco = cmbBanco.Text.Substring(0, 2)
                        .Unidade = Trim(cmbEmpresa.Text.Substring(0, 3))
                        .Tipo = "$"
                    End With
                    Try
                        ' GraLancFolhaCaixa runs only when Login.wLinha1 is "01"; its exceptions
                        ' are ignored so the rest of the save continues.
                        If Login.wLinha1 = "01" Then 'Grava na tabela de Lançamento para com a My Folha
                            ClsBanco.GraLancFolhaCaixa()
                        End If
                    Catch ex As Exception
                    End Try
                End If
                ' This block depends only on cmbBanco having text, not on the paid value being
                ' above zero.
                If cmbBanco.Text.Length > 0 Then 'Fazendo retirada de caixa ou Banco
                    Dim wbanco As String = ""
                    Dim drforma As SqlClient.SqlDataReader
                    ' Looks the bank up by the first 3 characters of the item; if no row comes
                    ' back, wbanco keeps its initial value when passed to RetiraSaldo.
                    drforma = New ClnBancos().PesqBanco(cmbBanco.Text.Substring(0, 3))
                    If drforma.Read Then
                        wbanco = drforma.Item("codigo")
                    End If

                    Dim clBanco As New ClnBancos
                    With clBanco
                        .Saldo = wValorPg
                        .Codigo = wbanco
                    End With
                    clBanco.RetiraSaldo()

                    ' Only for a partial payment; for example, a value of 1000.00 with 600.00 paid
                    ' offers to keep 400.00 open as a new bill.
                    If Val(wValorPg) > 0 And Val(wValor) > Val(wValorPg) Then
                        Try
                            Dim rint As Integer
                            rint = MessageBox.Show("A Diferença ficará em aberto? " & dgvCp.CurrentRow.Cells(2).Value, txtValRec.Text, MessageBoxButtons.YesNo)
                            If rint = DialogResult.Yes Then
                                ' The Double difference becomes text in the current culture and
                                ' then gets the same separator swap; in a comma culture 400.5
                                ' becomes "400,5" and then "400.5".
                                Dim WValorRes As String = Val(wValor) - Val(wValorPg)
                                WValorRes = Replace(WValorRes, ".", "")
                                WValorRes = Replace(WValorRes, ",", ".")
                                Dim clCtasRese As New ClnContas
                                ' The remainder is a copy of the bill with the difference as its
                                ' value, status "A" and nothing paid, inserted through GravarPg.
                                With clCtasRese
                                    .Data = dtpData.Text
                                    .Sequencia = txtSequencia.Text
                                    .Valor = WValorRes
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
                                clCtasRese.GravarPg()
                            End If
                            Call CarregaGrid()
                        Catch ex As Exception
                            MessageBox.Show("Ocorreu um erro, Efetuar o lançamento do saldo Residual manualmente..")
                        End Try
                    End If
                End If
            End If

            ' After any save the entry fields are locked again and dgvCp, disabled while a new
            ' bill was being entered, is re-enabled.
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
            dgvCp.Enabled = True
            Call CarregaGrid()
            Call CarregaGrid2()
        End If
    End Sub

    ''' <summary>
    ''' Restricts input to digits, one decimal comma and backspace; a typed point becomes a comma,
    ''' so "12.5" appears as "12,5", and Enter jumps to the save button.
    ''' </summary>
    Private Sub txtValor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValor.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            btnGravar.Focus()
        End If
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
        ' A second comma is rejected because the text already holds one.
        If e.KeyChar = "," And InStr(txtValor.Text, ",") <> 0 Then
            e.KeyChar = ""
        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> ControlChars.Back And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Same filter as txtValor, except that Enter is only swallowed and focus stays in the box.
    ''' </summary>
    Private Sub txtValRec_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValRec.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
        End If
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
        If e.KeyChar = "," And InStr(txtValRec.Text, ",") <> 0 Then
            e.KeyChar = ""
        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> ControlChars.Back And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Switching the box toggles the grid between open and paid bills.
    ''' </summary>
    Private Sub ChkBaixada_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBaixada.CheckedChanged
        CarregaGrid()
    End Sub

    ''' <summary>
    ''' Every keystroke re-queries both grids with the new name.
    ''' </summary>
    Private Sub txtNome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged
        Call CarregaGrid()
        Call CarregaGrid2()
    End Sub

    ''' <summary>
    ''' Digits are typed normally; any other key, Enter included, is swallowed and moves focus
    ''' forward with a TAB.
    ''' </summary>
    Private Sub cmbTipoDoc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTipoDoc.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter is swallowed and turned into a TAB, so the form can be filled from the keyboard.
    ''' </summary>
    Private Sub txtDocumento_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDocumento.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Same digit-only rule as cmbTipoDoc: any non-digit key moves to the next field.
    ''' </summary>
    Private Sub dtpData_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpData.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Non-digit keys are swallowed and advance focus.
    ''' </summary>
    Private Sub txtCodigo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtDescricao_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescricao.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtObs_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Non-digit keys are swallowed and advance focus.
    ''' </summary>
    Private Sub dtpRecebe_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpRecebe.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub cmbForma_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
            btnGravar.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Starts a new bill for the supplier in the current row: it clears the entry fields, copies
    ''' the code from cell 0 and the name from cell 1, and sets mode 1; txtValRec stays disabled, so
    ''' the bill is saved as open.
    ''' </summary>
    Private Sub dgvClientes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvFornecedor.DoubleClick
        ' Disabling dgvCp keeps another bill from being loaded into the fields until the save or
        ' cancel re-enables it.
        dgvCp.Enabled = False
        dtpData.Enabled = True
        txtDescricao.Enabled = True
        txtValor.Enabled = True
        txtDocumento.Enabled = True
        cmbTipoDoc.Enabled = True
        cmbEmpresa.Enabled = True
        txtValor.Text = 0.0
        txtCodigo.Text = dgvFornecedor.CurrentRow.Cells(0).Value
        Label11.Text = dgvFornecedor.CurrentRow.Cells(1).Value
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

    ''' <summary>
    ''' Loads the bill in the current dgvCp row into the fields read-only, enables Alterar and
    ''' Receber only for an open bill, and selects its company.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        dtpData.Enabled = False
        txtDescricao.Enabled = False
        txtValor.Enabled = False
        txtDocumento.Enabled = False
        cmbPlanCta.Enabled = False
        cmbTipoDoc.Enabled = False
        btnGravar.Enabled = False
        cmbPlanCta.Enabled = False

        Dim drContas As SqlClient.SqlDataReader
        Dim clConta As New ClnContas
        Dim Wddocmto As String = ""
        Dim wUnidade As String = ""
        Dim WControle As String = ""

        drContas = clConta.PesqContasP(dgvCp.CurrentRow.Cells(7).Value)
        If drContas.Read Then
            dtpData.Text = drContas.Item("data")
            txtValor.Text = drContas.Item("valor")
            txtSequencia.Text = drContas.Item("sequencia")
            txtCodigo.Text = drContas.Item("codigo")
            txtDescricao.Text = drContas.Item("descricao")
            dtpRecebe.Text = drContas.Item("datapgto")
            txtValRec.Text = drContas.Item("valorpgto")
            cmbTipoDoc.Text = drContas.Item("tipodoc")
            WControle = drContas.Item("controle")
            txtDocumento.Text = drContas.Item("documento")
            Wddocmto = drContas.Item("documento")
            Wddocmto = Replace(Wddocmto, "C", "")
            Wddocmto = Replace(Wddocmto, "P", "")
            Wddocmto = Replace(Wddocmto, "R", "")
            Wddocmto = Replace(Wddocmto, ":", "")
        End If
        Try
            wUnidade = drContas.Item("unidade")
        Catch ex As Exception
        End Try

        Dim dreg As SqlClient.SqlDataReader
        Dim clFornec As New clnFornecedor
        dreg = clFornec.PesquisaFornec(txtCodigo.Text)
        If dreg.Read Then
            Label11.Text = dreg.Item("razao")
        End If
        If WControle = "A" Then
            btnAlterar.Enabled = True
            btnReceber.Enabled = True
        Else
            btnReceber.Enabled = False
        End If
        btnExcluir.Enabled = True

        Dim drEmpre As SqlClient.SqlDataReader
        Dim ClEmpre As New ClnFiliais
        drEmpre = ClEmpre.ListarUsuario(wUnidade)
        While drEmpre.Read
            cmbEmpresa.Text = drEmpre.Item("cod_fil") & "   " & drEmpre.Item("nomefantasia")
        End While

        Dim ClsCom As New ClnCompra
        Dim dvenda As SqlClient.SqlDataReader
        dvenda = ClsCom.PesquisaVenda(Wddocmto) 'Pesquisa cliente pelo numero da Venda
    End Sub

    ''' <summary>
    ''' Discards an edit in progress by locking every field and reloading the current bill from the
    ''' database; the locking happens even when no row is selected.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        dgvCp.Enabled = True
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

        Dim drContas As SqlClient.SqlDataReader
        Dim clConta As New ClnContas
        Dim Wddocmto As String = ""
        Dim wUnidade As String = ""
        Dim WControle As String = ""

        ' Without a current row, nothing is reloaded.
        If dgvCp.CurrentRow Is Nothing Then Exit Sub
        drContas = clConta.PesqContasP(dgvCp.CurrentRow.Cells(7).Value)
        If drContas.Read Then
            dtpData.Text = drContas.Item("data")
            txtValor.Text = drContas.Item("valor")
            txtSequencia.Text = drContas.Item("sequencia")
            txtCodigo.Text = drContas.Item("codigo")
            txtDescricao.Text = drContas.Item("descricao")
            dtpRecebe.Text = drContas.Item("datapgto")
            txtValRec.Text = drContas.Item("valorpgto")
            cmbTipoDoc.Text = drContas.Item("tipodoc")
            WControle = drContas.Item("controle")
            txtDocumento.Text = drContas.Item("documento")
            Wddocmto = drContas.Item("documento")
            Wddocmto = Replace(Wddocmto, "C", "")
            Wddocmto = Replace(Wddocmto, "P", "")
            Wddocmto = Replace(Wddocmto, "R", "")
            Wddocmto = Replace(Wddocmto, ":", "")
        End If
        ' Reading the column after a Read that found no row throws, and wUnidade then stays empty.
        Try
            wUnidade = drContas.Item("unidade")
        Catch ex As Exception
        End Try
        Dim dreg As SqlClient.SqlDataReader
        Dim clFornec As New clnFornecedor
        dreg = clFornec.PesquisaFornec(txtCodigo.Text)
        If dreg.Read Then
            Label11.Text = dreg.Item("razao")
        End If
        ' Both readers are closed so the connections they hold are released.
        drContas.Close()
        dreg.Close()
    End Sub

    ''' <summary>
    ''' The first question decides between printing and previewing: Yes leads to a second question
    ''' between the plain-text file and direct printing, and No opens page setup and then the
    ''' preview.
    ''' </summary>
    Private Sub btnRelatorio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelatorio.Click
        Dim retornoP As Integer
        ' The row cursor and page counter restart so the report begins at the first grid row.
        paginaAtual = 1
        wdados = 0
        Dim wtitulo As String = "Contas a Pagar"
        If ChkBaixada.Checked = True Then
            retornoP = MessageBox.Show("Deseja Imprimir? ", "Contas Pagas", MessageBoxButtons.YesNo)
        Else
            retornoP = MessageBox.Show("Deseja Imprimir? ", wtitulo, MessageBoxButtons.YesNo)
        End If
        If retornoP = DialogResult.Yes Then
            Dim retorno As Integer
            retorno = MessageBox.Show("Emitir em Impressora Matricial? ", "Impressora", MessageBoxButtons.YesNo)
            If retorno = DialogResult.Yes Then
                Dim saveFileDialog1 As New SaveFileDialog
                Dim vData As String
                Dim vValor As String
                Dim wdocto As String
                Dim wEncoding As Integer
                Dim VDcto As String
                Dim vTipo As String
                Dim whist As String
                Dim vdados As String = ""

                ' The text report is written to Texto.txt in the folder held by Login.wLocalImp;
                ' Using disposes the writer even on an exception.
                Using fs As New IO.StreamWriter(Login.wLocalImp & "\" & "Texto.txt")
                VDcto = " "
                wEncoding = 0

                vdados = vdados & "------------------------------------------" & vbNewLine
                vdados = vdados & Login.wEmpreNome & vbNewLine
                vdados = vdados & Login.wEmpEnder & vbNewLine
                vdados = vdados & "------------------------------------------" & vbNewLine
                vdados = vdados & Chr(14) & " Demonstrativo de Contas" & vbNewLine
                vdados = vdados & "------------------------------------------" & vbNewLine
                vdados = vdados & " Data   Descricao        Valor" & vbNewLine
                vdados = vdados & "                                 Documento" & vbNewLine
                vdados = vdados & "------------------------------------------" & vbNewLine

                ' Walks every grid row once, using the shared wdados cursor.
                While wdados <= dgvCp.RowCount - 1
                    wdocto = dgvCp.Rows(wdados).Cells(2).Value
                    vData = dgvCp.Rows(wdados).Cells(3).Value
                    If ChkBaixada.Checked = True Then
                        ' The paid listing prints the paid column; the open listing prints the
                        ' bill value.
                        vValor = dgvCp.Rows(wdados).Cells(5).Value
                    Else
                        vValor = dgvCp.Rows(wdados).Cells(4).Value
                    End If

                    vTipo = dgvCp.Rows(wdados).Cells(1).Value
                    whist = vData
                    If whist.Length > 20 Then
                        whist = whist.Substring(0, 20)
                    End If

                    ' A group heading is written whenever cell 2 differs from the previous row, so
                    ' rows sorted by that cell get one heading per group.
                    If wdocto <> VDcto Then
                        VDcto = wdocto
                        vdados = vdados & wdocto & vbNewLine
                        vdados = vdados & "----------" & vbNewLine
                    End If
                    ' Pads with 30 spaces and cuts to 20 so the arrow lines up; "ABC" becomes
                    ' "ABC" followed by 17 spaces.
                    vdados = vdados & (whist & "                              ").Substring(0, 20) & " -> " & FormatCurrency(vValor, 2) & vbNewLine
                    vdados = vdados & "                             " & vTipo & vbNewLine
                    wdados = wdados + 1
                End While

                vdados = vdados & "------------------------------------------" & vbNewLine
                vdados = vdados & " " & vbNewLine
                vdados = vdados & " " & vbNewLine
                vdados = vdados & "        " & System.DateTime.Now.ToString & vbNewLine
                vdados = vdados & "Impresso por: " & Trim(Login.UsernameTextBox.Text) & vbNewLine
                vdados = vdados & "Peltebex Up Solucoes em Informatica Ltda." & vbNewLine
                vdados = vdados & " " & vbNewLine
                vdados = vdados & " " & vbNewLine
                vdados = vdados & " " & vbNewLine
                vdados = vdados & " " & vbNewLine
                vdados = vdados & " " & vbNewLine
                vdados = vdados & " " & vbNewLine
                vdados = vdados & " " & vbNewLine
                vdados = vdados & " " & vbNewLine
                vdados = vdados & "------------------------------------------" & vbNewLine

                ' Each call upper-cases the text first, so lowercase accented letters are
                ' converted too: "Descrição" becomes "DESCRICAO".
                vdados = Replace(vdados.ToUpper, "Ç", "C")
                vdados = Replace(vdados.ToUpper, "Ã", "A")
                vdados = Replace(vdados.ToUpper, "Õ", "O")
                vdados = Replace(vdados.ToUpper, "Ó", "O")
                vdados = Replace(vdados.ToUpper, "É", "E")
                vdados = Replace(vdados.ToUpper, "Í", "I")
                fs.Write(vdados)
                fs.Close()
                End Using
                ' Launches impre.bat minimised without waiting for it to finish.
                Shell("impre.bat", AppWinStyle.MinimizedFocus, False)
                If IO.File.Exists(Application.StartupPath & "\" & "texto.txt") = True Then
                End If
            Else
                ' Direct print: Print raises BeginPrint and then PrintPage for each page, with no
                ' dialog shown.
                wtP = 1
                m_PrintDocument = New PrintDocument() ' Must have an object variable to 'hook' up the PrintPage event to
                PrintPreviewDialog1.Text = "Vizualizando Impressão"
                m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
                PrintPreviewDialog1.Document = m_PrintDocument
                PageSetupDialog1.Document = m_PrintDocument
                PageSetupDialog1.PageSettings.Landscape = True
                m_PrintDocument.Print() 'sets up the printing job
            End If
        Else

            ' Preview mode: PrintPage starts its rows 3 lines further down.
            wtP = 2
            m_PrintDocument = New PrintDocument() ' Must have an object variable to 'hook' up the PrintPage event to
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument
            PageSetupDialog1.Document = m_PrintDocument
            PageSetupDialog1.PageSettings.Landscape = True
            ' The preview renders the pages by raising the same events; printing from the preview
            ' raises BeginPrint again, so the pages restart from the first row.
            PageSetupDialog1.ShowDialog()
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Without this reset a second rendering pass, such as printing after a preview, would start
    ''' past the last row and draw empty pages.
    ''' </summary>
    Private Sub m_PrintDocument_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles m_PrintDocument.BeginPrint
        wdados = 0
        paginaAtual = 1
    End Sub

    ''' <summary>
    ''' Draws one page: the header, the column titles, then rows from wdados until the line budget
    ''' is used or the rows run out. It closes the table frame and writes the footer, and sets
    ''' HasMorePages so the printing system calls it again for the rest.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage( _
    ByVal sender As Object, _
     ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage

        Dim printHeight As Single = 0
        Dim currentPrintHeight As Single = 0
        Dim lineCount As Integer = 0

        'define margins
        Dim leftMargin As Single = 0
        Dim rightMargin As Single = 0
        Dim topMargin As Single = 0
        Dim bottomMargin As Single = 0

        leftMargin = e.MarginBounds.Left
        ' Rows are placed from 100 units below the top margin.
        topMargin = e.MarginBounds.Top + 100
        rightMargin = e.MarginBounds.Right
        bottomMargin = e.MarginBounds.Bottom

        Dim myPen As New Pen(Drawing.Color.Black, 1)

        ' The left edge is fixed at 40 whatever the page margins are.
        leftMargin = 40
        Dim vValor As String
        Dim wRecurso As String = "0"
        Dim printerFont As Font
        Dim printerFont2 As Font
        Dim printerFont2N As Font
        Dim printerFont3 As Font
        Dim printerFont4 As Font

        Dim wDataAnt As String = ""
        printerFont = New Font("Arial", 9, FontStyle.Bold)
        printerFont2N = New Font("Verdana", 15, FontStyle.Bold)
        printerFont2 = New Font("Verdana", 12, FontStyle.Bold)
        printerFont3 = New Font("Arial", 7) '-- Fonte da Razao
        printerFont4 = New Font("Verdana", 8) '-- Fonte da Razao


        If wtP = 2 Then
            lineCount = 3
        Else
            lineCount = 0
        End If

        Dim nLinha As Integer = 0
        If ChkBaixada.Checked = True Then
            e.Graphics.DrawString("CONTAS PAGAS", printerFont, Brushes.Black, leftMargin + 670, 25, New StringFormat())
        Else
            e.Graphics.DrawString("CONTAS A PAGAR", printerFont, Brushes.Black, leftMargin + 670, 25, New StringFormat())
        End If
        e.Graphics.DrawString(Login.wEmpreNome, printerFont2, Brushes.Black, leftMargin + 200, 25, New StringFormat())
        e.Graphics.DrawString(Login.wEmpEnder, printerFont4, Brushes.Black, leftMargin + 200, 45, New StringFormat())
        e.Graphics.DrawString(Date.Now, printerFont4, Brushes.Brown, leftMargin + 560, 120, New StringFormat())
        e.Graphics.DrawString("", printerFont4, Brushes.Brown, leftMargin + 170, 85, New StringFormat())

        e.Graphics.DrawLine(myPen, leftMargin, 160, rightMargin, 160)
        e.Graphics.DrawString("Data", printerFont, Brushes.Black, leftMargin + 10, 170, New StringFormat())
        e.Graphics.DrawString("Tipo", printerFont, Brushes.Black, leftMargin + 70, 170, New StringFormat())
        e.Graphics.DrawString("Documento", printerFont, Brushes.Black, leftMargin + 150, 170, New StringFormat())
        e.Graphics.DrawString("Descrição", printerFont, Brushes.Black, leftMargin + 250, 170, New StringFormat())
        If ChkBaixada.Checked = False Then 'Contas a Pagar
            e.Graphics.DrawString("Valor", printerFont, Brushes.Black, leftMargin + 710, 170, New StringFormat())
        Else
            e.Graphics.DrawString("Pago", printerFont, Brushes.Black, leftMargin + 710, 170, New StringFormat())
        End If

        e.Graphics.DrawString("Fornecedor/Prestador", printerFont, Brushes.Black, leftMargin + 800, 170, New StringFormat())


        '-- Linhas da Rasao ------------------------------
        currentPrintHeight = 90
        ' The line budget is how many Verdana 8 lines fit in the margin height, less 10; with a
        ' height of 900 and a line height of 15 it is 50.
        printHeight = e.MarginBounds.Height / printerFont4.GetHeight(e.Graphics) - 10
        lineCount = lineCount + 1

        While lineCount < printHeight AndAlso wdados <= dgvCp.RowCount - 1
            '-- Linhas da Rasao ------------------------------
            nLinha = nLinha + 1
            Dim vlote As String = dgvCp.Rows(wdados).Cells(0).Value
            Dim vTipo As String = dgvCp.Rows(wdados).Cells(1).Value
            Dim vDocto As String = dgvCp.Rows(wdados).Cells(2).Value
            Dim vDescri As String = dgvCp.Rows(wdados).Cells(3).Value
            If ChkBaixada.Checked = True Then
                vValor = dgvCp.Rows(wdados).Cells(5).Value
            Else
                vValor = dgvCp.Rows(wdados).Cells(4).Value
            End If
            Dim vNomeFor As String = dgvCp.Rows(wdados).Cells(6).Value

            ' The row's vertical position comes from its line index times the Verdana 8 line
            ' height.
            currentPrintHeight = topMargin + lineCount * printerFont4.GetHeight(e.Graphics)

            ' Cell 2 is printed as a dd/MM/yyyy date only when it changes, so its value must
            ' convert with CDate; wDataAnt is local, so each page's first row shows it again.
            If vDocto <> wDataAnt Then
                e.Graphics.DrawString(Trim(Format(CDate(vDocto), "dd/MM/yyyy")), printerFont3, Brushes.Black, leftMargin + 10, currentPrintHeight, New StringFormat())
                wDataAnt = vDocto
            End If
            e.Graphics.DrawString(vlote, printerFont3, Brushes.Black, leftMargin + 70, currentPrintHeight, New StringFormat())
            e.Graphics.DrawString(vTipo, printerFont3, Brushes.Black, leftMargin + 160, currentPrintHeight, New StringFormat())
            e.Graphics.DrawString(vDescri, printerFont3, Brushes.Black, leftMargin + 250, currentPrintHeight, New StringFormat())
            e.Graphics.DrawString(FormatCurrency(vValor), printerFont3, Brushes.Black, leftMargin + 710, currentPrintHeight, New StringFormat())
            e.Graphics.DrawString(vNomeFor, printerFont3, Brushes.Black, leftMargin + 800, currentPrintHeight, New StringFormat())
            lineCount = lineCount + 1
            ' A separator line is drawn 20 units below each row.
            currentPrintHeight = currentPrintHeight + 20
            e.Graphics.DrawLine(myPen, leftMargin, currentPrintHeight, rightMargin, currentPrintHeight)
            lineCount = lineCount + 1
            wdados = wdados + 1
        End While

        ' Closes the table box: a bottom line, then the two sides from the heading line at 160.
        currentPrintHeight = currentPrintHeight + 20
        e.Graphics.DrawLine(myPen, leftMargin, currentPrintHeight, rightMargin, currentPrintHeight)
        e.Graphics.DrawLine(myPen, rightMargin, 160, rightMargin, currentPrintHeight)
        e.Graphics.DrawLine(myPen, leftMargin, 160, leftMargin, currentPrintHeight)

        currentPrintHeight = topMargin + lineCount * printerFont4.GetHeight(e.Graphics)
        currentPrintHeight = currentPrintHeight + 20
        lineCount = lineCount + 1
        ' The logo resource is drawn at a fixed spot in the top left corner.
        e.Graphics.DrawImage(My.Resources.SU_Logo, 30, 20, 160, 60)
        e.Graphics.DrawLine(myPen, leftMargin, bottomMargin, rightMargin, bottomMargin)
        e.Graphics.DrawString("Peltebex Up Soluções em Informática Ltda.", printerFont3, Brushes.Black, leftMargin, bottomMargin, New StringFormat())
        lineCount = lineCount + CInt(printerFont4.GetHeight(e.Graphics))
        lineCount = lineCount + 1
        ' The page number sits at the bottom right, on the footer line.
        e.Graphics.DrawString("Pg : " & paginaAtual, printerFont3, Brushes.Black, rightMargin - 50, bottomMargin, New StringFormat())

        paginaAtual = paginaAtual + 1
        ' More pages are requested while unprinted rows remain; the next call continues from
        ' wdados.
        If wdados >= dgvCp.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
        ' Pen and fonts are created on every page, so they are disposed on every page.
        myPen.Dispose()
        printerFont.Dispose()
        printerFont2N.Dispose()
        printerFont2.Dispose()
        printerFont3.Dispose()
        printerFont4.Dispose()
    End Sub

    ''' <summary>
    ''' A single click disables Receber and Alterar; the double-click that follows re-enables them
    ''' only for open bills.
    ''' </summary>
    Private Sub dgvCp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvCp.Click
        btnReceber.Enabled = False
        btnAlterar.Enabled = False
    End Sub
    ''' <summary>
    ''' Loads the selected bill into the fields using the cell 7 key, fills in the supplier name and
    ''' the company, and enables actions by status.
    ''' </summary>
    Private Sub dgvCp_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvCp.DoubleClick
        Dim drContas As SqlClient.SqlDataReader
        Dim clConta As New ClnContas
        Dim Wddocmto As String = ""
        Dim wUnidade As String = ""
        Dim WControle As String = ""

        drContas = clConta.PesqContasP(dgvCp.CurrentRow.Cells(7).Value)
        If drContas.Read Then
            dtpData.Text = drContas.Item("data")

            txtValor.Text = drContas.Item("valor")
            txtSequencia.Text = drContas.Item("sequencia")
            txtCodigo.Text = drContas.Item("codigo")
            txtDescricao.Text = drContas.Item("descricao")
            dtpRecebe.Text = drContas.Item("datapgto")
            txtValRec.Text = drContas.Item("valorpgto")
            cmbTipoDoc.Text = drContas.Item("tipodoc")
            WControle = drContas.Item("controle")
            txtDocumento.Text = drContas.Item("documento")
            ' Strips the letters C, P and R and colons, so "C:1024" becomes "1024", before the
            ' sales lookup.
            Wddocmto = drContas.Item("documento")
            Wddocmto = Replace(Wddocmto, "C", "")
            Wddocmto = Replace(Wddocmto, "P", "")
            Wddocmto = Replace(Wddocmto, "R", "")
            Wddocmto = Replace(Wddocmto, ":", "")
        End If
        ' Reading the column after a Read that found no row throws, and wUnidade then stays empty.
        Try
            wUnidade = drContas.Item("unidade")
        Catch ex As Exception
        End Try

        Dim dreg As SqlClient.SqlDataReader
        Dim clFornec As New clnFornecedor
        dreg = clFornec.PesquisaFornec(txtCodigo.Text)
        If dreg.Read Then
            Label11.Text = dreg.Item("razao")
        End If

        ' Only open bills can be edited or paid, while any bill can be deleted; for paid bills
        ' Alterar is already off from the preceding single click.
        If WControle = "A" Then
            btnAlterar.Enabled = True
            btnReceber.Enabled = True
        Else
            btnReceber.Enabled = False
        End If
        btnExcluir.Enabled = True

        Dim drEmpre As SqlClient.SqlDataReader
        Dim ClEmpre As New ClnFiliais
        drEmpre = ClEmpre.ListarUsuario(wUnidade)
        ' If several rows come back, the last one's text is what remains in cmbEmpresa.
        While drEmpre.Read
            cmbEmpresa.Text = drEmpre.Item("cod_fil") & "   " & drEmpre.Item("nomefantasia")
        End While

        Dim ClsCom As New ClnCompra
        Dim dvenda As SqlClient.SqlDataReader
        dvenda = ClsCom.PesquisaVenda(Wddocmto) 'Pesquisa cliente pelo numero da Venda
        ' Every reader opened above is closed once the fields are filled.
        drContas.Close()
        dreg.Close()
        drEmpre.Close()
        dvenda.Close()

    End Sub

    ''' <summary>
    ''' Reloads the plan accounts for the chosen group without the condicao filter applied in Load,
    ''' and resets the choice to the blank entry.
    ''' </summary>
    Private Sub cmbTDoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTDoc.SelectedIndexChanged

        Dim clsPlano As New ClnContas
        Dim drPlan As SqlClient.SqlDataReader
        drPlan = clsPlano.FPlanCta(cmbTDoc.Text)
        cmbPlanCta.Items.Clear()
        cmbPlanCta.Items.Add("                     ")
        While drPlan.Read()
            cmbPlanCta.Items.Add(drPlan.Item("referencia") & "              " & drPlan.Item("Classificacao"))
        End While
        Try
            cmbPlanCta.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Any change of the start date reloads dgvCp.
    ''' </summary>
    Private Sub dtpDataIni_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDataIni.ValueChanged
        Call CarregaGrid()
    End Sub

    ''' <summary>
    ''' Any change of the end date reloads dgvCp.
    ''' </summary>
    Private Sub dtpDataFin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDataFin.ValueChanged
        Call CarregaGrid()
    End Sub
End Class
