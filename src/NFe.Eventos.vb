' Drives fiscal-note (NF-e) events for the form: computing a mod-11 check digit, loading the
' chosen branch's fiscal data, summing PIS/COFINS over the item grid, building correction-letter
' (CC-e) request files, emailing authorized XML/PDF, and polling for authorized output. Work
' reaches outside programs by overwriting a one-line command file, ENT.Txt, in the folder held by
' Login.wLocalACBr; the timer, the correction letter and the PDF button each write to it. The
' field wvisualizaPDF is shared state. Changing the company resets it to 0, which lets Timer1_Tick
' issue one print command for the next authorized note it finds.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net.Mail
Imports System.Net

Partial Public Class NFe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Weights 4,3,2,9,8,7,6,5 repeat across the digits, the sum is taken mod 11, and remainders 0
    ''' or 1 give digit 0, otherwise 11 minus the remainder. For "12": 1*4+2*3=10, remainder 10,
    ''' digit 1, so "121" is returned. Any non-digit character makes Integer.Parse throw, and an
    ''' empty string returns "0".
    ''' </summary>
    Public Shared Function digito(ByVal chave As String) As String

        Dim pesos() As Integer = {4, 3, 2, 9, 8, 7, 6, 5}
        Dim soma As Integer = 0
        Dim resto As Integer = 0
        Dim dv As Integer = 0

        For i As Integer = 0 To chave.Length - 1
            soma += pesos(i Mod 8) * Integer.Parse(chave.Substring(i, 1))
        Next

        resto = soma Mod 11

        Select Case resto
            Case 0, 1
                dv = 0
            Case Else
                dv = 11 - resto
        End Select

        Return chave & dv.ToString

    End Function


    Private Sub cmbCliente_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbEmpresa.SelectedValueChanged
        ' Resetting to 0 re-arms Timer1_Tick so it sends one print command when this company's
        ' next authorized XML appears.
        wvisualizaPDF = 0 'Protegendo Formação dos PDFs
        txtVolumes.Text = 0
        txtPeso.Text = 0.00
        Try

            Dim Ver As New ClnVendas()
            Dim RegEmp As SqlClient.SqlDataReader
            ' The first row's modonfe goes to lblCondNFe, whose first character later becomes
            ' tpAmb in the correction letter. Any error here is swallowed and leaves the label
            ' unchanged.
            RegEmp = Ver.VerifiEmp("")
            If RegEmp.Read Then
                lblCondNFe.Text = RegEmp.Item("modonfe")
            End If
            RegEmp.Close()
        Catch ex As Exception
        End Try

        lblCNPJ.Text = ""
        lblRazao.Text = ""

        Dim objclnFiliais As ClnFiliais = New ClnFiliais()
        ' The branch key is the first two characters of the combo text, trimmed, so the text needs
        ' at least two characters or Substring throws.
        Dim dadodFilial As SqlDataReader = objclnFiliais.ListarUsuario(Trim(cmbEmpresa.Text.Substring(0, 2)))

        If dadodFilial.Read = True Then
            lblCNPJ.Text = dadodFilial.Item("cnpj")
            lblIE.Text = dadodFilial.Item("inscest")
            lblIM.Text = dadodFilial.Item("inscmun")
            lblCNAE.Text = dadodFilial.Item("cnae")
            lblRazao.Text = dadodFilial.Item("razao")
            lblEndereco.Text = dadodFilial.Item("endereco")
            lblBairro.Text = dadodFilial.Item("bairro")
            lblCidade.Text = dadodFilial.Item("cidade")
            lblCodCidade.Text = dadodFilial.Item("codcidade")
            lblUF.Text = dadodFilial.Item("estado")
            lblTelefone.Text = dadodFilial.Item("telefone")
            lblCEP.Text = dadodFilial.Item("cep")

            ' The next note number is the stored last number plus one, so 125 gives 126.
            lblNumNF.Text = (dadodFilial.Item("NumNotaE") + 1)
            txtNumNota.Text = (dadodFilial.Item("NumNotaE") + 1)
            lblICMS.Text = dadodFilial.Item("icms")
            lblPIS.Text = dadodFilial.Item("pis")
            lblAliqPIS.Text = dadodFilial.Item("AliqPIS")
            lblCOFINS.Text = dadodFilial.Item("cofins")
            lblAliqCOFINS.Text = dadodFilial.Item("AliqCOFINS")

        End If
        dadodFilial.Close()
        wdados = 0
        lblCalcPIS.Text = (0.00)
        lblCalcCOFINS.Text = (0.00)

        ' Each grid row adds quantity times price (cells 4 and 3) times rate/100 to a running
        ' label total, for example 2*50*(1.65/100)=1.65. The label text is currency-formatted and
        ' read back through implicit conversion on the next pass.
        Do While (wdados <= dgvItens.RowCount - 1)
            Try
                ' A PIS code below 10 adds nothing for the row, and the same rule applies to
                ' COFINS below. An error in any row is swallowed, so that row is skipped and the
                ' loop goes on.
                If (lblPIS.Text < 10.0) Then
                Else
                    lblCalcPIS.Text = FormatCurrency(lblCalcPIS.Text + ((dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value) * (lblAliqPIS.Text / 100)), 2)
                End If

                If (lblCOFINS.Text < 10.0) Then
                Else
                    lblCalcCOFINS.Text = FormatCurrency(lblCalcCOFINS.Text + ((dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value) * (lblAliqCOFINS.Text / 100)), 2)
                End If
            Catch ex As Exception
            End Try

            wdados = wdados + 1

        Loop

    End Sub

    Private Sub btnCancelarNFe_Click(sender As Object, e As EventArgs) Handles btnCancelarNFe.Click
        ' The cancellation, numbering and compaction dialogs open only when the company is enabled
        ' for NF-e ("S").
        If Login.wEmpreNFe = "S" Then
            CancelarNFe.ShowDialog()
        End If
    End Sub

    Private Sub btnCanNumeracao_Click(sender As Object, e As EventArgs) Handles btnCanNumeracao.Click
        If Login.wEmpreNFe = "S" Then
            CancNFe.ShowDialog()
        End If

    End Sub

    Private Sub btnEnviarCont_Click(sender As Object, e As EventArgs) Handles btnEnviarCont.Click
        If Login.wEmpreNFe = "S" Then
            CompactArq.ShowDialog()
        End If
    End Sub

    Private Sub txtCliIE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNFeIE.KeyPress
        ' Only digits, backspace and comma pass unchanged, and any other key has its KeyChar
        ' overwritten.
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub btnCC_Click(sender As Object, e As EventArgs) Handles btnCC.Click
        ' The 47-character text is a three-character prefix plus the 44-digit access key.
        ' Substring(3,44) takes the key throughout, and Substring(9,14) takes the issuer CNPJ at
        ' key positions 7 to 20.
        If txtChvNFe.Text.Length = 47 And Login.wEmpreNFe = "S" Then
            Dim a As Integer = CStr(MessageBox.Show("Deseja realmente Emitir a Carta de Correção? ", "Carta de Correção de NF-e", MessageBoxButtons.YesNo))
            If a = DialogResult.Yes Then
                'CC
                Dim alterados_Str As String = ""

                ' The request is written first beside the executable and then copied into the
                ' branch's Envio folder. The folder name is the CNPJ with dots, slash, dash and
                ' spaces removed.
                Dim xmlarq2 As StreamWriter = New StreamWriter(Application.StartupPath & "\" & txtChvNFe.Text.Replace(" ", "") & "-" & cmbSeqCCe.Text & "-env-cce.txt")
                ' The batch id is "00" followed by the month, day and hour with no padding, so 5
                ' March at 14h gives "003514".
                alterados_Str = alterados_Str & "idLote|00" + Trim(CStr(DateTime.Now.Month)) + Trim(CStr(DateTime.Now.Day)) + Trim(CStr(DateTime.Now.Hour)) + vbCrLf
                ' The sequence combo holds two digits such as "01". Its second character is the
                ' event number, and the full text ends the event Id after type 110110 and the key.
                alterados_Str = alterados_Str & "evento|" & cmbSeqCCe.Text.Substring(1, 1) & vbCrLf
                alterados_Str = alterados_Str & "Id|ID110110" & txtChvNFe.Text.Substring(3, 44) & cmbSeqCCe.Text & vbCrLf
                alterados_Str = alterados_Str & "cOrgao|35" & vbCrLf
                alterados_Str = alterados_Str & "tpAmb|" & lblCondNFe.Text.Substring(0, 1) & vbCrLf
                alterados_Str = alterados_Str & "CNPJ|" & txtChvNFe.Text.Substring(9, 14) & vbCrLf
                alterados_Str = alterados_Str & "chNFe|" & txtChvNFe.Text.Substring(3, 44) & vbCrLf
                ' The timestamp carries the local UTC offset, for example
                ' 2024-03-05T14:10:00-03:00.
                alterados_Str = alterados_Str & "dhEvento|" & DateTime.Now.ToString("yyyy-MM-ddTHH:mm:sszzz") & vbCrLf
                alterados_Str = alterados_Str & "tpEvento|110110" & vbCrLf
                alterados_Str = alterados_Str & "nSeqEvento|" & cmbSeqCCe.Text.Substring(1, 1) & vbCrLf
                alterados_Str = alterados_Str & "verEvento|1.00" & vbCrLf
                alterados_Str = alterados_Str & "descEvento|Carta de Correcao" & vbCrLf
                ' Only these accented letters are folded to plain ASCII, and other accents pass
                ' through unchanged.
                alterados_Str = alterados_Str & "xCorrecao|" & Trim(txtMotCorr.Text).Replace("Ó", "O").Replace("ó", "o").Replace("Ã", "A").Replace("ã", "a").Replace("ç", "c").Replace("Ç", "C") & vbCrLf
                alterados_Str = alterados_Str & "xCondUso|A Carta de Correcao e disciplinada pelo paragrafo 1o-A do art. 7o do Convenio S/N, de 15 de dezembro de 1970 e pode ser utilizada para regularizacao de erro ocorrido na emissao de documento fiscal, desde que o erro nao esteja relacionado com: I - as variaveis que determinam o valor do imposto tais como: base de calculo, aliquota, diferenca de preco, quantidade, valor da operacao ou da prestacao; II - a correcao de dados cadastrais que implique mudanca do remetente ou do destinatario; III - a data de emissao ou de saida." & vbCrLf

                ' Every single quote in the whole text becomes a double quote before writing.
                alterados_Str = Replace(alterados_Str, "'", Chr(34))
                xmlarq2.Write(alterados_Str)
                xmlarq2.Close()


                Try
                    ' A failure writing the Envio copy is ignored, and the startup-path file still
                    ' exists.
                    Dim xmlarq5 As StreamWriter = New StreamWriter(Login.wLocalNFe & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Envio\" & txtChvNFe.Text.Replace(" ", "") & "-" & cmbSeqCCe.Text & "-env-cce.txt")
                    xmlarq5.Write(alterados_Str)
                    xmlarq5.Close()
                Catch ex As Exception
                End Try

                MessageBox.Show(txtChvNFe.Text, "Carta de Correção Gerada", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' The action is logged under the logged-in user, and logging failures are ignored.
                Dim ObjGrav As ClnLogin = New ClnLogin
                With ObjGrav
                    .Usuario = Login.UsernameTextBox.Text
                    .Ocorrencia = ("CC de NFe " & txtChvNFe.Text)
                End With
                Try
                    ObjGrav.GravOcorrencia()
                Catch ex As Exception

                End Try

                Dim VenId1 As ClnVendas = New ClnVendas()
                Dim RegVenId1 As SqlClient.SqlDataReader
                RegVenId1 = VenId1.VerifiEmp("")
                RegVenId1.Close()

                wdados = 0
                ' Each grid row's cell 0 value is updated with "key-sequence" as its NNFe. A
                ' failing row shows "Acesso negado.." and the loop continues with the next row.
                Do While (wdados <= dgvItens.RowCount - 1)
                    Try
                        With VenId1
                            .NNFe = txtChvNFe.Text.Replace(" ", "") & "-" & cmbSeqCCe.Text
                        End With
                        VenId1.AtunUENFePed(dgvItens.Rows(wdados).Cells(0).Value)

                    Catch ex As Exception
                        MessageBox.Show("Acesso negado..")

                    End Try

                    wdados = wdados + 1

                Loop


                Dim xmlarq21 As StreamWriter
                ' ENT.Txt is overwritten with one print-event command. Its Autorizados\20yyMM
                ' folder comes from today's date, not from the key.
                xmlarq21 = New StreamWriter(Login.wLocalACBr & "\ENT.Txt", False)
                xmlarq21.WriteLine("NFe.ImprimirEvento(" & Login.wLocalNFeXML & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Enviado\Autorizados\20" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & "\" & txtChvNFe.Text.Substring(3, 44) & "_" & cmbSeqCCe.Text & "-procEventoNFe.xml)")
                xmlarq21.Close()

            End If
            ' Both fields are cleared whether the user answered Yes or No, but only after the
            ' length and permission check passed.
            txtMotCorr.Clear()
            txtChvNFe.Clear()

        End If


    End Sub

    Private Sub btnEnvXMLPDF_Click(sender As Object, e As EventArgs) Handles btnEnvXMLPDF.Click
        If Login.wEmpreNFe = "S" Then
            ' Cell 11 holds the prefixed key. Characters 5–6 and 7–8 are the key's year and month,
            ' so key digits "2403" select folder "202403".
            If dgvItens.CurrentRow IsNot Nothing AndAlso CStr(dgvItens.CurrentRow.Cells(11).Value).Length > 3 Then
                Dim mail As New MailMessage
                Try
                    Dim wAssunto As String
                    wAssunto = "Nota Fiscal Gerada em: " & DateTime.Now & vbNewLine & "Transmitidos por: " & Login.UsernameTextBox.Text & vbNewLine & "-----------------------------------------"

                    mail.Attachments.Add(New Attachment(Login.wLocalNFeXML & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Enviado\Autorizados\20" & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(5, 2) & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(7, 2) & "\" & Me.dgvItens.CurrentRow.Cells(11).Value & "-procNFe.xml"))
                    ' The PDF is attached only if it exists, and an error attaching it is ignored,
                    ' so the XML alone may be sent.
                    If File.Exists(Login.wLocalNFePDF & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\NFe\20" & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(5, 2) & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(7, 2) & "\NFe\" & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(3, 44) & "-nfe.pdf") Then
                        Try
                            mail.Attachments.Add(New Attachment(Login.wLocalNFePDF & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\NFe\20" & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(5, 2) & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(7, 2) & "\NFe\" & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(3, 44) & "-nfe.pdf"))
                        Catch ex As Exception
                        End Try
                    End If
                    mail.From = New MailAddress(Login.wwwtxtEmail)
                    ' The customer address goes in Bcc, and the sender is the configured account.
                    mail.Bcc.Add(txtEmailClie.Text)
                    mail.Subject = "NF-e: ( " & Trim(Login.wEmpreNome) & " )"
                    mail.Body = wAssunto

                    Dim Smtp As New System.Net.Mail.SmtpClient(Login.wwwSerSMTP)
                    ' The stored password is passed through Login.Crypt before use. The timeout is
                    ' 200000 ms, that is 200 seconds.
                    Smtp.Credentials = New NetworkCredential(Login.wwwtxtEmail, Login.Crypt(Login.wwwSenhaEmail))
                    Smtp.EnableSsl = True
                    Smtp.Port = Login.wwwtxtPorta
                    Smtp.Timeout = 200000
                    Smtp.Send(mail)

                    Me.ToolStripStatusLabel1.Text = "Ok.."

                    MessageBox.Show("Arquivo Enviado com sucesso")

                Catch ex As Exception
                    Me.ToolStripStatusLabel1.Text = "Falhou...."
                    MessageBox.Show("Email Inválido ou Falha na Conexão com Internet...")
                End Try
                ' The message is disposed after either outcome, releasing attachment file handles.
                mail.Dispose()
                Me.ToolStripStatusLabel1.Text = ("....")
            Else
                Me.ToolStripStatusLabel1.Text = ("....")
            End If

        End If
    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The status labels track the grid's current row, and the check repeats on every tick
        ' until the files appear.
        If dgvItens.CurrentRow IsNot Nothing AndAlso CStr(dgvItens.CurrentRow.Cells(11).Value).Length > 3 Then
            'Gerando Arquivos de NFe Autorizadas
            If Not File.Exists(Login.wLocalNFeXML & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Enviado\Autorizados\20" & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(5, 2) & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(7, 2) & "\" & Me.dgvItens.CurrentRow.Cells(11).Value & "-procNFe.xml") Then
                Label35.ForeColor = Color.Black
                Label35.Text = "Aguardando..."
            Else
                ' The flag moves from 0 to 1 so the print command is written only once. It stays
                ' at 1 until a company change resets it.
                If wvisualizaPDF = 0 Then
                    Label35.ForeColor = Color.LimeGreen
                    Label35.Text = ("NF Autorizada.")
                    wvisualizaPDF = 1
                    ' The print command is written only when the command folder setting has more
                    ' than five characters.
                    If Login.wLocalACBr.Length > 5 Then
                        Dim xmlarqpre As StreamWriter
                        xmlarqpre = New StreamWriter(Login.wLocalACBr & "\ENT.Txt", False)
                        If Month(Date.Now) < 10 Then
                            xmlarqpre.WriteLine("NFE.ImprimirDanfe(" & Login.wLocalNFeXML & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Enviado\Autorizados\20" & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(5, 2) & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(7, 2) & "\" & Me.dgvItens.CurrentRow.Cells(11).Value & "-procNFe.xml, , , ,1)")
                        Else
                            xmlarqpre.WriteLine("NFE.ImprimirDanfe(" & Login.wLocalNFeXML & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Enviado\Autorizados\20" & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(5, 2) & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(7, 2) & "\" & Me.dgvItens.CurrentRow.Cells(11).Value & "-procNFe.xml, , , ,1)")
                        End If
                        xmlarqpre.Close()
                    End If
                End If
            End If
            ' An error building the PDF path or checking the file is swallowed, and the PDF label
            ' is left as it was.
            Try
                If Not File.Exists(Login.wLocalNFePDF & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\NFe\20" & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(5, 2) & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(7, 2) & "\NFe\" & CStr(Me.dgvItens.CurrentRow.Cells(11).Value).Substring(3, 44) & "-nfe.pdf") Then
                    Label36.ForeColor = Color.Black
                    Label36.Text = "Aguardando..."
                Else
                    Label36.ForeColor = Color.LimeGreen
                    Label36.Text = "PDF Gerado."
                End If
            Catch ex As Exception
            End Try
        End If

        ' When the flag is 3 and the label holds a validated note name longer than 40 characters,
        ' one print command is written. Resetting the label to "Nfe" and the flag to 0 keeps it
        ' from firing again.
        If TSSLValida.Text.Length > 40 And wvisualizaPDF = 3 Then
            wvisualizaPDF = 0
            Dim xmlarqpre2 As StreamWriter
            xmlarqpre2 = New StreamWriter(Login.wLocalACBr & "\ENT.Txt", False)
            xmlarqpre2.WriteLine("NFE.ImprimirDanfe(" & Login.wLocalNFeXML & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Validar\Validado\" & TSSLValida.Text & "-nfe.xml, , , ,1)")
            TSSLValida.Text = "Nfe"
            xmlarqpre2.Close()
        End If
    End Sub


    Private Sub btnGerPDF_Click(sender As Object, e As EventArgs) Handles btnGerPDF.Click
        If Login.wEmpreNFe = "S" Then
            Dim xmlarqpre As StreamWriter
            ' ENT.Txt is truncated as soon as the writer opens. If building the path fails on a
            ' short key, the message shows and the file is left empty after Close.
            xmlarqpre = New StreamWriter(Login.wLocalACBr & "\ENT.Txt", False)
            Try
                xmlarqpre.WriteLine("NFE.ImprimirDanfePDF(" & Login.wLocalNFeXML & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Enviado\Autorizados\20" & Me.txtChavNFe.Text.Substring(5, 2) & Me.txtChavNFe.Text.Substring(7, 2) & "\" & txtChavNFe.Text & "-procNFe.xml)")
            Catch ex As Exception
                MessageBox.Show("Clique em um dos itens para que seja possível Gerar o PDF", "NFe não localizada")
            End Try
            xmlarqpre.Close()

        End If
    End Sub


End Class
