Imports System.IO

Public Class CancNFe

    Private Sub CancNFe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The year defaults to the last two digits of the current year, which is the two-character
        ' form the validation below requires.
        txtAno.Text = Format(Date.Now, "yy")
        txtNumIni.Text = ""
        txtNumFin.Text = ""
        txtJustificativa.Text = ""
    End Sub

    ''' <summary>
    ''' Writes the request to void ("inutilizar") an unused range of NF-e numbers of the branch
    ''' chosen in the NFe form, model 55 series 1, in UniNFe's TXT layout, to its send folder.
    ''' </summary>
    Private Sub btnInutilizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInutilizar.Click
        ' Removing dots, slashes, dashes and spaces from a formatted CNPJ leaves the 14 digits
        ' that the check below requires.
        Dim wCNPJ As String = NFe.lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "")
        ' Or evaluates every operand, which is harmless here because IsNumeric does not throw. The
        ' CLng calls on the next check run only after both numbers have passed.
        If wCNPJ.Length <> 14 Or Not IsNumeric(txtNumIni.Text) Or Not IsNumeric(txtNumFin.Text) Or Trim(txtAno.Text).Length <> 2 Then
            MessageBox.Show("Informe a Empresa, o Ano e a Numeração a Inutilizar", "Atenção")
            Exit Sub
        End If
        ' The range must start at 1 or more and must not end before it starts. The end is limited
        ' to 9 characters because the id pads both numbers to 9 digits. For example, start 10 with
        ' end 5 is refused.
        If CLng(txtNumIni.Text) > CLng(txtNumFin.Text) Or CLng(txtNumIni.Text) < 1 Or txtNumFin.Text.Length > 9 Then
            MessageBox.Show("Numeração Inválida", "Atenção")
            txtNumIni.Focus()
            Exit Sub
        End If
        If Trim(txtJustificativa.Text).Length < 15 Then
            MessageBox.Show("A Justificativa deve ter no mínimo 15 caracteres", "Atenção")
            txtJustificativa.Focus()
            Exit Sub
        End If
        ' The dialog result is stored as an Integer and compared with DialogResult.Yes.
        Dim a As Integer = CStr(MessageBox.Show("Deseja realmente Inutilizar a Numeração " & txtNumIni.Text & " a " & txtNumFin.Text & "? ", "Inutilização de NF-e", MessageBoxButtons.YesNo))
        If a = DialogResult.Yes Then
            ' The id concatenates 2+2+14+2+3+9+9 characters, for 41 in all. A start of 15 is
            ' padded to "000000015".
            Dim wId As String = "35" & txtAno.Text & wCNPJ & "55" & "001" & Format(CLng(txtNumIni.Text), "000000000") & Format(CLng(txtNumFin.Text), "000000000")
            Dim alterados_Str As String = ""
            ' The environment field is the first character of the NFe form's lblCondNFe text.
            alterados_Str = alterados_Str & "tpAmb|" & NFe.lblCondNFe.Text.Substring(0, 1) & vbCrLf
            alterados_Str = alterados_Str & "cUF|35" & vbCrLf
            alterados_Str = alterados_Str & "ano|" & txtAno.Text & vbCrLf
            alterados_Str = alterados_Str & "CNPJ|" & wCNPJ & vbCrLf
            alterados_Str = alterados_Str & "mod|55" & vbCrLf
            alterados_Str = alterados_Str & "serie|1" & vbCrLf
            ' Unlike in the id, the numbers are written unpadded here, so 15 stays "15".
            alterados_Str = alterados_Str & "nNFIni|" & CLng(txtNumIni.Text) & vbCrLf
            alterados_Str = alterados_Str & "nNFFin|" & CLng(txtNumFin.Text) & vbCrLf
            ' Only Ó, ó, Ã, ã, ç and Ç are replaced. Other accented letters pass through
            ' unchanged.
            alterados_Str = alterados_Str & "xJust|" & Trim(txtJustificativa.Text).Replace("Ó", "O").Replace("ó", "o").Replace("Ã", "A").Replace("ã", "a").Replace("ç", "c").Replace("Ç", "C") & vbCrLf
            alterados_Str = Replace(alterados_Str, "'", Chr(34))

            ' The file name is the id plus "-ped-inu.txt". The CNPJ folder and its Envio subfolder
            ' must already exist for StreamWriter to open the file.
            Dim xmlarq5 As StreamWriter = New StreamWriter(Login.wLocalNFe & "\" & wCNPJ & "\Envio\" & wId & "-ped-inu.txt")
            xmlarq5.Write(alterados_Str)
            xmlarq5.Close()

            MessageBox.Show("ID" & wId, "Inutilização de NF-e Gerada", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Dim ObjGrav As ClnLogin = New ClnLogin
            With ObjGrav
                .Usuario = Login.UsernameTextBox.Text
                .Ocorrencia = ("Inut de NFe " & txtNumIni.Text & " a " & txtNumFin.Text & " CNPJ " & wCNPJ)
            End With
            ' A failure to log the occurrence is ignored, because the request file has already
            ' been written.
            Try
                ObjGrav.GravOcorrencia()
            Catch ex As Exception
            End Try
            Me.Close()
        End If
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
