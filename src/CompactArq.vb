' Lists a branch's invoices for a chosen month and year and emails their XML files, plus PDFs
' where present, to the fiscal address. Load fills the branch combo, choosing a branch sets
' lblCNPJ, and each change of branch, month or year reloads dgvNFes through CarregaGrid. Button1
' walks the grid twice: first it requests missing PDFs by writing a command line to ENT.Txt, then
' it attaches each row's files and sends one message over SMTP. The field wdados is the row cursor
' both passes share.
Imports System.Drawing
Imports System.Data.SqlClient
Public Class CompactArq

    ''' <summary>
    ''' Set in Load from the "razao" column, or to a fixed name if that query throws.
    ''' </summary>
    Dim wNomeEmpresa As String = ""
    ''' <summary>
    ''' Row index for Button1's two loops, reset to 0 before each.
    ''' </summary>
    Dim wdados As Integer = 0


    ''' <summary>
    ''' Fills dgvNFes from ClnVendas.ListaNFes using the selected year, month and the digits of
    ''' lblCNPJ; any exception, such as a missing column name, silently skips the remaining layout
    ''' steps.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim objNFes As New ClnVendas
            With objNFes
                .Ano = cmbAno.Text
                ' Only the first two characters of the month text are used, so an entry like "03 -
                ' Março" gives "03".
                .Mes = cmbMes.Text.Substring(0, 2)
            End With
            ' Dots, slashes, dashes and spaces are stripped, so "12.345.678/0001-90" becomes
            ' "12345678000190"; Button1 repeats this stripping for every path it builds.
            dgvNFes.DataSource = objNFes.ListaNFes(lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "")).Tables(0)
            dgvNFes.AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            dgvNFes.Columns("CNPJ").Width = 110
            dgvNFes.Columns("Empresa").Width = 150
            dgvNFes.Columns("SeqNFe").Width = 50
            dgvNFes.Columns("NFe").Width = 140
            dgvNFes.Columns("St").Width = 70

            ' These columns are addressed by position, so the first five columns get these
            ' alignments whatever their names.
            With dgvNFes.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgvNFes.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgvNFes.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgvNFes.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgvNFes.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With


        Catch ex As Exception

        End Try

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub CompactArq_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbEmpresa.Items.Clear()
        Dim objConsulta As SqlDataReader
        Dim objEmpresa As New ClnFiliais

        ' An empty access unit lists every branch plus a "    Geral" entry and leaves the combo
        ' editable; otherwise only the user's unit is loaded and the combo is locked.
        If Login.wUnidadeAcesso = "" Then
            objConsulta = objEmpresa.ListarFiliais("")
            cmbEmpresa.Enabled = True
            cmbEmpresa.Items.Add("    Geral")

        Else
            objConsulta = objEmpresa.ListarUsuario(Login.wUnidadeAcesso)
            cmbEmpresa.Enabled = False

        End If

        Do While objConsulta.Read
            ' Only rows with estatus "A" are offered; each item starts with cod_fil, which
            ' cmbEmpresa_SelectedValueChanged reads back from the first two characters.
            If objConsulta("estatus") = "A" Then
                cmbEmpresa.Items.Add(objConsulta("cod_fil") & "   " & objConsulta("nomefantasia"))
            End If
        Loop
        objConsulta.Close()

        ' If the reader returned no active branch, the list is empty and nothing is selected.
        If cmbEmpresa.Items.Count > 0 Then
            ' Selecting the first item raises SelectedValueChanged, which sets lblCNPJ before the
            ' grid loads below.
            cmbEmpresa.SelectedIndex = 0
        End If

        Label3.Text = Login.wEmailFiscal
        Label6.Text = Login.wwwtxtEmail
        Label7.Text = Login.wLocalNFeXML


        Try
            Dim objConsultaEmpresa As New ClnVendas
            Dim objConsulta2 As SqlDataReader
            ' If this query throws, wNomeEmpresa gets a fixed name; if it returns no row, the
            ' field stays empty.
            objConsulta2 = objConsultaEmpresa.VerifiEmp("")
            If objConsulta2.Read Then
                wNomeEmpresa = objConsulta2.Item("razao")
            End If
            objConsulta2.Close()
        Catch ex As Exception
            wNomeEmpresa = "Empresa Modelo Ltda"
        End Try

        ' These can raise the SelectedIndexChanged handlers, so CarregaGrid may run more than
        ' once; the explicit call loads the grid even when none fires.
        cmbMes.SelectedIndex = 0
        cmbAno.SelectedIndex = 0

        CarregaGrid()

    End Sub

    ''' <summary>
    ''' Sends one message covering every listed invoice, then closes the form whether or not sending
    ''' worked.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim wLocalArq As String = Application.StartupPath
        Dim wLocalDestino = wLocalArq.Substring(0, 3) & cmbMes.Text
        Dim wArquivo4 As String = ""
        Dim wArquivo5 As String = ""
        Dim wTipo As String
        Dim wArquivoOrigem As String = ""
        Dim wLocalXML As String = ""

        If Not System.IO.Directory.Exists(wLocalDestino) Then
            My.Computer.FileSystem.CreateDirectory(wLocalArq.Substring(0, 3) & cmbMes.Text & Trim(cmbAno.Text))
        End If

        wArquivoOrigem = wLocalArq.Substring(0, 3) & cmbMes.Text & Trim(cmbAno.Text) & "\"

        wLocalXML = Label7.Text & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Enviado\Autorizados\20" & Trim(cmbAno.Text) & cmbMes.Text.Substring(0, 2) & "\"

        Dim objMail As New System.Net.Mail.MailMessage
        Dim msg As String

        Dim wNomeArq As String = ""
        Dim wChave As String
        Dim wCKeyAcesso As String
        Dim wCKeyEmpresa As String = ""
        Dim wNumReg As String = 0
        wdados = 0

        msg = "<head><title> Detalhamento das NFes </title></head>"
        msg = msg & "<h3> Detalhamento das NFes: " & cmbMes.Text & " / " & cmbAno.Text & " </h3>"
        msg = msg & "<br>"

        ' First pass: each row whose PDF is absent gets a generation request before any attachment
        ' is made.
        Do While wdados <= dgvNFes.RowCount - 1
            wTipo = dgvNFes.Rows(wdados).Cells(0).Value
            wCKeyAcesso = dgvNFes.Rows(wdados).Cells(1).Value
            wChave = dgvNFes.Rows(wdados).Cells(3).Value

            ' The PDF name takes 44 key characters from index 3, under a "20" + year +
            ' two-digit-month folder.
            If System.IO.File.Exists(Login.wLocalNFePDF & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\NFe\20" & cmbAno.Text & cmbMes.Text.Substring(0, 2) & "\NFe\" & wChave.Substring(3, 44) & "-nfe.pdf") Then

            Else
                'Montando arquivo do ACBr 
                Dim wArquivo As New System.IO.StreamWriter(Login.wLocalACBr & "\ENT.Txt", False)

                ' The XML folder comes from key characters at indices 5–8, so a key with "2403"
                ' there points to "...\Autorizados\202403\".
                wArquivo.WriteLine("NFE.ImprimirDanfePDF(" & Login.wLocalNFeXML & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Enviado\Autorizados\20" & wChave.Substring(5, 2) & wChave.Substring(7, 2) & "\" & wChave & "-procNFe.xml" & ")")
                wArquivo.Close()
                ' ENT.Txt is overwritten (append False) for each row, so this seven-second pause
                ' gives each command time to be consumed before the next row replaces it.
                System.Threading.Thread.Sleep(7000)

            End If

            wdados = wdados + 1
        Loop

        wdados = 0
        ' Second pass: every row's XML is attached; a PDF still missing here is requested again
        ' but not attached to this message.
        Do While wdados <= dgvNFes.RowCount - 1
            wTipo = dgvNFes.Rows(wdados).Cells(0).Value
            wCKeyAcesso = dgvNFes.Rows(wdados).Cells(1).Value
            wChave = dgvNFes.Rows(wdados).Cells(3).Value
            ' Unlike the PDF attachment below, this call has no Try, so a missing XML file raises
            ' out of the handler and no mail is sent.
            objMail.Attachments.Add(New System.Net.Mail.Attachment(Login.wLocalNFeXML & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Enviado\Autorizados\20" & cmbAno.Text & cmbMes.Text.Substring(0, 2) & "\" & wChave & "-procNFe.xml"))

            If System.IO.File.Exists(Login.wLocalNFePDF & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\NFe\20" & cmbAno.Text & cmbMes.Text.Substring(0, 2) & "\NFe\" & wChave.Substring(3, 44) & "-nfe.pdf") Then
                Try
                    objMail.Attachments.Add(New System.Net.Mail.Attachment(Login.wLocalNFePDF & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\NFe\20" & cmbAno.Text & cmbMes.Text.Substring(0, 2) & "\NFe\" & wChave.Substring(3, 44) & "-nfe.pdf"))

                Catch ex As Exception

                End Try
            Else
                'Montando arquivo do ACBr 
                Dim wArquivo As New System.IO.StreamWriter(Login.wLocalACBr & "\ENT.Txt", False)
                wArquivo.WriteLine("NFE.ImprimirDanfePDF(" & Login.wLocalNFeXML & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Enviado\Autorizados\20" & wChave.Substring(5, 2) & wChave.Substring(7, 2) & "\" & wChave & "-procNFe.xml" & ")")

                wArquivo.Close()
                System.Threading.Thread.Sleep(7000)

            End If

            wdados = wdados + 1
        Loop

        msg = msg & "Enviado por.." & Login.UsernameTextBox.Text & "<br />"
        msg = msg & "_________________________________________<br />"

        msg = msg & Login.wwwtxtEmail & "<br />"

        Try
            objMail.Attachments.Add(New System.Net.Mail.Attachment(wArquivo4))
        Catch ex As Exception

        End Try
        Try
            objMail.Attachments.Add(New System.Net.Mail.Attachment(wArquivo5))
        Catch ex As Exception

        End Try

        ' The message has no To recipient; the fiscal address receives it only as Bcc.
        objMail.From = New System.Net.Mail.MailAddress(Login.wwwtxtEmail)
        objMail.Bcc.Add(Login.wEmailFiscal)
        objMail.IsBodyHtml = True
        objMail.Subject = ("Cópia de Arquivos NFe: ( " & Trim(cmbMes.Text) & " ) - " & cmbEmpresa.Text)
        objMail.Body = "<b>" & msg & "</b>"

        Dim mySmtp As New System.Net.Mail.SmtpClient(Login.wwwSerSMTP)
        ' The stored password goes through Login.Crypt before being used as the credential.
        mySmtp.Credentials = New System.Net.NetworkCredential(Login.wwwtxtEmail, Login.Crypt(Login.wwwSenhaEmail))

        mySmtp.EnableSsl = True

        mySmtp.Port = Login.wwwtxtPorta
        ' Timeout is in milliseconds, so sending may wait up to 250 seconds.
        mySmtp.Timeout = 250000

        Try
            mySmtp.Send(objMail)
            Label5.Text = "Ok.."
            MessageBox.Show("Arquivo Enviado com sucesso")
        Catch ex As Exception
            MessageBox.Show("Não foi possível enviar o arquivo")

        End Try

        ' Disposing the message also releases the attachment files opened above.
        objMail.Dispose()
        mySmtp.Dispose()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Month and year changes both reload the grid with the current selections.
    ''' </summary>
    Private Sub cmbMes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMes.SelectedIndexChanged
        CarregaGrid()
    End Sub

    Private Sub cmbAno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAno.SelectedIndexChanged
        CarregaGrid()
    End Sub

    Private Sub cmbEmpresa_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEmpresa.SelectedValueChanged

        Dim objConsulta As SqlDataReader
        Dim objEmpresa As New ClnFiliais
        ' The branch code is the first two item characters trimmed; for "    Geral" that is an
        ' empty string, and when no row returns lblCNPJ shows "...".
        objConsulta = objEmpresa.ListarUsuario(Trim(cmbEmpresa.Text.Substring(0, 2)))
        If objConsulta.Read Then
            lblCNPJ.Text = objConsulta("cnpj")
        Else
            lblCNPJ.Text = "..."
        End If
        objConsulta.Close()

        CarregaGrid()
    End Sub
End Class
