Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Startup form. It checks the user against Usuarios and then stays alive, hidden, holding the
''' session's settings that the other forms read as Login.wXxx. Principal closes it to end the
''' program.
''' </summary>
Public Class Login

    ' Usuário
    Public wAcesso As Integer
    Public wUnidadeAcesso As String = ""
    Public wModulo As String = ""

    ' Configuração local (WeldaVex.cfg, uma linha por valor, ao lado do programa)
    Public wLinha1 As String = ""
    Public wLinha2 As String = ""
    Public wLocalACBr As String = ""
    Public wLocalFPro As String = ""
    Public wLocalImp As String = ""
    Public wLocalNFe As String = ""
    Public wLocalNFeXML As String = ""
    Public wLocalNFePDF As String = ""
    Public wLocalNFeVali As String = ""
    Public wcxbanco As String = ""
    Public wAcessoBanco As String = ""
    Public wChv_Key As String = ""

    ' Empresa
    Public wEmpreNome As String = ""
    Public wEmpEnder As String = ""
    Public wEmpreCnpj As String = ""
    Public wEmpNumer As String = ""
    Public wEmpreNFe As String = ""
    Public wEmpIPINFe As String = ""
    Public wLayoutNFe As String = ""
    Public wCSRT As String = ""
    Public wEmailFiscal As String = ""
    Public wwwtxtEmail As String = ""
    Public wwwSenhaEmail As String = ""
    Public wwwSerSMTP As String = ""
    Public wwwtxtPorta As String = ""
    Public wwwSTFin As String = ""
    Public wFranquias As String = ""
    Public wMostraContr As String = ""
    Public wwGrupo As String = ""
    ''' <summary>
    ''' Defaults to today and is replaced only when the company row's atualizacao holds a date.
    ''' </summary>
    Public wVerSistema As Date = Today

    Private Sub Login_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Ten slots, one per config line. If the file is missing or short, the unfilled slots stay
        ' Nothing, and VB's Trim turns them into "", so every setting ends up as at least an empty
        ' string.
        Dim linhas(9) As String
        Dim arquivo As String = Path.Combine(Application.StartupPath, "WeldaVex.cfg")
        ' Take(10) caps the copy, so extra lines in the file cannot overflow the ten-slot array.
        If File.Exists(arquivo) Then File.ReadAllLines(arquivo).Take(10).ToArray.CopyTo(linhas, 0)
        wLinha1 = Trim(linhas(0))
        wLinha2 = Trim(linhas(1))
        wLocalACBr = Trim(linhas(2))
        wLocalFPro = Trim(linhas(3))
        wLocalImp = Trim(linhas(4))
        wLocalNFe = Trim(linhas(5))
        wLocalNFeXML = Trim(linhas(6))
        wLocalNFePDF = Trim(linhas(7))
        wLocalNFeVali = Trim(linhas(8))
        ' The database login (line 10, user id and pwd) serves every connection the program builds.
        wAcessoBanco = Trim(linhas(9))
        wcxbanco = "Data Source=" & Trim(wLinha2) & ";Initial Catalog=DB_Adm;" & wAcessoBanco

        ' Chave gerada para o computador: a que Principal compara com a chave de ativação gravada
        ' em Empresa.chave_key.
        Dim hash() As Byte = MD5.Create.ComputeHash(Encoding.ASCII.GetBytes(Dns.GetHostName.ToUpper))
        wChv_Key = BitConverter.ToString(hash, 0, 8).Replace("-", "")

    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        Dim rd As SqlClient.SqlDataReader
        Try
            rd = New ClnLogin().LocalizarUsuario(UsernameTextBox.Text)
        Catch ex As Exception
            MessageBox.Show("Servidor não encontrado.." & vbCrLf & ex.Message, "Login", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' OrElse stops at the first failure, so senha and estatus are read only when a row exists.
        ' The typed password is passed through Crypt and compared with the stored value, after
        ' trimming both. A missing user, a wrong password and a status other than "A" all give the
        ' same message.
        If Not rd.Read OrElse Trim(rd("senha").ToString) <> Trim(Crypt(Trim(PasswordTextBox.Text))) OrElse rd("estatus").ToString <> "A" Then
            rd.Close()
            MessageBox.Show("Usuário ou senha inválidos..", "Login", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            PasswordTextBox.Clear()
            PasswordTextBox.Focus()
            Exit Sub
        End If
        ' Val yields 0 when acesso is not numeric.
        wAcesso = Val(rd("acesso").ToString)
        wUnidadeAcesso = Trim(rd("unidade").ToString)
        rd.Close()

        ' Runs only after the credentials pass, once the user's reader has been closed.
        With New ClnLogin
            .Usuario = Trim(UsernameTextBox.Text)
            .Alterar()
        End With

        ' If VerifiEmp returns no row, every company field keeps its empty default.
        rd = New ClnVendas().VerifiEmp("")
        If rd.Read Then
            wEmpreNome = Trim(rd("razao").ToString)
            wEmpEnder = Trim(rd("endereco").ToString)
            wEmpreCnpj = Trim(rd("cnpj").ToString)
            wEmpNumer = Trim(rd("numero").ToString)
            wEmpreNFe = Trim(rd("nfe").ToString)
            wEmpIPINFe = Trim(rd("ipinfe").ToString)
            wLayoutNFe = Trim(rd("layoutnfe").ToString)
            wCSRT = Trim(rd("csrt").ToString)
            wEmailFiscal = Trim(rd("emailfiscal").ToString)
            wwwtxtEmail = Trim(rd("email").ToString)
            wwwSenhaEmail = Trim(rd("senhaemail").ToString)
            wwwSerSMTP = Trim(rd("smtp").ToString)
            wwwtxtPorta = Trim(rd("porta").ToString)
            wwwSTFin = Trim(rd("stfin").ToString)
            wFranquias = Trim(rd("franquias").ToString)
            wMostraContr = Trim(rd("mostracontr").ToString)
            wwGrupo = Trim(rd("grupo").ToString)
            If IsDate(rd("atualizacao")) Then wVerSistema = CDate(rd("atualizacao")).Date
        End If
        rd.Close()

        ' Hide rather than Close keeps this form, and the settings it holds, alive for the other
        ' forms.
        Me.Hide()
        Principal.Show()

    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shifts each character by 128 (down when above 128, up when below), so the same call encodes
    ''' and decodes the stored passwords and keys.
    ''' </summary>
    Public Function Crypt(ByVal Text As String) As String
        Dim I As Integer
        Dim Cripto As String = ""

        ' Mid and Asc are 1-based, so the loop runs from the first character to Len(Text).
        For I = 1 To Len(Text)
            ' For example, "A" (65) becomes Chr(193), and a second pass turns 193 back into 65.
            If Asc(Mid(Text, I, 1)) < 128 Then
                ' Cripto is a String that holds the shifted code as text. CInt converts it back
                ' before Chr.
                Cripto = Asc(Mid(Text, I, 1)) + 128
            Else
                If Asc(Mid(Text, I, 1)) > 128 Then
                    Cripto = Asc(Mid(Text, I, 1)) - 128
                End If
            End If
            ' The Mid statement overwrites the character in place in the ByVal copy of Text, so
            ' the caller's string is left unchanged.
            Mid(Text, I, 1) = Chr(CInt(Cripto))
        Next
        Return Text
    End Function

End Class
