Imports System.Net.Mail
Imports System.Text

Partial Public Class PedFranquias
    Inherits System.Windows.Forms.Form

    Private Sub m_PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument2.PrintPage
        Dim pen As Pen
        Dim left As Single
        Dim top As Single
        Dim right As Single
        Dim bottom As Single
        Dim fonttitulo As Font
        Dim fontsubtitulo As Font
        Dim fontsubtituloc As Font
        Dim fonttexto As Font
        Dim fonttextoc As Font
        Dim linhadados As Single = 0.0F
        Dim yPos As Single = 0
        Dim r0 As Integer
        Dim I As Integer = 0
        Dim J As Integer = 0
        left = e.MarginBounds.Left
        ' top is the base for each item's y position, 100 below the top margin. bottom and right
        ' fix the footer line, while left is overwritten below with a fixed 40.
        top = e.MarginBounds.Top + 100
        right = e.MarginBounds.Right
        bottom = e.MarginBounds.Bottom

        pen = New Pen(Color.Black, 1)
        left = 40

        Dim Finalidade As String = ""
        Dim wdqtd As String
        Dim totitem As String = 0
        Dim troc As String = 0.0
        wdqtd = 0.0

        fonttitulo = New Font("Arial", 9, FontStyle.Bold)
        fontsubtitulo = New Font("Verdana", 15, FontStyle.Bold)
        fontsubtituloc = New Font("Verdana", 12, FontStyle.Bold)
        fonttexto = New Font("Arial", 7)
        fonttextoc = New Font("Verdana", 8)

        ' The starting slot depends on TipoImpressao: 5 when it is 0, otherwise 2. The increment
        ' below makes the first item slot 6 or 3.
        If TipoImpressao = 0 Then
            I = 5
        Else
            I = 2
        End If

        r0 = 0
        e.Graphics.DrawString("Rede Comercial Modelo", fonttitulo, Brushes.Black, left + 140, 25, New StringFormat)
        e.Graphics.DrawString(dgv.CurrentRow.Cells(2).Value, fonttextoc, Brushes.Black, left + 140, 45, New StringFormat)
        e.Graphics.DrawString(dgv.CurrentRow.Cells(3).Value, fonttextoc, Brushes.Black, left + 140, 65, New StringFormat)

        e.Graphics.DrawString("Usuario.:", fonttextoc, Brushes.Blue, left + 560, 115, New StringFormat)
        e.Graphics.DrawString(Login.UsernameTextBox.Text, fonttextoc, Brushes.Green, left + 620, 115, New StringFormat)
        e.Graphics.DrawString(DateTime.Now, fonttextoc, Brushes.Brown, left + 560, 135, New StringFormat)

        e.Graphics.DrawString("Data do Pedido: " & dgv.CurrentRow.Cells(1).Value, fonttextoc, Brushes.Brown, left + 140, 85, New StringFormat)
        e.Graphics.DrawString("Pedido: " & dgv.CurrentRow.Cells(0).Value & "    Vl Prev..: " & FormatCurrency(dgv.CurrentRow.Cells(5).Value, 2) & "    Vl Real..: " & FormatCurrency(dgv.CurrentRow.Cells(4).Value, 2), fonttitulo, Brushes.Black, left + 10, 120, New StringFormat)
        e.Graphics.DrawString("Fornecedor: " & dgv.CurrentRow.Cells(8).Value, fonttitulo, Brushes.Black, left + 10, 140, New StringFormat)
        e.Graphics.DrawLine(pen, left, 160, right, 160)

        e.Graphics.DrawString("Usuario", fonttitulo, Brushes.Black, left + 10, 170, New StringFormat)
        e.Graphics.DrawString("Codigo", fonttitulo, Brushes.Black, left + 80, 170, New StringFormat)
        e.Graphics.DrawString("Descricao", fonttitulo, Brushes.Black, left + 140, 170, New StringFormat)
        e.Graphics.DrawString("Pedido", fonttitulo, Brushes.Black, left + 370, 170, New StringFormat)
        e.Graphics.DrawString("Valor", fonttitulo, Brushes.Black, left + 460, 170, New StringFormat)
        e.Graphics.DrawString("Com./Fator", fonttitulo, Brushes.Black, left + 560, 170, New StringFormat)
        e.Graphics.DrawString("St", fonttitulo, Brushes.Black, left + 660, 170, New StringFormat)

        e.Graphics.DrawString("Referencia", fonttitulo, Brushes.Black, left + 10, 190, New StringFormat)
        e.Graphics.DrawString("Fornecedor", fonttitulo, Brushes.Black, left + 160, 190, New StringFormat)
        e.Graphics.DrawString("Entrege", fonttitulo, Brushes.Black, left + 370, 190, New StringFormat)
        e.Graphics.DrawString("Custo", fonttitulo, Brushes.Black, left + 460, 190, New StringFormat)
        e.Graphics.DrawString("Diferença", fonttitulo, Brushes.Black, left + 560, 190, New StringFormat)

        yPos = 90
        linhadados = e.MarginBounds.Height / fonttextoc.GetHeight(e.Graphics) - 10
        I = I + 1

        While (I < linhadados And wdados <= dgv2.RowCount - 1)
            r0 = r0 + 1

            Dim P1 As String = dgv2.Rows(wdados).Cells.Item(8).Value
            Dim P2 As String = dgv2.Rows(wdados).Cells.Item(1).Value
            Dim P3 As String = dgv2.Rows(wdados).Cells.Item(2).Value
            Dim P4 As String = dgv2.Rows(wdados).Cells.Item(3).Value
            Dim P5 As String = dgv2.Rows(wdados).Cells.Item(5).Value
            Dim P8 As String = dgv2.Rows(wdados).Cells.Item(7).Value
            Dim P77 As String = dgv2.Rows(wdados).Cells.Item(9).Value

            ' Only the first column (cell 8) is cut to 10 characters and the description (cell 2)
            ' to 30, so they stay inside their column widths.
            If P1.Length > 10 Then
                P1 = P1.Substring(0, 10)
            End If

            If P3.Length > 30 Then
                P3 = P3.Substring(0, 30)
            End If

            ' Only the first line of an item is placed by slot count. The second line and the
            ' separator are placed 20 and 40 units lower.
            yPos = top + (I * fonttextoc.GetHeight(e.Graphics))
            e.Graphics.DrawString(P1, fonttexto, Brushes.Black, left + 10, yPos, New StringFormat)
            e.Graphics.DrawString(P2, fonttexto, Brushes.Black, left + 80, yPos, New StringFormat)
            e.Graphics.DrawString(P3, fonttexto, Brushes.Black, left + 140, yPos, New StringFormat)
            e.Graphics.DrawString(P4, fonttexto, Brushes.Black, left + 370, yPos, New StringFormat)
            e.Graphics.DrawString(FormatCurrency(P5, 2), fonttexto, Brushes.Black, left + 460, yPos, New StringFormat)
            e.Graphics.DrawString(FormatCurrency(P8, 2), fonttexto, Brushes.Black, left + 560, yPos, New StringFormat)
            e.Graphics.DrawString(P77, fonttexto, Brushes.Black, left + 660, yPos, New StringFormat)
            I = I + 1
            yPos = yPos + 20

            e.Graphics.DrawString(dgv2.Rows(wdados).Cells.Item(11).Value, fonttexto, Brushes.Black, left + 10, yPos, New StringFormat)
            e.Graphics.DrawString(dgv2.Rows(wdados).Cells.Item(12).Value, fonttexto, Brushes.Black, left + 160, yPos, New StringFormat)
            e.Graphics.DrawString(dgv2.Rows(wdados).Cells.Item(4).Value, fonttexto, Brushes.Black, left + 370, yPos, New StringFormat)
            e.Graphics.DrawString(FormatCurrency(dgv2.Rows(wdados).Cells.Item(14).Value, 2), fonttexto, Brushes.Black, left + 460, yPos, New StringFormat)
            ' Cell 4 is treated as the received quantity when positive; otherwise the requested
            ' quantity in cell 3 is used. Example: cell 4 = 0, cell 3 = 5, cell 7 = 2 and cell 14
            ' = 10 print 10.00 under Diferença. The page totals then grow by 5 pieces, 10
            ' commission and 50 to pay.
            If dgv2.Rows(wdados).Cells.Item(4).Value > 0 Then
                e.Graphics.DrawString(FormatCurrency(dgv2.Rows(wdados).Cells.Item(7).Value * dgv2.Rows(wdados).Cells.Item(4).Value, 2), fonttexto, Brushes.Black, left + 560, yPos, New StringFormat)
                totitem = totitem + dgv2.Rows(wdados).Cells.Item(4).Value
                troc = troc + (dgv2.Rows(wdados).Cells.Item(7).Value * dgv2.Rows(wdados).Cells.Item(4).Value)
                wdqtd = wdqtd + (dgv2.Rows(wdados).Cells.Item(14).Value * dgv2.Rows(wdados).Cells.Item(4).Value)
            Else
                e.Graphics.DrawString(FormatCurrency(dgv2.Rows(wdados).Cells.Item(7).Value * dgv2.Rows(wdados).Cells.Item(3).Value, 2), fonttexto, Brushes.Black, left + 560, yPos, New StringFormat)
                totitem = totitem + dgv2.Rows(wdados).Cells.Item(3).Value
                troc = troc + (dgv2.Rows(wdados).Cells.Item(7).Value * dgv2.Rows(wdados).Cells.Item(3).Value)
                wdqtd = wdqtd + (dgv2.Rows(wdados).Cells.Item(14).Value * dgv2.Rows(wdados).Cells.Item(3).Value)
            End If

            I = I + 1

            yPos = yPos + 20
            e.Graphics.DrawLine(pen, left, yPos, right, yPos)

            I = I + 1
            yPos = yPos + 20
            I = I + 1
            ' wdados lives on the form, so the next PrintPage call resumes at the following item.
            ' btnImprimir_Click resets it to 0 before a new print run.
            wdados = wdados + 1

        End While

        yPos = yPos + 40

        ' totitem, troc and wdqtd are locals set to 0 at the start of each call, so this line sums
        ' only the items drawn on this page.
        e.Graphics.DrawString("Qtd de Pças: " & totitem & " Total Comissão: " & FormatCurrency(troc, 2) & " Total a Pagar: " & FormatCurrency(wdqtd, 2), fonttitulo, Brushes.Black, left + 40, yPos, New StringFormat)

        yPos = yPos + 20
        e.Graphics.DrawLine(pen, left, yPos, right, yPos)
        yPos = top + (I * fonttextoc.GetHeight(e.Graphics))
        yPos = yPos + 20
        I = I + 1

        ' rodape
        Try
            ' The logo is read from logo.jpg next to the executable, and Using releases the file
            ' after drawing. Any load failure, such as a missing file, is ignored and the page
            ' prints without it.
            Using logo As Image = Image.FromFile(Application.StartupPath & "\logo.jpg")
                e.Graphics.DrawImage(logo, 30, 20, 120, 70)
            End Using
        Catch ex As Exception
        End Try

        e.Graphics.DrawLine(pen, left, bottom, right, bottom)
        e.Graphics.DrawString("Desenvolvido por Software Modelo - www.software-modelo.example", fonttexto, Brushes.Black, left, bottom, New StringFormat)

        I = I + CInt(fonttextoc.GetHeight(e.Graphics))
        I = I + 1

        ' paginaAtual is form-level, starts at 1 from btnImprimir_Click and is advanced once per
        ' page drawn.
        e.Graphics.DrawString("Pg : " & paginaAtual, fonttexto, Brushes.Black, right - 50, bottom, New StringFormat)

        paginaAtual = paginaAtual + 1
        ' Setting HasMorePages to True makes the print system raise PrintPage again, which
        ' continues from wdados.
        If wdados >= dgv2.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If

        ' The pen and fonts are created anew on each page, so they are released at the end of each
        ' call.
        pen.Dispose()
        fonttitulo.Dispose()
        fontsubtitulo.Dispose()
        fontsubtituloc.Dispose()
        fonttexto.Dispose()
        fonttextoc.Dispose()

    End Sub

    ''' <summary>
    ''' Emails the current order as an HTML table of every dgv2 row. This is allowed only for orders
    ''' whose cell 9 is "A". The user confirms or edits the recipient, which is prefilled from the
    ''' franchise record found by cell 2.
    ''' </summary>
    Private Sub btnEnvPed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnvPed.Click

        If dgv.CurrentRow Is Nothing Then Exit Sub
        If dgv.CurrentRow.Cells(9).Value = "A" Then
            Dim Title, Prompt, EmailPadrao As String
            Dim nEmail As Object

            Title = "Email do Cliente"
            Prompt = "Confirme o email do Cliente"
            ' The address offered is the franchise's own, from its record.
            Dim rEmail As SqlClient.SqlDataReader = New ClnVendas().BuscaIPFranquia(dgv.CurrentRow.Cells(2).Value)
            ' If the lookup returns no row, EmailPadrao stays unset and the input box opens with
            ' no address.
            If rEmail.Read() Then EmailPadrao = rEmail("email").ToString
            rEmail.Close()
            nEmail = InputBox(Prompt, Title, EmailPadrao, 350, 250)
            ' An empty answer, which is also what InputBox returns on Cancel, ends with "Não
            ' Enviado" and sends nothing.
            If nEmail <> "" Then
                Dim sEnvia, sAssunto, sMensagem, sMensagemA, sCopia, sSerSMTP As String
                Dim NEmp, nEmailS, nSenha As String
                NEmp = Login.wEmpreNome
                nEmailS = Login.wwwtxtEmail
                nSenha = Crypt(Login.wwwSenhaEmail)
                sEnvia = nEmail
                sCopia = ""
                sMensagemA = ""
                ' Reusing wdados as the row index leaves it at dgv2.RowCount. A later print must
                ' start from a reset, as btnImprimir_Click does.
                wdados = 0
                sSerSMTP = Login.wwwSerSMTP

                sAssunto = "Pedido de Compra: " & dgv.CurrentRow.Cells(3).Value
                sMensagem = "<head><title> Detalhamento do Pedido </title></head>"
                sMensagem = "<h3> Pedido: " & dgv.CurrentRow.Cells(0).Value & " Fornec.: " & dgv.CurrentRow.Cells(8).Value & " </h3>"
                sMensagem = sMensagem & "<br>"
                sMensagem = sMensagem & "<table border=1>"
                sMensagem = sMensagem & "<tr><td bgcolor=LightSkyBlue> Codigo <td bgcolor=LightSkyBlue> Descricao <td bgcolor=LightSkyBlue> Qtd Sol <td bgcolor=LightSkyBlue> Qtd Rec <td bgcolor=LightSkyBlue> Vl Unit <td bgcolor=LightSkyBlue> Referencia <td bgcolor=LightSkyBlue> Registrado por </tr>"
                wdados = 0
                ' Each dgv2 row becomes one table row. The columns are cell 1 code, cell 2
                ' description, cell 3 requested and cell 4 received quantity, cell 5 unit value as
                ' currency, cell 11 reference and cell 8 registered-by.
                While (wdados <= dgv2.RowCount - 1)
                    Dim P1Env As String = dgv2.Rows(wdados).Cells.Item(1).Value
                    Dim P2Env As String = dgv2.Rows(wdados).Cells.Item(2).Value
                    Dim P3Env As String = dgv2.Rows(wdados).Cells.Item(3).Value
                    Dim P0Env As String = dgv2.Rows(wdados).Cells.Item(4).Value
                    Dim P4Env As String = dgv2.Rows(wdados).Cells.Item(5).Value
                    Dim P5Env As String = dgv2.Rows(wdados).Cells.Item(11).Value
                    Dim P6Env As String = dgv2.Rows(wdados).Cells.Item(8).Value

                    sMensagem = sMensagem & "<tr><td>" & P1Env & "<td>" & P2Env & "<td style='text-align: right;'>" & P3Env & "<td style='text-align: right;'>" & P0Env & "<td style='text-align: right;'>" & FormatCurrency(P4Env, 2) & "<td style='text-align: center;'>" & P5Env & "<td style='text-align: center;'>" & P6Env & "</tr>"

                    wdados = wdados + 1

                End While
                sMensagem = sMensagem & "</table>"
                sMensagem = sMensagem & "<br />"
                sMensagem = sMensagem & "_________________________________________<br />"

                sMensagem = sMensagem & "<i>" & Login.wEmpreNome & "</i><br>"
                sMensagem = sMensagem & Login.wEmpreCnpj & "<br>"
                sMensagem = sMensagem & Login.wEmpEnder & "<br>"

                sMensagem = sMensagem & "<br>"
                sMensagem = sMensagem & "Enviado por.." & Login.UsernameTextBox.Text & "<br />"

                Dim mail As New MailMessage
                Dim nEmailF As String = Login.wwwtxtEmail
                ' Each address is wrapped in angle brackets before MailAddress parses it.
                mail.From = New MailAddress("<" & nEmailS & ">")
                Try
                    ' The recipient text may hold two addresses split by the first comma. This
                    ' adds the part before it. With no comma, IndexOf gives -1, Substring throws,
                    ' and the error is ignored.
                    mail.To.Add("<" & sEnvia.Substring(0, sEnvia.IndexOf(",")) & ">")
                Catch ex As Exception
                End Try

                Try
                    ' This adds the part after the comma. With no comma, the start is 0 and the
                    ' length is the whole text. Example: "a@x,b@y" adds a@x and b@y, while "a@x"
                    ' fails in the block above and is added here.
                    mail.To.Add("<" & sEnvia.Substring(sEnvia.IndexOf(",") + 1, sEnvia.Length - sEnvia.IndexOf(",") - 1) & ">")
                Catch ex As Exception
                End Try

                Try
                    ' A blind copy goes to the configured sender address. If that setting holds
                    ' two comma-separated addresses, the next two blocks add each part separately,
                    ' and the one here fails silently on the combined text.
                    mail.Bcc.Add("<" & Login.wwwtxtEmail & ">")
                Catch ex As Exception
                End Try
                Try
                    mail.Bcc.Add("<" & nEmailF.Substring(0, nEmailF.IndexOf(",")) & ">")
                Catch ex As Exception
                End Try

                Try
                    If nEmailF.IndexOf(",") >= 0 Then mail.Bcc.Add("<" & nEmailF.Substring(nEmailF.IndexOf(",") + 1, nEmailF.Length - nEmailF.IndexOf(",") - 1) & ">")
                Catch ex As Exception
                End Try
                mail.Priority = MailPriority.Normal
                mail.IsBodyHtml = True
                mail.Subject = sAssunto

                ' The whole body, table included, is wrapped in one bold element.
                mail.Body = "<b>" & sMensagem & "</b>"
                ' Subject and body are encoded as ISO-8859-1, which is needed for the accented
                ' Portuguese text to survive.
                mail.SubjectEncoding = Encoding.GetEncoding("ISO-8859-1")
                mail.BodyEncoding = Encoding.GetEncoding("ISO-8859-1")

                Dim enviar As New SmtpClient(sSerSMTP, Login.wwwtxtPorta)
                enviar.Credentials = New System.Net.NetworkCredential(Login.wwwtxtEmail, Crypt(Login.wwwSenhaEmail))
                enviar.Host = sSerSMTP
                enviar.Port = Login.wwwtxtPorta
                ' servidor is the client that sends the mail. It uses SSL, the port from Login and
                ' a timeout of 200000 ms, which is 200 seconds.
                Dim servidor As New SmtpClient(Login.wwwSerSMTP)
                servidor.Credentials = New System.Net.NetworkCredential(Login.wwwtxtEmail, Crypt(Login.wwwSenhaEmail))
                servidor.EnableSsl = True
                servidor.Port = Login.wwwtxtPorta
                servidor.Timeout = 200000
                ' Any send failure only shows a generic message, so the exception detail is not
                ' surfaced.
                Try
                    servidor.Send(mail)
                    MessageBox.Show("Enviado com Sucesso", "Muito Bom...")
                Catch ex As Exception
                    MessageBox.Show("Não Enviado", "Opa")
                End Try
                ' These run after the send attempt whether it succeeded or failed, because the
                ' failure is caught above.
                mail.Dispose()
                enviar.Dispose()
                servidor.Dispose()
            Else
                MessageBox.Show("Não Enviado", "Opa")
                Exit Sub

            End If
        Else
            ' This message is shown for any order whose cell 9 is not "A".
            MessageBox.Show("Pedido Cancelado")
        End If
    End Sub

    ''' <summary>
    ''' Passes straight to Login.Crypt. It is used here to turn the stored wwwSenhaEmail into the
    ''' password given to the SMTP credentials.
    ''' </summary>
    Public Function Crypt(ByVal Text As String) As String
        Return Login.Crypt(Text)
    End Function

End Class
