Option Explicit On
Imports System
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Printing

Partial Public Class Clientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for the amount to print, then prints or previews a receipt for the current instalment.
    ''' The amount goes into the shared field wwvaal, which the page handler draws, so it must be
    ''' set before any printing starts.
    ''' </summary>
    Private Sub btnRecibo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecibo.Click
        Dim resposta As Integer
        Dim Valr As Object
        wwvaal = 0
        ' InputBox returns a string. Cancelling returns an empty string, which IsNumeric rejects,
        ' so nothing is printed.
        Valr = InputBox("Valor..: ", "Valor a Cobrar..", wwvaal, 200, 200)
        If Not IsNumeric(Valr) Then Exit Sub
        wwvaal = Valr


        ' At least one instalment row is needed, because the page handler reads the current row of
        ' dgvContasR.
        If dgvContasR.RowCount - 1 >= 0 Then
            resposta = MessageBox.Show("Confirma Impressão de Recibo de Pgto? ", "Recibo de Pgto Doc.: " & dgvContasR.CurrentRow.Cells(1).Value, MessageBoxButtons.YesNo)
            paginaAtual = 1
            wdados = 0
            ' Yes sends the receipt straight to the printer. No shows a preview instead.
            If resposta = vbYes Then

                ' The Handles clause on the page handler binds to this WithEvents field, so the
                ' new document is wired to it on assignment.
                m_PrintDocument2 = New Drawing.Printing.PrintDocument
                Me.PrintPreviewDialog1.Text = "Vizualizando Impressão"
                m_PrintDocument2.PrinterSettings.DefaultPageSettings.Landscape = False

                Me.PageSetupDialog1.Document = Me.m_PrintDocument2
                Me.PageSetupDialog1.PageSettings.Landscape = False
                ' The dialog's result is not checked, so printing goes ahead even if page setup is
                ' cancelled.
                Me.PageSetupDialog1.ShowDialog()
                m_PrintDocument2.Print()
            Else
                m_PrintDocument2 = New Drawing.Printing.PrintDocument
                Me.PrintPreviewDialog1.Text = "Vizualizando Impressão"

                m_PrintDocument2.PrinterSettings.DefaultPageSettings.Landscape = False

                Me.PageSetupDialog1.Document = Me.m_PrintDocument2
                Me.PageSetupDialog1.PageSettings.Landscape = False
                Me.PageSetupDialog1.ShowDialog()
                ' The preview runs the same PrintPage handler to draw its page.
                Me.PrintPreviewDialog1.Document = Me.m_PrintDocument2
                Me.PrintPreviewDialog1.ShowDialog()


            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws one page with two identical copies of the receipt side by side, the second shifted 400
    ''' units to the right. The fields come from the current instalment row of dgvContasR, the
    ''' current client row of dgv and the amount in wwvaal. The copies sit in a box from y 10 to y
    ''' 170.
    ''' </summary>
    Private Sub m_PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument2.PrintPage

        Dim Pen As Pen
        Dim FontLinha As Font, FontLinha2 As Font, FontLinhaNegrito As Font
        Dim fontTitulo As Font
        Dim fonte As Font
        Dim i As Integer, k As Integer, fi As Integer
        Dim yPos As Single = 0
        Dim leftMargin As Single = 0
        Dim rightMargin As Single
        Dim topMargin As Single
        Dim bottomMargin As Single

        fi = 0
        k = 0
        leftMargin = e.MarginBounds.Left
        topMargin = e.MarginBounds.Top + 100
        rightMargin = e.MarginBounds.Right
        bottomMargin = e.MarginBounds.Bottom

        Pen = New Pen(Color.Black, 1)
        ' This overwrites the margin read above. The left copy's labels therefore start at x 30,
        ' and the right copy's at x 430.
        leftMargin = 20

        '*********************************************

        ' Transfere as informações do formulario para a pagina a ser impressa


        FontLinhaNegrito = New Font("Arial", 9, FontStyle.Bold)

        fontTitulo = New Font("Verdana", 15, FontStyle.Bold)
        fonte = New Font("Verdana", 12, FontStyle.Bold)

        FontLinha = New Font("Arial", 8, FontStyle.Bold)
        FontLinha2 = New Font("Verdana", 9)


        i = 0

        Dim Ln As Integer
        Ln = 0

        'fim do cabeçalho -----------------


        '********************************************************
        'Pagina 1
        '*********************************************************
        e.Graphics.DrawString("Data da Solicitação: ", FontLinha2, Brushes.Black, (leftMargin + 10), 25, New StringFormat)
        ' Each field is drawn twice. The right copy uses the same y and an x 400 larger.
        e.Graphics.DrawString("Data da Solicitação: ", FontLinha2, Brushes.Black, (leftMargin + 410), 25, New StringFormat)
        ' The current time is printed, not a date stored with the instalment. VB converts it to
        ' text in the current culture's format.
        e.Graphics.DrawString(Date.Now, FontLinhaNegrito, Brushes.Black, (leftMargin + 160), 25, New StringFormat)
        e.Graphics.DrawString(Date.Now, FontLinhaNegrito, Brushes.Black, (leftMargin + 560), 25, New StringFormat)

        e.Graphics.DrawString("Banco:", FontLinha2, Brushes.Black, (leftMargin + 10), 45, New StringFormat)
        e.Graphics.DrawString("Banco:", FontLinha2, Brushes.Black, (leftMargin + 410), 45, New StringFormat)

        ' FormattedValue prints the bank as the grid shows it, with any column formatting applied.
        e.Graphics.DrawString(dgvContasR.CurrentRow.Cells(8).FormattedValue, FontLinhaNegrito, Brushes.Black, (leftMargin + 70), 45, New StringFormat)
        e.Graphics.DrawString(dgvContasR.CurrentRow.Cells(8).FormattedValue, FontLinhaNegrito, Brushes.Black, (leftMargin + 470), 45, New StringFormat)

        e.Graphics.DrawString("Numero do Cheque:", FontLinha2, Brushes.Black, (leftMargin + 10), 65, New StringFormat)
        e.Graphics.DrawString("Numero do Cheque:", FontLinha2, Brushes.Black, (leftMargin + 410), 65, New StringFormat)
        ' Column 1 of the instalment grid is printed as the cheque number.
        e.Graphics.DrawString(dgvContasR.CurrentRow.Cells(1).Value, FontLinhaNegrito, Brushes.Black, (leftMargin + 150), 65, New StringFormat)
        e.Graphics.DrawString(dgvContasR.CurrentRow.Cells(1).Value, FontLinhaNegrito, Brushes.Black, (leftMargin + 550), 65, New StringFormat)

        e.Graphics.DrawString("Valor a Cobrar:", FontLinha2, Brushes.Black, (leftMargin + 10), 85, New StringFormat)
        e.Graphics.DrawString("Valor a Cobrar:", FontLinha2, Brushes.Black, (leftMargin + 410), 85, New StringFormat)
        ' This is the amount exactly as typed in the InputBox.
        e.Graphics.DrawString(wwvaal, FontLinhaNegrito, Brushes.Black, (leftMargin + 130), 85, New StringFormat)
        e.Graphics.DrawString(wwvaal, FontLinhaNegrito, Brushes.Black, (leftMargin + 530), 85, New StringFormat)


        e.Graphics.DrawString("Nome:", FontLinha2, Brushes.Black, (leftMargin + 10), 105, New StringFormat)
        e.Graphics.DrawString("Nome:", FontLinha2, Brushes.Black, (leftMargin + 410), 105, New StringFormat)

        ' The client name comes from column 0 of the client grid and uses the smaller font.
        e.Graphics.DrawString(dgv.CurrentRow.Cells(0).Value, FontLinha, Brushes.Black, (leftMargin + 60), 105, New StringFormat)
        e.Graphics.DrawString(dgv.CurrentRow.Cells(0).Value, FontLinha, Brushes.Black, (leftMargin + 460), 105, New StringFormat)


        e.Graphics.DrawString("Loja/Unidade:", FontLinha2, Brushes.Black, (leftMargin + 10), 125, New StringFormat)
        e.Graphics.DrawString("Loja/Unidade:", FontLinha2, Brushes.Black, (leftMargin + 410), 125, New StringFormat)
        ' Column 9 of the instalment grid is printed as the store or unit.
        e.Graphics.DrawString(dgvContasR.CurrentRow.Cells(9).FormattedValue, FontLinhaNegrito, Brushes.Black, (leftMargin + 110), 125, New StringFormat)
        e.Graphics.DrawString(dgvContasR.CurrentRow.Cells(9).FormattedValue, FontLinhaNegrito, Brushes.Black, (leftMargin + 510), 125, New StringFormat)


        e.Graphics.DrawString("Observação:", FontLinha2, Brushes.Black, (leftMargin + 10), 145, New StringFormat)
        e.Graphics.DrawString("Observação:", FontLinha2, Brushes.Black, (leftMargin + 410), 145, New StringFormat)
        ' Column 2, the instalment description, is printed as the observation.
        e.Graphics.DrawString(dgvContasR.CurrentRow.Cells(2).Value, FontLinhaNegrito, Brushes.Black, (leftMargin + 110), 145, New StringFormat)
        e.Graphics.DrawString(dgvContasR.CurrentRow.Cells(2).Value, FontLinhaNegrito, Brushes.Black, (leftMargin + 510), 145, New StringFormat)


        '   linhas Vertical 
        e.Graphics.DrawLine(Pen, leftMargin, 10, leftMargin, 170)
        ' The right edge follows the page setup margins, while the left edge stays fixed at 20.
        e.Graphics.DrawLine(Pen, rightMargin, 10, rightMargin, 170)

        ' This vertical line at x 410 separates the two copies.
        e.Graphics.DrawLine(Pen, 410, 10, 410, 170)

        '   Linhas Horizontais
        e.Graphics.DrawLine(Pen, leftMargin, 10, rightMargin, 10)
        e.Graphics.DrawLine(Pen, leftMargin, 170, rightMargin, 170)

        ' One icon is drawn in each copy's top right corner, at x 340 and x 720.
        e.Graphics.DrawImage(My.Resources.calculator_icon, 340, 20, 40, 40)   'valr a cobrar
        e.Graphics.DrawImage(My.Resources.payment_icon, 720, 20, 40, 40)   'valr a cobrar

        ' Each receipt is always exactly one page.
        e.HasMorePages = False

        ' The pen and fonts are created on every page, so they are released here.
        Pen.Dispose()
        FontLinhaNegrito.Dispose()
        fontTitulo.Dispose()
        fonte.Dispose()
        FontLinha.Dispose()
        FontLinha2.Dispose()

        '*********************************************************************
    End Sub

    ''' <summary>
    ''' Leaves edit mode. It locks the client fields again, returns to the first tab and reloads all
    ''' three grids.
    ''' </summary>
    Private Sub BtnCanc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCanc.Click
        txtBairro.Enabled = False
        mskCelular.Enabled = False
        cmbEstado.Enabled = False
        mskCEP.Enabled = False
        txtCidade.Enabled = False
        mskCNPJ.Enabled = False
        txtEmail.Enabled = False
        mskFax.Enabled = False
        txtCredito.Enabled = False
        txtSite.Enabled = False
        mskTelefone.Enabled = False
        txtObservacao.Enabled = False
        txtNome.Enabled = False
        txtEndereco.Enabled = False
        txtContato.Enabled = False
        txtRG.Enabled = False
        txtInsc_Mun.Enabled = False
        cmbTipoCadastro.Enabled = False
        TabControl1.SelectedIndex = 0
        btnGravar.Enabled = False
        btnNovo.Enabled = True
        ' As on a client click, alter and delete return only from access level 3 upwards.
        If Val(Login.wAcesso) >= 3 Then
            btnAlterar.Enabled = True
            btnExcluir.Enabled = True
        End If
        CarregaGrid()
        CarregaGrid3()
        CarregaGrid4()
    End Sub


    ''' <summary>
    ''' Runs when the group selection changes and fills the account plan list for that group. It
    ''' also runs when the form load selects index 0 of cmbTDoc.
    ''' </summary>
    Private Sub cmbTDoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTDoc.SelectedIndexChanged
        Dim RSql As SqlDataReader
        Dim Cln As ClnContas
        Cln = New ClnContas
        RSql = Cln.FPlanCta(cmbTDoc.Text)
        cmbPlanCta.Items.Clear()
        ' A padded blank item at index 0 means no account is chosen. The receipt confirmation
        ' rejects a blank plan after trimming it.
        cmbPlanCta.Items.Add("                     ")
        Do While RSql.Read

            cmbPlanCta.Items.Add(RSql("referencia") & "              " & RSql("Classificacao"))
        Loop
        RSql.Close()
        Try
            ' The empty Catch keeps a selection failure from stopping the refill.
            cmbPlanCta.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Moves the current instalment to another branch and records the move as an adjustment entry.
    ''' </summary>
    Private Sub btnConTransf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConTransf.Click
        Dim resposta As Integer

        ' The branch code is the first two characters of the "cod_fil   nomefantasia" item, so
        ' shorter text stops here. That also lets the Substring below find two characters.
        If cmbFilTrans.Text.Length < 2 Then Exit Sub
        resposta = MessageBox.Show("Confirma Transferência de Documento para  " + cmbFilTrans.Text, "Transferência de Documentos", MessageBoxButtons.YesNo)
        If resposta = vbYes Then

            Dim Cln As ClnContas
            Dim ClnA As ClnAcerto
            Cln = New ClnContas
            With Cln
                ' Column 7 of the instalment grid holds the sequence that identifies the
                ' instalment.
                .Sequencia = dgvContasR.CurrentRow.Cells(7).Value  ' sequencia
                .Empresa = Trim(cmbFilTrans.Text.Substring(0, 2))
            End With
            Cln.TransfDocumento()
            ClnA = New ClnAcerto
            'grava acerto
            With ClnA
                ' The log text holds the document number and the full branch item, for example
                ' "Transf. Doc. : 123 Unid.: 02   Loja".
                .Observacao = "Transf. Doc. : " & dgvContasR.CurrentRow.Cells(1).Value & " Unid.: " & cmbFilTrans.Text
                .Data = Date.Now
                ' The adjustment is written with quantity 0 and the logged-in user's name.
                .Qtd = 0
                .Usuario = Login.UsernameTextBox.Text
            End With
            ClnA.Gravar()
            MessageBox.Show("Transferência Realizada com sucesso", cmbFilTrans.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The instalment grid is reloaded whether or not the transfer was confirmed.
        CarregaGrid3()

    End Sub
End Class
