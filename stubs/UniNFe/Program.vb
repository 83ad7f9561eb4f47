' Stand-in for UniNFe (Unimake), the program that signs WeldaVex's NF-e files and sends them to the
' tax authority, and for the internet the program checks before an NF-e. No tax-authority server is
' rebuilt: each request is answered as authorised, from what the program wrote.
' It reads the program's local settings file (WeldaVex.cfg: line 6 wLocalNFe, 7 wLocalNFeXML, 9 wLocalNFeVali)
' again on every round, and every 100 ms takes the finished files of <wLocalNFe>/<CNPJ>/Envio:
'   NFe<key>-nfe.xml, NFe<key>-env-dpec.xml -> <wLocalNFeXML>/<CNPJ>/Enviado/Autorizados/20YYMM/NFe<key>-procNFe.xml
'   <NFe><key>-<seq>-env-cce.txt, -env-canc.txt (event, UniNFe TXT "campo|valor")
'                                           -> .../Autorizados/<yyyyMM now>/<key>_<seq>-procEventoNFe.xml (110110)
'                                              or <key>_<tpEvento>_<seq>-procEventoNFe.xml (other events)
'   <name>-ped-inu.txt (number range voided) -> .../Autorizados/<yyyyMM now>/<name>-procInutNFe.xml
' as UniNFe does (the request leaves Envio). NF-e XML written only in the program's folder (beside
' WeldaVex.cfg: Cupom's Gerar NFe) is authorised the same way, and left where it is.
' With a second argument it answers every HTTP request on 127.0.0.1:PORT with 200 OK: the program's
' internet check (ClnVendas.ExiteConexaoInternet) reaches it through http_proxy.
' The CNPJs after the port are the companies set up in it: it makes their folders <wLocalNFe>/<CNPJ>/Envio
' and <wLocalNFeVali>/<CNPJ>/Validar, as UniNFe does for each company.
' Usage: dotnet UniNFe.dll PATH/WeldaVex.cfg [HTTPPORT [CNPJ ...]]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Security
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Module Program

    Private ReadOnly Tamanhos As New Dictionary(Of String, Long)
    Private Sequencia As Integer

    Function Main(args As String()) As Integer
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: UniNFe PATH/WeldaVex.cfg [HTTPPORT [CNPJ ...]]")
            Return 2
        End If
        Dim cfg = Path.GetFullPath(args(0))
        If args.Length > 1 Then
            Dim t As New Thread(Sub() Internet(Integer.Parse(args(1)))) With {.IsBackground = True}
            t.Start()
        End If
        Console.WriteLine("UniNFe stand-in reading " & cfg)
        Do
            Try
                If File.Exists(cfg) Then Rodada(cfg, args.Skip(2))
            Catch ex As Exception
                Console.Error.WriteLine("UniNFe: " & ex.Message)
            End Try
            Thread.Sleep(100)
        Loop
    End Function

    Private Sub Rodada(cfg As String, empresas As IEnumerable(Of String))
        Dim linhas = File.ReadAllLines(cfg)
        If linhas.Length < 9 Then Exit Sub
        Dim envio = linhas(5).Trim(), xml = linhas(6).Trim()
        For Each cnpj In empresas
            If envio <> "" Then Directory.CreateDirectory(Path.Combine(envio, cnpj, "Envio"))
            If linhas(8).Trim() <> "" Then Directory.CreateDirectory(Path.Combine(linhas(8).Trim(), cnpj, "Validar"))
        Next
        If envio = "" OrElse xml = "" OrElse Not Directory.Exists(envio) Then Exit Sub
        For Each pasta In Directory.GetDirectories(envio)
            Dim cnpj = Path.GetFileName(pasta)
            If Not Directory.Exists(Path.Combine(pasta, "Envio")) Then Continue For
            For Each arquivo In Directory.GetFiles(Path.Combine(pasta, "Envio"))
                If Not Pronto(arquivo) Then Continue For
                Dim nome = Path.GetFileName(arquivo)
                Dim feito = False
                If nome.EndsWith("-nfe.xml") OrElse nome.EndsWith("-env-dpec.xml") Then
                    feito = Autoriza(arquivo, xml)
                ElseIf nome.EndsWith("-env-cce.txt") OrElse nome.EndsWith("-env-canc.txt") Then
                    feito = Evento(arquivo, Path.Combine(xml, cnpj))
                ElseIf nome.EndsWith("-ped-inu.txt") Then
                    feito = Inutiliza(arquivo, Path.Combine(xml, cnpj))
                End If
                If feito Then File.Delete(arquivo) : Tamanhos.Remove(arquivo)
            Next
        Next
        ' NF-e written in the program's own folder only
        For Each arquivo In Directory.GetFiles(Path.GetDirectoryName(cfg), "NFe*.xml")
            Dim chave = Regex.Match(Path.GetFileName(arquivo), "^NFe(\d{44})(-env-dpec)?\.xml$")
            If chave.Success AndAlso Not File.Exists(Autorizado(xml, chave.Groups(1).Value)) AndAlso Pronto(arquivo) Then Autoriza(arquivo, xml)
        Next
    End Sub

    ''' <summary>A file is taken once it has content that stayed the same over one round (the program opens its writers before it builds the text).</summary>
    Private Function Pronto(arquivo As String) As Boolean
        Dim tamanho = New FileInfo(arquivo).Length
        Dim antes As Long = -1
        Tamanhos.TryGetValue(arquivo, antes)
        Tamanhos(arquivo) = tamanho
        Return tamanho > 0 AndAlso tamanho = antes
    End Function

    Private Function Autorizado(xml As String, chave As String) As String
        Return Path.Combine(xml, chave.Substring(6, 14), "Enviado", "Autorizados", "20" & chave.Substring(2, 4), "NFe" & chave & "-procNFe.xml")
    End Function

    Private Function Autoriza(arquivo As String, xml As String) As Boolean
        Dim texto = File.ReadAllText(arquivo)
        Dim chave = Regex.Match(Path.GetFileName(arquivo), "NFe(\d{44})").Groups(1).Value
        If chave = "" OrElse Not texto.TrimEnd().EndsWith("</NFe>") Then Return False
        Dim nfe = Regex.Replace(texto, "^\s*<\?xml[^>]*\?>\s*", "").TrimEnd()
        Dim tpAmb = Regex.Match(texto, "<tpAmb>(\d)</tpAmb>").Groups(1).Value
        Dim destino = Autorizado(xml, chave)
        Directory.CreateDirectory(Path.GetDirectoryName(destino))
        File.WriteAllText(destino, "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf &
            "<nfeProc versao=""4.00"" xmlns=""http://www.portalfiscal.inf.br/nfe"">" & vbCrLf & nfe & vbCrLf &
            "<protNFe versao=""4.00""><infProt><tpAmb>" & tpAmb & "</tpAmb><verAplic>UniNFe-stand-in</verAplic><chNFe>" & chave &
            "</chNFe><dhRecbto>" & Agora() & "</dhRecbto><nProt>" & Protocolo() & "</nProt><cStat>100</cStat><xMotivo>Autorizado o uso da NF-e</xMotivo></infProt></protNFe>" & vbCrLf &
            "</nfeProc>" & vbCrLf, New UTF8Encoding(False))
        Console.WriteLine("UniNFe: authorised " & destino)
        Return True
    End Function

    ''' <summary>Fields of a UniNFe TXT request, one "campo|valor" a line.</summary>
    Private Function Campos(arquivo As String) As Dictionary(Of String, String)
        Dim c As New Dictionary(Of String, String)
        For Each l In File.ReadAllLines(arquivo, Encoding.Latin1)
            Dim i = l.IndexOf("|")
            If i > 0 Then c(l.Substring(0, i).Trim()) = l.Substring(i + 1).Trim()
        Next
        Return c
    End Function

    Private Function Evento(arquivo As String, pasta As String) As Boolean
        Dim c = Campos(arquivo)
        If Not c.ContainsKey("chNFe") OrElse Not c.ContainsKey("tpEvento") Then Return False
        Dim seq = Regex.Match(Path.GetFileName(arquivo), "-(\d+)-env-").Groups(1).Value
        If seq = "" Then seq = CInt(Val(c.GetValueOrDefault("nSeqEvento", "1"))).ToString("00")
        Dim tp = c("tpEvento")
        Dim nome = c("chNFe") & "_" & If(tp = "110110", "", tp & "_") & seq & "-procEventoNFe.xml"
        Dim detalhe As New StringBuilder
        For Each campo In {"descEvento", "nProt", "xJust", "xCorrecao", "xCondUso"}
            If c.ContainsKey(campo) Then detalhe.Append("<" & campo & ">" & SecurityElement.Escape(c(campo)) & "</" & campo & ">")
        Next
        Dim destino = Path.Combine(pasta, "Enviado", "Autorizados", DateTime.Now.ToString("yyyyMM"), nome)
        Directory.CreateDirectory(Path.GetDirectoryName(destino))
        File.WriteAllText(destino, "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf &
            "<procEventoNFe versao=""1.00"" xmlns=""http://www.portalfiscal.inf.br/nfe""><evento versao=""1.00""><infEvento Id=""ID" & tp & c("chNFe") & seq & """>" &
            "<cOrgao>" & c.GetValueOrDefault("cOrgao") & "</cOrgao><tpAmb>" & c.GetValueOrDefault("tpAmb") & "</tpAmb><CNPJ>" & c.GetValueOrDefault("CNPJ") & "</CNPJ><chNFe>" & c("chNFe") &
            "</chNFe><dhEvento>" & c.GetValueOrDefault("dhEvento") & "</dhEvento><tpEvento>" & tp & "</tpEvento><nSeqEvento>" & c.GetValueOrDefault("nSeqEvento") &
            "</nSeqEvento><verEvento>1.00</verEvento><detEvento versao=""1.00"">" & detalhe.ToString() & "</detEvento></infEvento></evento>" &
            "<retEvento versao=""1.00""><infEvento><tpAmb>" & c.GetValueOrDefault("tpAmb") & "</tpAmb><verAplic>UniNFe-stand-in</verAplic><cOrgao>" & c.GetValueOrDefault("cOrgao") &
            "</cOrgao><cStat>135</cStat><xMotivo>Evento registrado e vinculado a NF-e</xMotivo><chNFe>" & c("chNFe") & "</chNFe><tpEvento>" & tp & "</tpEvento><nSeqEvento>" &
            c.GetValueOrDefault("nSeqEvento") & "</nSeqEvento><dhRegEvento>" & Agora() & "</dhRegEvento><nProt>" & Protocolo() & "</nProt></infEvento></retEvento></procEventoNFe>" & vbCrLf,
            New UTF8Encoding(False))
        Console.WriteLine("UniNFe: event " & destino)
        Return True
    End Function

    Private Function Inutiliza(arquivo As String, pasta As String) As Boolean
        Dim c = Campos(arquivo)
        If Not c.ContainsKey("nNFFin") OrElse Not c.ContainsKey("xJust") Then Return False
        Dim destino = Path.Combine(pasta, "Enviado", "Autorizados", DateTime.Now.ToString("yyyyMM"), Path.GetFileName(arquivo).Replace("-ped-inu.txt", "-procInutNFe.xml"))
        Directory.CreateDirectory(Path.GetDirectoryName(destino))
        Dim infInut As New StringBuilder
        For Each campo In {"tpAmb", "cUF", "ano", "CNPJ", "mod", "serie", "nNFIni", "nNFFin", "xJust"}
            infInut.Append("<" & campo & ">" & SecurityElement.Escape(c.GetValueOrDefault(campo)) & "</" & campo & ">")
        Next
        File.WriteAllText(destino, "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf &
            "<ProcInutNFe versao=""4.00"" xmlns=""http://www.portalfiscal.inf.br/nfe""><inutNFe versao=""4.00""><infInut>" & infInut.ToString() & "</infInut></inutNFe>" &
            "<retInutNFe versao=""4.00""><infInut><tpAmb>" & c.GetValueOrDefault("tpAmb") & "</tpAmb><verAplic>UniNFe-stand-in</verAplic><cStat>102</cStat><xMotivo>Inutilizacao de numero homologado</xMotivo>" &
            "<nNFIni>" & c("nNFIni") & "</nNFIni><nNFFin>" & c("nNFFin") & "</nNFFin><dhRecbto>" & Agora() & "</dhRecbto><nProt>" & Protocolo() & "</nProt></infInut></retInutNFe></ProcInutNFe>" & vbCrLf,
            New UTF8Encoding(False))
        Console.WriteLine("UniNFe: voided " & destino)
        Return True
    End Function

    Private Function Agora() As String
        Return DateTime.Now.ToString("yyyy-MM-ddTHH:mm:sszzz")
    End Function

    Private Function Protocolo() As String
        Sequencia += 1
        Return "135" & DateTime.Now.ToString("yy") & (DateTime.Now.Ticks \ 10000000 Mod 100000000).ToString("00000000") & (Sequencia Mod 100).ToString("00")
    End Function

    ''' <summary>Any HTTP request gets 200 OK.</summary>
    Private Sub Internet(porta As Integer)
        Dim ouvinte As New TcpListener(IPAddress.Loopback, porta)
        ouvinte.Start()
        Do
            Try
                Using cliente = ouvinte.AcceptTcpClient(), fluxo = cliente.GetStream()
                    Dim leitor As New StreamReader(fluxo, Encoding.ASCII)
                    Do
                        Dim l = leitor.ReadLine()
                        If String.IsNullOrEmpty(l) Then Exit Do
                    Loop
                    Dim resposta = Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/plain" & vbCrLf & "Content-Length: 2" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & "OK")
                    fluxo.Write(resposta, 0, resposta.Length)
                End Using
            Catch ex As Exception
                Console.Error.WriteLine("HTTP: " & ex.Message)
            End Try
        Loop
    End Sub

End Module
