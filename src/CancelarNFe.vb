Imports System.IO
Imports System.Text.RegularExpressions

Public Class CancelarNFe

    ''' <summary>
    ''' The NF-e comes from the NFe form: its key ("NFe" + 44 digits) and, when UniNFe has already
    ''' returned the authorised file, the authorisation protocol read from it.
    ''' </summary>
    Private Sub CancelarNFe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The key is expected as "NFe" followed by 44 digits, 47 characters in all, which
        ' btnCancelar checks.
        txtChave.Text = Trim(NFe.txtChavNFe.Text)
        txtProtocolo.Text = ""
        txtJustificativa.Text = ""
        Try
            ' The folder name is "20" followed by key characters 5 to 8, and the file is the key
            ' plus "-procNFe.xml". If the key is short or the file is missing, the exception is
            ' swallowed.
            Dim autorizada As String = File.ReadAllText(Login.wLocalNFeXML & "\" & NFe.lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Enviado\Autorizados\20" & txtChave.Text.Substring(5, 2) & txtChave.Text.Substring(7, 2) & "\" & txtChave.Text & "-procNFe.xml")
            ' The digits of the first nProt element are taken. With no match the value is empty,
            ' and the user must type the protocol.
            txtProtocolo.Text = Regex.Match(autorizada, "<nProt>(\d+)</nProt>").Groups(1).Value
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the cancellation event (110111) for UniNFe in its TXT layout, as the correction letter
    ''' does (NFe.btnCC_Click): a copy in the program's folder and the request in the send folder.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Cancellation proceeds only for a 47-character key and when Login.wEmpreNFe is "S".
        ' Otherwise the message in the Else branch is shown.
        If txtChave.Text.Length = 47 And Login.wEmpreNFe = "S" Then
            ' The protocol is required to have at least 15 characters after trimming.
            If Trim(txtProtocolo.Text).Length < 15 Then
                MessageBox.Show("Informe o Protocolo de Autorização da NF-e", "Atenção")
                txtProtocolo.Focus()
                Exit Sub
            End If
            If Trim(txtJustificativa.Text).Length < 15 Then
                MessageBox.Show("A Justificativa deve ter no mínimo 15 caracteres", "Atenção")
                txtJustificativa.Focus()
                Exit Sub
            End If
            Dim a As Integer = CStr(MessageBox.Show("Deseja realmente Cancelar esta NF-e? ", "Cancelamento de NF-e", MessageBoxButtons.YesNo))
            If a = DialogResult.Yes Then
                Dim alterados_Str As String = ""

                ' Both writers are opened before the text is built. The copy in the startup folder
                ' uses the same file name as the request in Envio.
                Dim xmlarq2 As StreamWriter = New StreamWriter(Application.StartupPath & "\" & txtChave.Text & "-01-env-canc.txt")
                Dim xmlarq5 As StreamWriter = New StreamWriter(Login.wLocalNFe & "\" & NFe.lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Envio\" & txtChave.Text & "-01-env-canc.txt")
                ' Month, day and hour are not zero-padded, so the lot id varies between 5 and 8
                ' characters.
                alterados_Str = alterados_Str & "idLote|00" + Trim(CStr(DateTime.Now.Month)) + Trim(CStr(DateTime.Now.Day)) + Trim(CStr(DateTime.Now.Hour)) + vbCrLf
                alterados_Str = alterados_Str & "evento|1" & vbCrLf
                ' The event Id is "ID110111", then the 44 key digits, then "01" for sequence 1,
                ' giving 54 characters.
                alterados_Str = alterados_Str & "Id|ID110111" & txtChave.Text.Substring(3, 44) & "01" & vbCrLf
                alterados_Str = alterados_Str & "cOrgao|35" & vbCrLf
                alterados_Str = alterados_Str & "tpAmb|" & NFe.lblCondNFe.Text.Substring(0, 1) & vbCrLf
                ' The CNPJ is cut from characters 9 to 22 of the key. The folder paths instead use
                ' the CNPJ from NFe.lblCNPJ.
                alterados_Str = alterados_Str & "CNPJ|" & txtChave.Text.Substring(9, 14) & vbCrLf
                alterados_Str = alterados_Str & "chNFe|" & txtChave.Text.Substring(3, 44) & vbCrLf
                ' The format includes the local UTC offset, such as "-03:00", after the seconds.
                alterados_Str = alterados_Str & "dhEvento|" & DateTime.Now.ToString("yyyy-MM-ddTHH:mm:sszzz") & vbCrLf
                alterados_Str = alterados_Str & "tpEvento|110111" & vbCrLf
                alterados_Str = alterados_Str & "nSeqEvento|1" & vbCrLf
                alterados_Str = alterados_Str & "verEvento|1.00" & vbCrLf
                alterados_Str = alterados_Str & "descEvento|Cancelamento" & vbCrLf
                alterados_Str = alterados_Str & "nProt|" & Trim(txtProtocolo.Text) & vbCrLf
                alterados_Str = alterados_Str & "xJust|" & Trim(txtJustificativa.Text).Replace("Ó", "O").Replace("ó", "o").Replace("Ã", "A").Replace("ã", "a").Replace("ç", "c").Replace("Ç", "C") & vbCrLf

                ' As in CancNFe, every single quote becomes a double quote before writing.
                alterados_Str = Replace(alterados_Str, "'", Chr(34))
                ' The identical text goes to both files, with the local copy written first.
                xmlarq2.Write(alterados_Str)
                xmlarq2.Close()
                xmlarq5.Write(alterados_Str)
                xmlarq5.Close()

                MessageBox.Show(txtChave.Text, "Cancelamento de NF-e Gerado", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Dim ObjGrav As ClnLogin = New ClnLogin
                With ObjGrav
                    .Usuario = Login.UsernameTextBox.Text
                    .Ocorrencia = ("Canc de NFe " & txtChave.Text)
                End With
                ' A failure to log the occurrence is ignored, because both files are already
                ' written and closed.
                Try
                    ObjGrav.GravOcorrencia()
                Catch ex As Exception
                End Try
                Me.Close()
            End If
        Else
            ' This message appears when the key is not 47 characters long or NF-e issuing is not
            ' enabled.
            MessageBox.Show("Clique em um dos itens da NF-e para informar a Chave", "NFe não localizada")
        End If
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
