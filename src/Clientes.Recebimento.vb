' Shows the client screen: clicking a row of dgv loads that client's record through
' clnClientes.ListarUsuario into locked fields and refreshes the receivable grids, while
' Clientes_Load fills the branch, payment-form and chart-of-accounts combos that a receipt needs.
' A receipt goes through btnPgtoPar, which counts the ticked rows of dgvContasR into lblMarcados
' and sums their values into txtValDoc, and then btnConfirma. btnConfirma updates each ticked
' instalment, posts the money received to the bank ledger and can record the unpaid difference as
' a new open receivable. The field wdados is the row index in both loops, and lblMarcados carries
' the ticked count from the first step to the second. Two helpers drive the Word instance held in
' objWord.
Imports System.Data.SqlClient

Partial Public Class Clientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the record of the client in the current row, keyed by column 5, with its fields
    ''' locked. It closes any pending receipt panel, resets the ticked count and then reloads
    ''' CarregaGrid3 and CarregaGrid4 for that client.
    ''' </summary>
    Private Sub dgv_Click(sender As Object, e As EventArgs) Handles dgv.Click

        lblMarcados.Text = 0

        GroupBox3.Visible = False

        Try

            Dim dacParcelas As clnClientes = New clnClientes
            Dim rdrCliente As SqlDataReader

            rdrCliente = dacParcelas.ListarUsuario(dgv.CurrentRow.Cells(5).Value)

            If rdrCliente.Read Then


                TextBox3.Text = rdrCliente("cod_cli")
                Try
                    ' A DBNull city code cannot be assigned to Text and would throw, so the catch
                    ' leaves the box empty instead of aborting the load.
                    txtCodCid.Text = rdrCliente("codcidade")
                Catch ex As Exception
                    txtCodCid.Text = ""
                End Try

                txtNome.Text = rdrCliente("nome")
                txtEndereco.Text = rdrCliente("endereco")
                txtBairro.Text = rdrCliente("bairro")
                txtCidade.Text = rdrCliente("cidade")
                txtEmail.Text = rdrCliente("email")
                cmbEstado.Text = rdrCliente("estado")
                mskCelular.Text = rdrCliente("telefone").Replace(" ", "")
                mskCelular.Text = rdrCliente("celular").Replace(" ", "")
                mskCEP.Text = rdrCliente("cep")
                Try
                    ' The same guard covers tipocadastro, which falls back to Cliente.
                    cmbTipoCadastro.Text = rdrCliente("tipocadastro")
                Catch ex As Exception
                    cmbTipoCadastro.Text = "Cliente"
                End Try
                mskCPF.Text = rdrCliente("cpf")
                mskCNPJ.Text = rdrCliente("cnpj")
                mskTelefone.Text = rdrCliente("telefone").Replace(" ", "")
                dtpData.Value = Format(rdrCliente("Data"), "dd/MM/yyyy")
                txtCredito.Text = rdrCliente("credito")
                ' ToString turns a DBNull site or ie into an empty string. The columns assigned
                ' directly would throw on DBNull and jump to the catch below.
                txtSite.Text = rdrCliente("site").ToString
                txtRG.Text = rdrCliente("ie").ToString

            End If

            ' This read sits after the If, so it needs the reader to be on a row. With no match it
            ' throws, goes to the catch and skips the lock-down below.
            lblNumLoja.Text = rdrCliente("unidade")
            rdrCliente.Close()
            txtCredito.Enabled = False
            txtBairro.Enabled = False
            mskCelular.Enabled = False
            cmbEstado.Enabled = False
            mskCEP.Enabled = False
            txtCidade.Enabled = False
            mskCNPJ.Enabled = False
            mskCPF.Enabled = False
            txtEmail.Enabled = False
            mskFax.Enabled = False
            txtSite.Enabled = False
            mskTelefone.Enabled = False
            cmbTipoCadastro.Enabled = False
            txtObservacao.Enabled = False
            txtNome.Enabled = False
            txtEndereco.Enabled = False
            txtContato.Enabled = False
            txtRG.Enabled = False
            txtInsc_Mun.Enabled = False
            txtCodCid.Enabled = False

            btnGravar.Enabled = False
            btnNovo.Enabled = True
            ' Val turns wAcesso into a number, and non-numeric text gives 0, which leaves the
            ' buttons as they were.
            If Val(Login.wAcesso) >= 3 Then
                btnAlterar.Enabled = True : btnExcluir.Enabled = True
            End If
        Catch ex As Exception
            ' With no current row, the exception from Cells is swallowed silently. Other errors
            ' are shown.
            If dgv.CurrentRow IsNot Nothing Then MessageBox.Show(ex.Message)
        End Try

        ' These run even after an error, so the grids refresh for whichever row is current.
        Call CarregaGrid3()
        Call CarregaGrid4()

    End Sub



    ''' <summary>
    ''' Does the same lookup as dgv_Click, but it switches to the second tab and fills fewer fields.
    ''' It leaves lblMarcados, the receipt panel and the grids untouched and ends by clearing
    ''' txtNomes.
    ''' </summary>
    Private Sub dgv_DoubleClick(sender As Object, e As EventArgs) Handles dgv.DoubleClick
        TabControl1.SelectedIndex = 1
        Try


            Dim dacParcelas As clnClientes = New clnClientes
            Dim rdrCliente As SqlDataReader

            rdrCliente = dacParcelas.ListarUsuario(dgv.CurrentRow.Cells(5).Value)

            If rdrCliente.Read Then

                TextBox3.Text = rdrCliente("cod_cli")
                txtNome.Text = rdrCliente("nome")
                txtEndereco.Text = rdrCliente("endereco")
                txtBairro.Text = rdrCliente("bairro")
                txtCidade.Text = rdrCliente("cidade")
                txtEmail.Text = rdrCliente("email")
                cmbEstado.Text = rdrCliente("estado")
                mskCelular.Text = rdrCliente("celular").Replace(" ", "")
                mskCEP.Text = rdrCliente("cep")
                Try
                    cmbTipoCadastro.Text = rdrCliente("tipocadastro")
                Catch ex As Exception
                    cmbTipoCadastro.Text = "Cliente"
                End Try
                mskCPF.Text = rdrCliente("cpf")
                mskCNPJ.Text = rdrCliente("cnpj")
                mskTelefone.Text = rdrCliente("telefone").Replace(" ", "")
                dtpData.Value = Format(rdrCliente("Data"), "dd/MM/yyyy")
                txtCredito.Text = rdrCliente("credito")

            End If
            rdrCliente.Close()

            txtCredito.Enabled = False
            txtBairro.Enabled = False
            mskCelular.Enabled = False
            cmbEstado.Enabled = False
            mskCEP.Enabled = False
            txtCidade.Enabled = False
            mskCNPJ.Enabled = False
            mskCPF.Enabled = False
            txtEmail.Enabled = False
            mskFax.Enabled = False
            txtSite.Enabled = False
            mskTelefone.Enabled = False
            txtObservacao.Enabled = False
            txtNome.Enabled = False
            txtEndereco.Enabled = False
            txtContato.Enabled = False
            txtRG.Enabled = False
            txtInsc_Mun.Enabled = False
            TabControl1.SelectedIndex = 1
            btnGravar.Enabled = False
            btnNovo.Enabled = True
            If Val(Login.wAcesso) >= 3 Then
                btnAlterar.Enabled = True : btnExcluir.Enabled = True
            End If
        Catch ex As Exception
            If dgv.CurrentRow IsNot Nothing Then MessageBox.Show(ex.Message)
        End Try

        txtNomes.Clear()

    End Sub

    ''' <summary>
    ''' Filters keys for the credit box. Enter moves on as Tab would, after turning empty text into
    ''' 0. A dot is typed as a comma, a second comma is refused, and anything other than digits,
    ''' backspace and a single comma is blanked out.
    ''' </summary>
    Private Sub txtCredito_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCredito.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
            If txtCredito.Text = "" Then txtCredito.Text = 0
            SendKeys.Send("{TAB}")
        End If

        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If

        If e.KeyChar = "," And InStr(txtCredito.Text, ",") <> 0 Then
            e.KeyChar = ""
        ElseIf (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills the lookup combos and then loads the grids. Unlike cmbTDoc and cmbPlanCta, the branch
    ''' and payment-form combos get no blank first entry.
    ''' </summary>
    Private Sub Clientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load




        cmbPesquisa.SelectedIndex = 0

        'filiais
        Dim dacFilial As ClnFiliais = New ClnFiliais
        Dim rdrFilial As SqlDataReader
        rdrFilial = dacFilial.ListarFiliais("")

        Do While rdrFilial.Read
            ' Items are the code, some spaces and the name. btnConfirma takes the first two
            ' characters, trimmed, as the unit, so "01   Loja" gives "01".
            cmbFilial.Items.Add(rdrFilial("cod_fil") & "   " & rdrFilial("nomefantasia"))
            cmbFilTrans.Items.Add(rdrFilial("cod_fil") & "   " & rdrFilial("nomefantasia"))
        Loop
        rdrFilial.Close()

        cmbFilial.SelectedIndex = 0
        cmbFilTrans.SelectedIndex = 0

        'Forma
        Dim dacForma As ClnFormaPgt = New ClnFormaPgt

        Dim rdrFormaV As SqlDataReader


        rdrFormaV = dacForma.ListarForma("")


        Do While rdrFormaV.Read
            ' Only active forms (estatus A) of type V are offered. btnConfirma reads the form code
            ' back from the first two characters of the chosen text.
            If rdrFormaV("estatus") = "A" And rdrFormaV("tipoforma") = "V" Then
                cmbForma.Items.Add(rdrFormaV("codigo") & "  " & rdrFormaV("forma"))
            End If
        Loop
        rdrFormaV.Close()

        cmbForma.SelectedIndex = 0

        'trazer plano de contas

        Dim dacPlanCta As ClnContas = New ClnContas
        Dim dacPlanCtaT As ClnContas = New ClnContas

        Dim rdrPlanCta As SqlDataReader
        Dim rdrPlanCtaT As SqlDataReader

        ' This is called before the list is cleared, so the filter gets whatever text the combo
        ' holds at load time.
        rdrPlanCtaT = dacPlanCtaT.FiltroPlanCtaC(cmbTDoc.Text)

        cmbTDoc.Items.Clear()
        ' The blank first entry lets the combo start with nothing chosen and guarantees that index
        ' 0 exists.
        cmbTDoc.Items.Add("                     ")

        Do While rdrPlanCtaT.Read
            cmbTDoc.Items.Add(rdrPlanCtaT("Grupo"))
        Loop
        rdrPlanCtaT.Close()

        Try
            cmbTDoc.SelectedIndex = 0
        Catch ex As Exception

        End Try


        ' With the blank entry selected, cmbTDoc.Text is that run of spaces, and that is what
        ' FPlanCta receives.
        rdrPlanCta = dacPlanCta.FPlanCta(cmbTDoc.Text)

        cmbPlanCta.Items.Clear()
        ' btnConfirma rejects this blank entry through Trim, so a real account must be picked.
        cmbPlanCta.Items.Add("                     ")

        Do While rdrPlanCta.Read
            cmbPlanCta.Items.Add(rdrPlanCta("referencia") & "              " & rdrPlanCta("Classificacao"))
        Loop
        rdrPlanCta.Close()
        Try
            cmbPlanCta.SelectedIndex = 0
        Catch ex As Exception

        End Try


        Call CarregaGrid()
        Call CarregaGrid3()
        Call CarregaGrid4()
        ' Below level 5 these buttons start disabled. dgv_Click turns Alterar and Excluir back on
        ' from level 3, but btnPgtoPar stays off.
        If Val(Login.wAcesso) < 5 Then
            btnAlterar.Enabled = False : btnExcluir.Enabled = False : btnPgtoPar.Enabled = False
        End If
        lblMarcados.Text = 0


    End Sub
    ''' <summary>
    ''' Closes the active Word document without saving and quits the instance held in objWord. It
    ''' needs a document to be open, because ActiveDocument is used directly.
    ''' </summary>
    Private Sub fechaWord()
        objWord.ActiveDocument.Close(False)
        objWord.Quit()
        objWord = Nothing
    End Sub

    ''' <summary>
    ''' Each Execute finds the next match from the selection onward and selects it, and the
    ''' replacement is pasted over that match. Execute is given no replace argument, so the change
    ''' comes from the paste, and the user's clipboard ends up holding Substituir. Any error is
    ''' swallowed.
    ''' </summary>
    Private Sub SubstituiVariavel(ByVal Achar As String, ByVal Substituir As String)
        'substitui variáveis no word
        Try

            Dim rng As Object
            rng = objWord.Selection.Find
            rng.Text = Achar.ToString
            rng.Replacement.Text = Substituir.ToString
            rng.Forward = True
            rng.Format = False
            rng.MatchCase = False
            rng.MatchWholeWord = False
            rng.MatchWildcards = False
            rng.MatchSoundsLike = False
            rng.MatchAllWordForms = False

            While rng.Execute = True
                objWord.Selection.Select()
                System.Windows.Forms.Clipboard.SetDataObject(Substituir)
                objWord.Selection.Paste()
            End While

            rng = Nothing
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Opens the receipt panel for the ticked rows. The labels keep the document, description and
    ''' sequence of the current row, which btnConfirma uses for the residual record. For example,
    ''' ticking rows worth 100 and 50 gives a count of 2 and a total of 150.
    ''' </summary>
    Private Sub btnPgtoPar_Click(sender As Object, e As EventArgs) Handles btnPgtoPar.Click
        If dgvContasR.RowCount > 0 Then
            GroupBox3.Visible = True : txtValDoc.Visible = True : txtValRec.Visible = True
            dtpRecebido.Visible = True : btnConfirma.Visible = True : btnCancelar.Visible = True
            Label26.Text = dgvContasR.CurrentRow.Cells(1).Value
            Label27.Text = dgvContasR.CurrentRow.Cells(2).Value
            Label28.Text = dgvContasR.CurrentRow.Cells(5).Value

            txtValDoc.Text = 0
            txtValRec.Text = "0"

            txtValRec.Focus()

            lblMarcados.Text = 0
            ' wdados is a form field that btnConfirma also uses as its row index.
            wdados = 0
            Do While wdados <= dgvContasR.RowCount - 1
                If dgvContasR.Rows(wdados).Cells(0).Value = True Then
                    lblMarcados.Text = CDbl(lblMarcados.Text) + 1
                    ' VB turns the text total and the cell value into numbers and adds them, so
                    ' this sums column 4 of the ticked rows, starting from 0. The count in
                    ' lblMarcados is reset to 0 before this loop.
                    txtValDoc.Text = txtValDoc.Text + dgvContasR.Rows(wdados).Cells(4).Value
                End If
                wdados = wdados + 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Clears every tick and the count, then hides the panel.
    ''' </summary>
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        For Each row As DataGridViewRow In dgvContasR.Rows

            row.Cells(0).Value = False

        Next
        lblMarcados.Text = 0
        GroupBox3.Visible = False
    End Sub

    ''' <summary>
    ''' Posts the receipt prepared by btnPgtoPar, after checking that a payment form and an account
    ''' were chosen.
    ''' </summary>
    Private Sub btnConfirma_Click(sender As Object, e As EventArgs) Handles btnConfirma.Click
        If cmbForma.Text = "" Then
            MessageBox.Show("Não foi informado a forma de Pgto")
            cmbForma.Focus()
            Exit Sub
        End If


        If Trim(cmbPlanCta.Text) = "" Then
            MessageBox.Show("Não foi informado o Plano de Contas")
            cmbPlanCta.Focus()
            Exit Sub
        End If

        Dim dacConta As ClnContas = New ClnContas

        ' Val accepts only a dot as the decimal separator, so the comma forced by the key filters
        ' is switched back: "150,50" becomes "150.50", and Val gives 150.5.
        txtValDoc.Text = Replace(txtValDoc.Text, ",", ".")
        txtValRec.Text = Replace(txtValRec.Text, ",", ".")

        Dim wstatus As String
        wstatus = "A"
        ' Any amount received marks the updated instalments P, and zero leaves them A.
        If Val(txtValRec.Text) > 0 Then
            wstatus = "P"
        End If

        wdados = 0
        ' wResto is what remains of the amount received to share among several ticked rows.
        Dim wResto As Double = Val(txtValRec.Text)

        Do While wdados <= dgvContasR.RowCount - 1
            If dgvContasR.Rows(wdados).Cells(0).Value = True Then 'se pagou


                With dacConta
                    .Data = dgvContasR.Rows(wdados).Cells(3).Value
                    .Sequencia = dgvContasR.Rows(wdados).Cells(7).Value
                    ' For a single ticked row, these keep the panel total and the full amount
                    ' received. The block below overrides them when several rows are ticked.
                    .Valor = txtValDoc.Text
                    .Descricao = dgvContasR.Rows(wdados).Cells(2).Value

                    ' The client key comes from column 5 of dgv, the same key dgv_Click used to
                    ' load the client.
                    .Codigo = dgv.CurrentRow.Cells(5).Value

                    .Controle = wstatus
                    .Obs = cmbForma.Text
                    .ValorPg = txtValRec.Text
                    .DataPg = dtpRecebido.Text
                    .Documento = dgvContasR.Rows(wdados).Cells(1).Value

                End With

                ' With two or more ticked, each instalment keeps its own value and takes what is
                ' left of the amount received, in grid order; the rest stays for the residual.
                If CDbl(lblMarcados.Text) > 1 Then
                    dacConta.Valor = Replace(dgvContasR.Rows(wdados).Cells(4).Value, ",", ".")
                    ' For example, 120 received over rows of 100 and 50 gives 100 and then 20,
                    ' leaving wResto at 0. The Math.Min result becomes text in the current
                    ' culture, and any comma is made a dot.
                    dacConta.ValorPg = Replace(Math.Min(wResto, CDbl(dgvContasR.Rows(wdados).Cells(4).Value)), ",", ".")
                    wResto = wResto - Val(dacConta.ValorPg)
                End If
                dacConta.AlterarCr()

            End If
            wdados = wdados + 1

        Loop

        If Val(txtValRec.Text) > 0 Then

            'buscar banco que foi forma de pgto
            Dim wbanco As String = "0"
            Dim DacForma As ClnFormaPgt = New ClnFormaPgt
            Dim rdrFormaBa As SqlDataReader
            ' The form code comes from the first two characters trimmed, so "12  Boleto" gives
            ' "12". wbanco stays "0" when the form is not found.
            rdrFormaBa = DacForma.PesqForma(Trim(cmbForma.Text.Substring(0, 2)))
            If rdrFormaBa.Read Then
                wbanco = rdrFormaBa("banco")
            End If
            rdrFormaBa.Close()

            Dim bcoDebito As New ClnBancos


            With bcoDebito
                .Registro = dtpRecebido.Text
                .Credito = txtValRec.Text
                .Debito = 0
                .Descricao = dgv.CurrentRow.Cells(0).Value
                .Nome = "Lanç. Cta Receber"
                .Fator = "x>"
                .Usuario = Login.UsernameTextBox.Text
                .Mes = CDate(dtpRecebido.Text).Month
                .Ano = CDate(dtpRecebido.Text).Year
                .Banco = wbanco
                .Tipo = "$"
                ' The same two-character rule takes the unit code from the branch combo.
                .Unidade = Trim(cmbFilial.Text.Substring(0, 2))

            End With

            Try
                ' A failure here is ignored, so the instalment updates above stand without a bank
                ' entry.
                bcoDebito.GraLancFolhaCaixa()
            Catch ex As Exception

            End Try
        End If

        ' Only a partial receipt offers to keep the difference open. The dialog shows the
        ' difference and uses the received text as its caption.
        If Val(txtValRec.Text) > 0 And Val(txtValDoc.Text) > Val(txtValRec.Text) Then

            Try
                Dim resposta As Integer
                resposta = MessageBox.Show("A Diferença ficará em aberto? " & Val(txtValDoc.Text) - Val(txtValRec.Text), txtValRec.Text, MessageBoxButtons.YesNo)

                If resposta = DialogResult.Yes Then
                    Dim wvlr As String
                    ' The difference becomes text in the current culture, dots are dropped and the
                    ' comma becomes the dot. With a comma culture, 150 - 100.5 gives "49,5" and
                    ' then "49.5".
                    wvlr = Val(txtValDoc.Text) - Val(txtValRec.Text)
                    wvlr = Replace(wvlr, ".", "")
                    wvlr = Replace(wvlr, ",", ".")

                    Dim dacSaldo As ClnContas = New ClnContas


                    ' The new open receivable reuses the labels filled when the panel opened. It
                    ' is dated today, with nothing paid.
                    With dacSaldo
                        .Data = Trim(Format(Date.Now, "dd/MM/yyyy"))
                        .Sequencia = Label28.Text 'sequencia
                        .Valor = wvlr
                        .Descricao = Label27.Text

                        .Codigo = dgv.CurrentRow.Cells(5).Value

                        .Controle = "A"
                        .Obs = ""
                        .TipoDoc = ""
                        .ValorPg = 0
                        .DataPg = dtpRecebido.Text
                        .Documento = Label26.Text


                    End With

                    dacSaldo.GravarCr()

                End If
                ' Returns to the first tab only on this path, whichever answer was given.
                TabControl1.SelectedIndex = 0
            Catch ex As Exception
                MessageBox.Show("Ocorreu um erro, Efetuar o lançamento do saldo Residual manualmente..")
            End Try
        End If

        ' The grids reload to show the new statuses. Only the entry controls are hidden, and
        ' GroupBox3 itself is not.
        Call CarregaGrid3()
        Call CarregaGrid4()
        txtValDoc.Visible = False : txtValRec.Visible = False
        dtpRecebido.Visible = False : btnConfirma.Visible = False : btnCancelar.Visible = False

    End Sub

    ''' <summary>
    ''' Works like the credit filter, but Enter is only swallowed and focus does not move.
    ''' btnConfirma turns the comma it enforces back into a dot.
    ''' </summary>
    Private Sub txtValRec_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValRec.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            e.Handled = True
        End If

        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If

        If e.KeyChar = "," And InStr(txtValRec.Text, ",") <> 0 Then
            e.KeyChar = ""
        ElseIf (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Toggles the tick in column 0 and hides the panel, so btnPgtoPar must rebuild the count and
    ''' total before a confirm.
    ''' </summary>
    Private Sub dgvContasR_DoubleClick(sender As Object, e As EventArgs) Handles dgvContasR.DoubleClick
        GroupBox3.Visible = False
        If dgvContasR.CurrentRow.Cells(0).Value = True Then
            dgvContasR.CurrentRow.Cells(0).Value = False
        Else
            dgvContasR.CurrentRow.Cells(0).Value = True
        End If
    End Sub

End Class
