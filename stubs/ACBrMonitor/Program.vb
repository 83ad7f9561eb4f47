' Stand-in for ACBrMonitor (Projeto ACBr), which WeldaVex drives with one command at a time written to
' <wLocalACBr>/ENT.Txt. It reads the program's local settings file (WeldaVex.cfg: line 3 wLocalACBr,
' line 8 wLocalNFePDF) again on every round, takes ENT.Txt every 100 ms, runs the command, answers in
' SAI.Txt ("OK: ..." or "ERRO: ...") and deletes ENT.Txt, as ACBrMonitor does:
'   NFE.ImprimirDanfePDF(<procNFe.xml>)    DANFE as PDF in <wLocalNFePDF>/<CNPJ>/NFe/20YYMM/NFe/<key>-nfe.pdf
'   NFE.ImprimirDanfe(<procNFe.xml>, ...)  DANFE printed on the default printer (lp)
'   NFE.ImprimirEvento(<procEventoNFe.xml>, ...)  event printed on the default printer
'   BOLETO.LimparLista / ConfigurarDados(cedente.ini) / IncluirTitulos(titulos.ini,I) / Imprimir   bank slips:
'                                          one page with a slip a title, from the values of the ini files
' The DANFE is a plain text page made from the XML, not the official layout.
' Usage: dotnet ACBrMonitor.dll PATH/WeldaVex.cfg
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Xml.Linq

Module Program

    ' bank slips: the issuing company and its account (ConfigurarDados) and the titles (IncluirTitulos)
    Private Cedente As New Dictionary(Of String, Dictionary(Of String, String))
    Private ReadOnly Titulos As New List(Of Dictionary(Of String, String))

    Function Main(args As String()) As Integer
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: ACBrMonitor PATH/WeldaVex.cfg")
            Return 2
        End If
        Dim cfg = Path.GetFullPath(args(0))
        Console.WriteLine("ACBrMonitor stand-in reading " & cfg)
        Dim antes As Long = -1
        Do
            Try
                Dim linhas = If(File.Exists(cfg), File.ReadAllLines(cfg), {})
                If linhas.Length >= 8 AndAlso Directory.Exists(linhas(2).Trim()) Then
                    Dim ent = Directory.GetFiles(linhas(2).Trim()).FirstOrDefault(Function(f) Path.GetFileName(f).ToLowerInvariant() = "ent.txt")
                    Dim tamanho = If(ent Is Nothing, -1L, New FileInfo(ent).Length)
                    ' taken once it has content that stayed the same over one round
                    If tamanho > 0 AndAlso tamanho = antes Then
                        Dim comando = File.ReadAllText(ent, Encoding.Latin1).Trim()
                        File.Delete(ent)
                        tamanho = -1
                        Dim resposta As String
                        Try
                            resposta = "OK: " & Executa(comando, linhas(7).Trim())
                        Catch ex As Exception
                            resposta = "ERRO: " & ex.Message
                        End Try
                        File.WriteAllText(Path.Combine(linhas(2).Trim(), "SAI.Txt"), resposta & vbCrLf, Encoding.Latin1)
                        Console.WriteLine("ACBr: " & comando & " -> " & resposta)
                    End If
                    antes = tamanho
                End If
            Catch ex As Exception
                Console.Error.WriteLine("ACBr: " & ex.Message)
            End Try
            Thread.Sleep(100)
        Loop
    End Function

    Private Function Executa(comando As String, pastaPdf As String) As String
        Dim m = Regex.Match(comando, "^\s*([\w.]+)\s*(?:\((.*?)\)?)?\s*$", RegexOptions.Singleline)
        Dim nome = m.Groups(1).Value.ToUpperInvariant()
        Dim args = m.Groups(2).Value.Split(","c).Select(Function(a) a.Trim().Replace("\", "/")).ToArray()
        Select Case nome
            Case "NFE.IMPRIMIRDANFEPDF"
                Dim chave = Chave44(args(0))
                Dim destino = Path.Combine(pastaPdf, chave.Substring(6, 14), "NFe", "20" & chave.Substring(2, 4), "NFe", chave & "-nfe.pdf")
                Directory.CreateDirectory(Path.GetDirectoryName(destino))
                File.WriteAllBytes(destino, Pdf(Danfe(args(0))))
                Return "Arquivo criado em: " & destino
            Case "NFE.IMPRIMIRDANFE"
                ' Only the XML path is used. ACBrMonitor also takes a printer name and a number of
                ' copies after it; here they are ignored, and one copy goes to the default
                ' printer.
                Return Imprime(Danfe(args(0)), "DANFE " & Chave44(args(0)))
            Case "NFE.IMPRIMIREVENTO"
                Return Imprime(Evento(args(0)), "Evento " & Path.GetFileNameWithoutExtension(args(0)))
            Case "BOLETO.LIMPARLISTA"
                Titulos.Clear()
                Return "Lista limpa"
            Case "BOLETO.CONFIGURARDADOS"
                Cedente = Ini(args(0))
                Return "Dados lidos de " & args(0)
            Case "BOLETO.INCLUIRTITULOS"
                Titulos.AddRange(Ini(args(0)).Where(Function(s) s.Key.StartsWith("Titulo", StringComparison.OrdinalIgnoreCase)).Select(Function(s) s.Value))
                Return Titulos.Count & " titulo(s) na lista"
            Case "BOLETO.IMPRIMIR"
                If Titulos.Count = 0 Then Throw New InvalidOperationException("Nenhum titulo na lista")
                Dim c = Function(secao As String, campo As String) If(Cedente.ContainsKey(secao), Cedente(secao).GetValueOrDefault(campo, ""), "")
                Dim l As New List(Of String)
                For Each t In Titulos
                    l.AddRange({"Banco " & c("Banco", "Numero") & "   Agencia " & c("Conta", "Agencia") & "-" & c("Conta", "DigitoAgencia") & "   Conta " & c("Conta", "Conta") & "-" & c("Conta", "DigitoConta"),
                                "Cedente " & c("Cedente", "Nome") & "   CNPJ/CPF " & c("Cedente", "CNPJCPF"),
                                "Sacado " & t.GetValueOrDefault("Sacado.NomeSacado", "") & "   CNPJ/CPF " & t.GetValueOrDefault("Sacado.CNPJCPF", ""),
                                "Documento " & t.GetValueOrDefault("NumeroDocumento", "") & "   Nosso numero " & t.GetValueOrDefault("NossoNumero", "") & "   Carteira " & t.GetValueOrDefault("Carteira", ""),
                                "Emissao " & t.GetValueOrDefault("DataDocumento", "") & "   Vencimento " & t.GetValueOrDefault("Vencimento", "") & "   Valor " & t.GetValueOrDefault("ValorDocumento", ""), ""})
                Next
                Return Imprime(l, "Boletos")
        End Select
        Throw New InvalidOperationException("Comando não reconhecido: " & nome)
    End Function

    ''' <summary>The sections of an ini file, each with its keys.</summary>
    Private Function Ini(arquivo As String) As Dictionary(Of String, Dictionary(Of String, String))
        Dim r As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
        Dim secao As Dictionary(Of String, String) = Nothing
        For Each linha In File.ReadAllLines(Existe(arquivo), Encoding.Latin1).Select(Function(x) x.Trim())
            If linha.StartsWith("[") AndAlso linha.EndsWith("]") Then
                secao = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                r(linha.Trim("["c, "]"c)) = secao
            ElseIf secao IsNot Nothing AndAlso linha.Contains("="c) Then
                secao(linha.Substring(0, linha.IndexOf("="c)).Trim()) = linha.Substring(linha.IndexOf("="c) + 1).Trim()
            End If
        Next
        Return r
    End Function

    Private Function Existe(arquivo As String) As String
        If Not File.Exists(arquivo) Then Throw New FileNotFoundException("Arquivo não encontrado: " & arquivo)
        Return arquivo
    End Function

    Private Function Chave44(arquivo As String) As String
        Dim m = Regex.Match(Path.GetFileName(arquivo), "\d{44}")
        If Not m.Success Then Throw New ArgumentException("Chave não encontrada em " & arquivo)
        Return m.Value
    End Function

    Private Function Campo(x As XElement, nome As String) As String
        Dim e = x.Descendants().FirstOrDefault(Function(d) d.Name.LocalName = nome)
        Return If(e Is Nothing, "", e.Value)
    End Function

    ''' <summary>The DANFE's text: issuer, recipient, items, total and authorisation.</summary>
    Private Function Danfe(arquivo As String) As List(Of String)
        Dim x = XElement.Load(Existe(arquivo))
        Dim emit = x.Descendants().First(Function(d) d.Name.LocalName = "emit")
        Dim dest = x.Descendants().FirstOrDefault(Function(d) d.Name.LocalName = "dest")
        Dim l As New List(Of String) From {
            "DANFE - Documento Auxiliar da Nota Fiscal Eletronica",
            "NF-e No " & Campo(x, "nNF") & "  Serie " & Campo(x, "serie") & "  Emissao " & Campo(x, "dhEmi"),
            "Chave de acesso " & Campo(x, "chNFe"),
            "Natureza da operacao " & Campo(x, "natOp"),
            "Emitente " & Campo(emit, "xNome") & "  CNPJ " & Campo(emit, "CNPJ") & "  IE " & Campo(emit, "IE"),
            "Destinatario " & If(dest Is Nothing, "", Campo(dest, "xNome") & "  CNPJ/CPF " & Campo(dest, "CNPJ") & Campo(dest, "CPF")),
            ""}
        For Each prod In x.Descendants().Where(Function(d) d.Name.LocalName = "prod")
            l.Add(Campo(prod, "cProd") & "  " & Campo(prod, "xProd") & "  NCM " & Campo(prod, "NCM") & "  " & Campo(prod, "qCom") & " x " & Campo(prod, "vUnCom") & " = " & Campo(prod, "vProd"))
        Next
        l.Add("")
        l.Add("Valor total da nota " & Campo(x, "vNF"))
        l.Add("Protocolo de autorizacao " & Campo(x, "nProt") & "  " & Campo(x, "dhRecbto") & "  " & Campo(x, "xMotivo"))
        Return l
    End Function

    Private Function Evento(arquivo As String) As List(Of String)
        Dim x = XElement.Load(Existe(arquivo))
        Return New List(Of String) From {
            "Evento " & Campo(x, "tpEvento") & " - " & Campo(x, "descEvento") & "  Sequencia " & Campo(x, "nSeqEvento"),
            "Chave de acesso " & Campo(x, "chNFe"),
            "Data " & Campo(x, "dhEvento"), "",
            Campo(x, "xCorrecao") & Campo(x, "xJust"), "",
            "Protocolo " & Campo(x, "nProt") & "  " & Campo(x, "xMotivo")}
    End Function

    ''' <summary>Sends the page as PDF to the default printer.</summary>
    Private Function Imprime(linhas As List(Of String), titulo As String) As String
        Dim arquivo = Path.Combine(Path.GetTempPath(), "acbr-" & Guid.NewGuid().ToString("N") & ".pdf")
        File.WriteAllBytes(arquivo, Pdf(linhas))
        Dim inicio As New ProcessStartInfo("lp") With {.RedirectStandardOutput = True, .RedirectStandardError = True}
        For Each a In {"-t", titulo, arquivo} : inicio.ArgumentList.Add(a) : Next
        Using lp = Process.Start(inicio)
            Dim saida = lp.StandardOutput.ReadToEnd() & lp.StandardError.ReadToEnd()
            lp.WaitForExit()
            File.Delete(arquivo)
            If lp.ExitCode <> 0 Then Throw New InvalidOperationException("Impressora: " & saida.Trim())
            Return "Impresso: " & saida.Trim()
        End Using
    End Function

    ''' <summary>A one-page PDF (A4, Helvetica 9) with these lines.</summary>
    Private Function Pdf(linhas As List(Of String)) As Byte()
        Dim conteudo As New StringBuilder("BT /F1 9 Tf 30 800 Td 12 TL" & vbLf)
        ' At most 64 lines reach the page, and the PDF always has a single page, so longer texts
        ' are cut. ACBrMonitor's DANFE continues its items on further pages.
        For Each l In linhas.Take(64)
            conteudo.Append("(" & l.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*" & vbLf)
        Next
        conteudo.Append("ET")
        Dim objetos = {"<< /Type /Catalog /Pages 2 0 R >>",
                       "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                       "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Contents 4 0 R /Resources << /Font << /F1 5 0 R >> >> >>",
                       "<< /Length " & Encoding.Latin1.GetByteCount(conteudo.ToString()) & " >>" & vbLf & "stream" & vbLf & conteudo.ToString() & vbLf & "endstream",
                       "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"}
        Dim pdfTexto As New StringBuilder("%PDF-1.4" & vbLf)
        Dim posicoes As New List(Of Integer)
        For i = 0 To objetos.Length - 1
            posicoes.Add(Encoding.Latin1.GetByteCount(pdfTexto.ToString()))
            pdfTexto.Append((i + 1) & " 0 obj" & vbLf & objetos(i) & vbLf & "endobj" & vbLf)
        Next
        Dim xref = Encoding.Latin1.GetByteCount(pdfTexto.ToString())
        pdfTexto.Append("xref" & vbLf & "0 " & (objetos.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each p In posicoes
            pdfTexto.Append(p.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        pdfTexto.Append("trailer" & vbLf & "<< /Size " & (objetos.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Return Encoding.Latin1.GetBytes(pdfTexto.ToString())
    End Function

End Module
