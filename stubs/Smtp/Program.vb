' Stand-in for the mail server that WeldaVex sends e-mail through (Empresa.smtp / porta, System.Net.Mail
' with EnableSsl): an SMTP server on 127.0.0.1 that offers STARTTLS (TLS 1.0 and later, as Mono's
' SmtpClient needs), accepts any AUTH LOGIN/PLAIN and writes each message to a folder of its own:
' message.eml as received, plus each attachment decoded under its file name.
' Usage: OPENSSL_CONF=stubs/Smtp/openssl.cnf dotnet Smtp.dll PORT FOLDER. At the first start it makes
' a CA and a certificate for localhost and 127.0.0.1 in FOLDER (ca.crt, servidor.pfx); the program
' must trust ca.crt (cert-sync --user FOLDER/ca.crt).
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Authentication
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Module Program

    Private Pasta As String
    Private Certificado As X509Certificate2
    Private Contador As Integer

    Function Main(args As String()) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: Smtp PORT FOLDER")
            Return 2
        End If
        ' TLS 1.0 needs OpenSSL's security level 0, which only its settings file can give:
        ' start it with OPENSSL_CONF=stubs/Smtp/openssl.cnf.
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("OPENSSL_CONF")) Then Console.Error.WriteLine("SMTP: OPENSSL_CONF is not set; Mono's TLS 1.0 will be refused")
        Pasta = Path.GetFullPath(args(1))
        Directory.CreateDirectory(Pasta)
        Certificado = CarregaCertificado()
        Dim ouvinte As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        ouvinte.Start()
        Console.WriteLine("SMTP stand-in on 127.0.0.1:" & args(0) & ", messages in " & Pasta)
        Do
            Dim cliente = ouvinte.AcceptTcpClient()
            Dim t As New Thread(Sub() Atende(cliente)) With {.IsBackground = True}
            t.Start()
        Loop
    End Function

    ''' <summary>The server certificate, signed by a CA of its own; both are made once and kept in the folder.</summary>
    Private Function CarregaCertificado() As X509Certificate2
        Dim pfx = Path.Combine(Pasta, "servidor.pfx")
        If Not File.Exists(pfx) Then
            Using chaveCa = RSA.Create(2048), chave = RSA.Create(2048)
                Dim pedidoCa As New CertificateRequest("CN=WeldaVex SMTP stand-in CA", chaveCa, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1)
                pedidoCa.CertificateExtensions.Add(New X509BasicConstraintsExtension(True, False, 0, True))
                pedidoCa.CertificateExtensions.Add(New X509KeyUsageExtension(X509KeyUsageFlags.KeyCertSign Or X509KeyUsageFlags.CrlSign, True))
                Using ca = pedidoCa.CreateSelfSigned(DateTimeOffset.Now.AddDays(-1), DateTimeOffset.Now.AddYears(10))
                    Dim pedido As New CertificateRequest("CN=localhost", chave, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1)
                    Dim nomes As New SubjectAlternativeNameBuilder
                    nomes.AddDnsName("localhost")
                    nomes.AddDnsName("127.0.0.1")
                    nomes.AddIpAddress(IPAddress.Loopback)
                    pedido.CertificateExtensions.Add(nomes.Build())
                    pedido.CertificateExtensions.Add(New X509KeyUsageExtension(X509KeyUsageFlags.DigitalSignature Or X509KeyUsageFlags.KeyEncipherment, False))
                    pedido.CertificateExtensions.Add(New X509EnhancedKeyUsageExtension(New OidCollection From {New Oid("1.3.6.1.5.5.7.3.1")}, False))
                    Dim serie = BitConverter.GetBytes(DateTime.Now.Ticks)
                    Using servidor = pedido.Create(ca, DateTimeOffset.Now.AddDays(-1), DateTimeOffset.Now.AddYears(5), serie)
                        File.WriteAllBytes(pfx, servidor.CopyWithPrivateKey(chave).Export(X509ContentType.Pfx))
                    End Using
                    File.WriteAllText(Path.Combine(Pasta, "ca.crt"), ca.ExportCertificatePem() & vbLf)
                End Using
            End Using
        End If
        Return X509CertificateLoader.LoadPkcs12FromFile(pfx, Nothing)
    End Function

    Private Sub Atende(cliente As TcpClient)
        Try
            Using cliente
                Dim fluxo As Stream = cliente.GetStream()
                Dim leitor As New LeitorLinhas(fluxo)
                Escreve(fluxo, "220 localhost ESMTP WeldaVex stand-in")
                Dim seguro = False
                Dim remetente = "", destinos As New List(Of String)
                Do
                    Dim linha = leitor.Linha()
                    If linha Is Nothing Then Exit Do
                    Dim cmd = linha.ToUpperInvariant()
                    If cmd.StartsWith("EHLO") OrElse cmd.StartsWith("HELO") Then
                        Escreve(fluxo, "250-localhost" & vbCrLf & If(seguro, "", "250-STARTTLS" & vbCrLf) & "250-AUTH PLAIN LOGIN" & vbCrLf & "250 8BITMIME")
                    ElseIf cmd = "STARTTLS" Then
                        Escreve(fluxo, "220 Ready to start TLS")
                        Dim ssl As New SslStream(fluxo, False)
                        ssl.AuthenticateAsServer(Certificado, False, SslProtocols.Tls Or SslProtocols.Tls11 Or SslProtocols.Tls12 Or SslProtocols.Tls13, False)
                        fluxo = ssl
                        leitor = New LeitorLinhas(fluxo)
                        ' The sender and recipients collected before STARTTLS are kept after the
                        ' handshake, whereas RFC 3207 has an SMTP server discard such state and
                        ' expect a fresh EHLO.
                        seguro = True
                    ElseIf cmd.StartsWith("AUTH LOGIN") Then
                        If cmd.Length <= 10 Then Escreve(fluxo, "334 VXNlcm5hbWU6") : leitor.Linha()
                        Escreve(fluxo, "334 UGFzc3dvcmQ6") : leitor.Linha()
                        Escreve(fluxo, "235 Authentication successful")
                    ElseIf cmd.StartsWith("AUTH PLAIN") Then
                        If cmd.Length <= 10 Then Escreve(fluxo, "334 ") : leitor.Linha()
                        Escreve(fluxo, "235 Authentication successful")
                    ElseIf cmd.StartsWith("MAIL FROM:") Then
                        remetente = linha.Substring(10).Trim() : destinos.Clear()
                        Escreve(fluxo, "250 OK")
                    ElseIf cmd.StartsWith("RCPT TO:") Then
                        ' RCPT TO is accepted even before any MAIL FROM, where an RFC 5321 server
                        ' answers 503 to commands out of sequence.
                        destinos.Add(linha.Substring(8).Trim())
                        Escreve(fluxo, "250 OK")
                    ElseIf cmd = "DATA" Then
                        Escreve(fluxo, "354 End data with <CR><LF>.<CR><LF>")
                        Dim texto As New StringBuilder
                        Do
                            Dim l = leitor.Linha()
                            If l Is Nothing OrElse l = "." Then Exit Do
                            texto.Append(If(l.StartsWith(".."), l.Substring(1), l)).Append(vbCrLf)
                        Loop
                        ' The recipient list is not cleared after the message, so a later RCPT TO
                        ' without a new MAIL FROM adds to the previous recipients, and DATA is
                        ' taken even with no recipients; RFC 5321 ends the transaction once a
                        ' message is accepted and refuses DATA without recipients.
                        Grava(remetente, destinos, texto.ToString())
                        Escreve(fluxo, "250 OK queued")
                    ElseIf cmd = "QUIT" Then
                        Escreve(fluxo, "221 Bye")
                        Exit Do
                    Else
                        ' Every other command, including unknown ones, gets 250 OK here, where an
                        ' RFC 5321 server answers 500 or 502 to commands it does not recognise.
                        Escreve(fluxo, "250 OK")
                    End If
                Loop
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("SMTP: " & ex.Message)
        End Try
    End Sub

    ''' <summary>Writes the message and its decoded attachments into a new folder; the folder appears complete (renamed at the end).</summary>
    Private Sub Grava(remetente As String, destinos As List(Of String), texto As String)
        Dim nome = DateTime.Now.ToString("yyyyMMdd-HHmmss") & "-" & Interlocked.Increment(Contador).ToString("0000")
        Dim temp = Path.Combine(Pasta, "." & nome)
        Directory.CreateDirectory(temp)
        File.WriteAllText(Path.Combine(temp, "message.eml"), "X-Envelope-From: " & remetente & vbCrLf & "X-Envelope-To: " & String.Join(", ", destinos) & vbCrLf & texto, Encoding.Latin1)
        ' Each MIME part with a file name and base64 body is an attachment.
        For Each parte In Regex.Split(texto, "\r\n--[^\r\n]+\r\n")
            Dim fim = parte.IndexOf(vbCrLf & vbCrLf)
            If fim < 0 Then Continue For
            Dim cabeca = Regex.Replace(parte.Substring(0, fim), "\r\n[ \t]+", " ")
            Dim arquivo = Regex.Match(cabeca, "(?:file)?name=""?([^"";\r\n]+)""?", RegexOptions.IgnoreCase)
            If Not arquivo.Success OrElse Not Regex.IsMatch(cabeca, "Content-Transfer-Encoding:\s*base64", RegexOptions.IgnoreCase) Then Continue For
            Dim corpo = parte.Substring(fim + 4)
            Dim corte = corpo.IndexOf(vbCrLf & "--")
            If corte >= 0 Then corpo = corpo.Substring(0, corte)
            File.WriteAllBytes(Path.Combine(temp, Path.GetFileName(arquivo.Groups(1).Value.Trim())), Convert.FromBase64String(Regex.Replace(corpo, "\s", "")))
        Next
        Directory.Move(temp, Path.Combine(Pasta, nome))
        Console.WriteLine("SMTP: message " & nome & " from " & remetente)
    End Sub

    Private Sub Escreve(fluxo As Stream, texto As String)
        Dim b = Encoding.ASCII.GetBytes(texto & vbCrLf)
        fluxo.Write(b, 0, b.Length)
        fluxo.Flush()
    End Sub

    ''' <summary>Reads CRLF lines byte by byte, so nothing past STARTTLS is buffered before the TLS handshake.</summary>
    Private Class LeitorLinhas
        Private ReadOnly Fluxo As Stream
        Sub New(f As Stream)
            Fluxo = f
        End Sub
        Function Linha() As String
            Dim bytes As New List(Of Byte)
            Do
                Dim b = Fluxo.ReadByte()
                If b < 0 Then Return If(bytes.Count = 0, Nothing, Encoding.Latin1.GetString(bytes.ToArray()))
                If b = 10 Then Exit Do
                bytes.Add(CByte(b))
            Loop
            If bytes.Count > 0 AndAlso bytes(bytes.Count - 1) = 13 Then bytes.RemoveAt(bytes.Count - 1)
            Return Encoding.Latin1.GetString(bytes.ToArray())
        End Function
    End Class

End Module
