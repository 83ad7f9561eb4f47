' Lists a branch's pending requests for a chosen date in a grid and turns label requests into
' printer jobs. CarregaGrid reloads the grid from ClnMensa whenever the branch, date or request
' type changes, and every action handler calls it again once it has changed a request. The two
' print handlers take the product code and the pipe-separated per-size quantities from the request
' text in column 2. They fetch the product's description, prices and size grid through ClnProduto,
' write one command file per size with a non-zero quantity to Login.wLocalImp, and send it to the
' port chosen in cmbPorta. Column 5 holds the sequence passed back to ClnMensa and column 6 holds
' the status letter that gates each action.
Imports System.Data.SqlClient
Imports System.IO

Public Class Solicitacao
    ''' <summary>
    ''' Row index used only by btnITot while it walks the grid; it is reset to 0 at the start of
    ''' every run, so nothing carries over between clicks.
    ''' </summary>
    Dim wDados As Integer = 0 'Contador do Registro a Imprimir

    ''' <summary>
    ''' Rebinds dgvRetorno to the first table returned by ClnMensa for the selected branch and the
    ''' date in dtpDatMensa, formatted as dd/MM/yyyy text. It then reapplies the grid styling,
    ''' because a new DataSource regenerates the columns.
    ''' </summary>
    Private Sub CarregaGrid()
        Dim Mensa As New ClnMensa
        With Mensa
            ' The branch code is the first three characters of the combo text, which is built in
            ' Solicitacao_Load as "cod_fil   nomefantasia". For example "01   Centro" gives "01 ",
            ' trimmed to "01". Codes longer than three characters are cut, and a text shorter than
            ' three characters makes Substring throw.
            .Unidade = Trim(cmbOrigem.Text.Substring(0, 3))
        End With
        ' Any type text other than "Etiqueta", including an empty one while the form is still
        ' loading, goes to ListaRec6.
        If cmbTipSol.Text = "Etiqueta" Then
            dgvRetorno.DataSource = Mensa.ListaRec5(Trim(Format(dtpDatMensa.Value, "dd/MM/yyyy"))).Tables(0)
        Else
            dgvRetorno.DataSource = Mensa.ListaRec6(Trim(Format(dtpDatMensa.Value, "dd/MM/yyyy"))).Tables(0)
        End If
        dgvRetorno.AlternatingRowsDefaultCellStyle.BackColor = Color.Gainsboro
        ' These lookups are by column name, so both ListaRec5 and ListaRec6 must return columns
        ' with exactly these names or the width setup fails.
        dgvRetorno.Columns("Data").Width = 90
        dgvRetorno.Columns("Usuario").Width = 60
        dgvRetorno.Columns("origem").Width = 20
        dgvRetorno.Columns("setor").Width = 90
        dgvRetorno.Columns("mensagem").Width = 130
        dgvRetorno.Columns("sequencia").Width = 40
        dgvRetorno.Columns("estatus").Width = 20

        With dgvRetorno.Columns(0)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        With dgvRetorno.Columns(1)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
    End Sub

    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFechar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The form text defaults and the printer and model combos are set first. The branch list is
    ''' then filled from ClnFiliais. Setting cmbOrigem.SelectedIndex and cmbTipSol.SelectedIndex
    ''' each fires a change handler that reloads the grid, and the final CarregaGrid call loads it
    ''' once more. That makes three loads on open, and the first runs before a request type is
    ''' chosen.
    ''' </summary>
    Private Sub Solicitacao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTot.Text = 0
        txtTexto.Text = "Manter etiqueta afixada na peca p/troca."
        TextBox1.Text = "Prazo maximo 30 dias"
        TextBox2.Text = ""
        cmbPorta.SelectedIndex = 0
        cmbModeloEtiq.SelectedIndex = 0
        'Carrega a Filial
        cmbOrigem.Items.Clear()
        Dim ler As SqlDataReader
        Dim cln As New ClnFiliais
        ' An empty filter is passed; each row read becomes one combo item of the form code, three
        ' spaces, trade name. That shape is what CarregaGrid relies on when it takes the first
        ' three characters.
        ler = cln.ListarFiliais("")
        While ler.Read
            cmbOrigem.Items.Add(ler.Item("cod_fil") & "   " & ler.Item("nomefantasia"))
        End While
        ler.Close()
        ' This selection triggers cmbOrigem_TextChanged and so CarregaGrid. If the query returned
        ' no branches, setting index 0 throws instead.
        cmbOrigem.SelectedIndex = 0
        ' Selecting the first type fires cmbTipSol_SelectedValueChanged, which sets button
        ' visibility and the title label before reloading.
        cmbTipSol.SelectedIndex = 0
        CarregaGrid()
    End Sub
    ''' <summary>
    ''' Despite its name, this handler is wired to SelectedIndexChanged, so it runs on every new
    ''' branch selection and reloads the grid for that branch.
    ''' </summary>
    Private Sub cmbOrigem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrigem.SelectedIndexChanged
        CarregaGrid()
    End Sub
    ''' <summary>
    ''' Cancels a pending label request. Only rows whose status in column 6 is "A" are acted on;
    ''' other statuses are ignored silently.
    ''' </summary>
    Private Sub btnNImp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNImp.Click
        'Cancela a Etiqueta
        If dgvRetorno.RowCount <= 0 Then Exit Sub
        Dim wResposta As Integer
        If CStr(dgvRetorno.CurrentRow.Cells(6).Value) = "A" Then
            Try
                ' The dialog caption is the first eight characters of the request text. A shorter
                ' text throws here and lands in the Catch, as does any failure in AtuEtiCan.
                wResposta = CInt(MessageBox.Show("Confirma Cancelamento de Impressão? ", CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(0, 8), MessageBoxButtons.YesNo))
                If wResposta = vbYes Then
                    Dim Ln1 As New ClnMensa
                    With Ln1
                        .Seq = dgvRetorno.CurrentRow.Cells(5).Value
                        .Usuario = Login.UsernameTextBox.Text
                        .DataLeu = DateTime.Now
                    End With
                    ' The cancel is recorded with the row's sequence from column 5, the logged-in
                    ' user name and the current time. The grid is then reloaded so the row shows
                    ' its new status.
                    Ln1.AtuEtiCan()
                    CarregaGrid()
                End If
            Catch ex As Exception
                MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Prints every listed label request in one pass, skipping rows whose status is "N" or "I".
    ''' Each remaining row is marked through AtuEtiImp before its labels are sent. There is no Try
    ''' block, so a malformed request text or a failed dispatch stops the run partway: earlier rows
    ''' are already marked and sent, and the final CarregaGrid is not reached.
    ''' </summary>
    Private Sub btnITot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnITot.Click

        wDados = 0

        ' The size names, product fields and stripped text are declared outside the row loop. A
        ' row whose grade query returns no rows therefore keeps the size names of the previous
        ' printed row, or empty strings for the first row.
        Dim wDescri As String
        Dim tamDes01 As String = ""
        Dim tamDes02 As String = ""
        Dim tamDes03 As String = ""
        Dim tamDes04 As String = ""
        Dim tamDes05 As String = ""
        Dim tamDes06 As String = ""
        Dim tamDes07 As String = ""
        Dim tamDes08 As String = ""
        Dim tamDes09 As String = ""
        Dim tamDes10 As String = ""
        Dim vRefer As String
        Dim vPreco As String
        Dim vPreco2 As String
        Dim vGrade As String
        Dim vStr01 As String = ""

        ' Rows are read from the grid as it was bound when the click started, because the grid is
        ' only reloaded after the loop ends.
        While wDados <= dgvRetorno.RowCount - 1

            'Faz a impressao se houver
            If CStr(dgvRetorno.Rows(wDados).Cells(6).Value) = "N" Or CStr(dgvRetorno.Rows(wDados).Cells(6).Value) = "I" Then

            Else
                '* Atualiza a Impressão
                Dim ler1 As New ClnMensa
                With ler1
                    .Seq = dgvRetorno.Rows(wDados).Cells(5).Value
                    .Usuario = Login.UsernameTextBox.Text
                    .DataLeu = DateTime.Now
                End With
                ' The print mark is written before any label for this row is produced, so the row
                ' counts as printed even if sending its labels later fails.
                ler1.AtuEtiImp()
                '* Fim Atualiza Impressão

                Dim wPosIni = New Integer(10) {}
                Dim lerP1 As SqlDataReader
                Dim clnP1 As New ClnProduto
                ' Products are looked up by the trimmed first eight characters of the request
                ' text.
                lerP1 = clnP1.Pesqui(Trim(CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(0, 8)))

                ' With no matching product, the labels still print, with an empty description and
                ' reference, a price of 0 and an empty grade passed to ListarGrade.
                If lerP1.Read Then
                    wDescri = lerP1("descricao")
                    vRefer = lerP1("referencia")
                    vPreco = lerP1("venda")
                    vPreco2 = lerP1("venda2")
                    vGrade = lerP1("grade")

                Else
                    wDescri = ""
                    vRefer = ""
                    vPreco = "0"
                    vPreco2 = "0"
                    vGrade = ""
                End If
                lerP1.Close()
                ' If the grade query returns several rows, the last one read supplies the ten size
                ' names.
                Dim ler2 As SqlDataReader = clnP1.ListarGrade(vGrade)

                While ler2.Read
                    tamDes01 = ler2.Item("tam01")
                    tamDes02 = ler2.Item("tam02")
                    tamDes03 = ler2.Item("tam03")
                    tamDes04 = ler2.Item("tam04")
                    tamDes05 = ler2.Item("tam05")
                    tamDes06 = ler2.Item("tam06")
                    tamDes07 = ler2.Item("tam07")
                    tamDes08 = ler2.Item("tam08")
                    tamDes09 = ler2.Item("tam09")
                    tamDes10 = ler2.Item("tam10")
                End While
                ler2.Close()

                ' Quantity parsing starts at zero-based index 12 of the request text. wPosIni(0)
                ' is the only slot of the array that is used, as a moving cursor.
                wPosIni(0) = 12

                For I = 0 To 9 'Muda de Registro Tamanho

                    ' Only descriptions longer than 30 characters are cut, and then to 25. A
                    ' 31-character name becomes 25 characters, while a 28-character one is printed
                    ' whole.
                    If wDescri.Length > 30 Then wDescri = wDescri.Substring(0, 25)

                    Dim wCodTam As String = ""
                    Dim wTamTex As String = ""
                    Dim wPos As Integer = 4
                    Dim wQuanti As String = 0

                    If I = 0 Then
                        ' InStr is 1-based while Substring is 0-based. The quantity runs from the
                        ' cursor up to the character before the next "|". With
                        ' "12345678|AB|3|0|…", InStr(13, …) finds the pipe at position 14, giving
                        ' Substring(12, 14 - 1 - 12) = "3". Every one of the ten quantities needs
                        ' its own closing "|"; if one is absent, InStr returns 0, the length goes
                        ' negative and Substring throws.
                        wQuanti = CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                        ' The 1-based pipe position, used as a 0-based index, points just past
                        ' that pipe. In the example above the cursor moves from 12 to 14, where
                        ' the next quantity starts.
                        wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text)
                        wTamTex = tamDes01
                        wCodTam = "01"
                    ElseIf I = 1 Then
                        wQuanti = CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                        wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text)
                        wTamTex = tamDes02
                        wCodTam = "02"
                    ElseIf I = 2 Then
                        wQuanti = CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                        wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text)
                        wTamTex = tamDes03
                        wCodTam = "03"
                    ElseIf I = 3 Then
                        wQuanti = CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                        wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text)
                        wTamTex = tamDes04
                        wCodTam = "04"
                    ElseIf I = 4 Then
                        wQuanti = CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                        wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text)
                        wTamTex = tamDes05
                        wCodTam = "05"
                    ElseIf I = 5 Then
                        wQuanti = CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                        wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text)
                        wTamTex = tamDes06
                        wCodTam = "06"
                    ElseIf I = 6 Then
                        wQuanti = CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                        wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text)
                        wTamTex = tamDes07
                        wCodTam = "07"
                    ElseIf I = 7 Then
                        wQuanti = CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                        wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text)
                        wTamTex = tamDes08
                        wCodTam = "08"
                    ElseIf I = 8 Then
                        wQuanti = CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                        wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text)
                        wTamTex = tamDes09
                        wCodTam = "09"
                    ElseIf I = 9 Then
                        wQuanti = CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                        wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.Rows(wDados).Cells(2).Value), "|", CompareMethod.Text)
                        wTamTex = tamDes10
                        wCodTam = "10"
                    End If

                    ' wQuanti is a string, so it is converted to a number for this test; a blank
                    ' or non-numeric field throws here. Sizes with quantity 0 send nothing but
                    ' still go through the pause below.
                    If wQuanti > 0 Then 'Imprime Para Quantidade > Zero

                        ' Stripping every digit and pipe from the whole request text keeps only
                        ' the other characters. For example "12345678|AB|3|0|" becomes "AB".
                        vStr01 = Replace(dgvRetorno.Rows(wDados).Cells(2).Value, "0", "")
                        vStr01 = Replace(vStr01, "1", "")
                        vStr01 = Replace(vStr01, "2", "")
                        vStr01 = Replace(vStr01, "3", "")
                        vStr01 = Replace(vStr01, "4", "")
                        vStr01 = Replace(vStr01, "5", "")
                        vStr01 = Replace(vStr01, "6", "")
                        vStr01 = Replace(vStr01, "7", "")
                        vStr01 = Replace(vStr01, "8", "")
                        vStr01 = Replace(vStr01, "9", "")
                        vStr01 = Replace(vStr01, "|", "")

                        Dim sfSalvar As New SaveFileDialog()

                        Dim conteudo As String = ""
                        ' The same Texto.txt in Login.wLocalImp is overwritten for every size, so
                        ' each job is written and dispatched before the next size starts.
                        Dim gravar As New StreamWriter(Login.wLocalImp + "\Texto.txt")
                        conteudo += (Chr(2) & "O0220" + vbCrLf)
                        conteudo += (Chr(2) & "O0220" + vbCrLf)
                        conteudo += (Chr(2) & "f260" + vbCrLf)
                        conteudo += (Chr(2) & "L" + vbCrLf)
                        conteudo += (Chr(2) & "C0000" + vbCrLf)
                        conteudo += (Chr(2) & "H10" + vbCrLf)
                        conteudo += (Chr(2) & "D11" + vbCrLf)
                        ' The first text field is the user-entered label heading in upper case.
                        conteudo += (Chr(2) & "191100501550030" + Trim(txtEtiqueta.Text.ToUpper) + vbCrLf)

                        ' The identifier is the product code, the two-digit size code and
                        ' characters 9–10 of the request text. For example product "12345678",
                        ' size slot 3 and "AB" give "1234567803AB".
                        conteudo += (Chr(2) & "1d7403501190005" + Trim(CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(0, 8)) _
                                     + wCodTam + Trim(CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(9, 2)) + vbCrLf)

                        ' The same identifier is repeated as a text field, followed by
                        ' Login.wEmpNumer in braces.
                        conteudo += (Chr(2) & "191100101100055" + Trim(CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(0, 8)) _
                                     + wCodTam + Trim(CStr(dgvRetorno.Rows(wDados).Cells(2).Value).Substring(9, 2)) _
                                     + " { " + Login.wEmpNumer + " }" + vbCrLf)

                        conteudo += (Chr(2) & "191100300900010" + vStr01 + vbCrLf)
                        ' Ticking CheckBox2 leaves the size line off the label.
                        If CheckBox2.Checked = False Then conteudo += (Chr(2) & "191100300900110" + "TAM: " + wTamTex + vbCrLf)
                        conteudo += (Chr(2) & "191100100800010" + vbCrLf)
                        conteudo += (Chr(2) & "191100100800010" + vbCrLf)
                        conteudo += (Chr(2) & "191100100800115" + vRefer + vbCrLf)
                        conteudo += (Chr(2) & "191000100700010" + wDescri + vbCrLf)
                        conteudo += (Chr(2) & "191000100600010" + txtTexto.Text + vbCrLf)
                        conteudo += (Chr(2) & "191100100500010" + TextBox1.Text + vbCrLf)
                        conteudo += (Chr(2) & "191100100400010" + TextBox2.Text + vbCrLf)
                        ' CheckBox1 picks the second price. FormatCurrency turns the price string
                        ' back into a number and formats it with two decimals in the current
                        ' culture's currency style.
                        If CheckBox1.Checked = False Then
                            conteudo += (Chr(2) & "191200300000060" + FormatCurrency(vPreco, 2) + vbCrLf)
                        Else
                            conteudo += (Chr(2) & "191200300000060" + FormatCurrency(vPreco2, 2) + vbCrLf)
                        End If
                        conteudo += (Chr(2) & "191100100050140" + "Loja Exemplo" + vbCrLf)

                        ' The copy count is left-padded with zeros to four digits: "3" becomes
                        ' Q0003 and "12" becomes Q0012. Any three-digit or longer value is simply
                        ' prefixed with "Q0".
                        If wQuanti.Length = 1 Then
                            conteudo += (Chr(2) & "Q000" & wQuanti + vbCrLf)
                        ElseIf wQuanti.Length = 2 Then
                            conteudo += (Chr(2) & "Q00" & wQuanti + vbCrLf)
                        Else
                            conteudo += (Chr(2) & "Q0" & wQuanti + vbCrLf)
                        End If

                        conteudo += (Chr(2) & "E" + vbCrLf)
                        ' The whole job is built as one string and the writer is closed before
                        ' dispatch, so the file is complete when it is sent.
                        gravar.Write(conteudo)
                        gravar.Close()
                        ' "PRN" runs impre.bat and waits for it to finish. Any other port text is
                        ' used as the copy destination, with overwrite allowed, so the file
                        ' contents go straight to that device name.
                        If File.Exists(Login.wLocalImp + "\Texto.txt") Then
                            If cmbPorta.Text = "PRN" Then
                                ' Shell runs the batch file and waits for it to finish.
                                Shell("impre.bat", AppWinStyle.MinimizedFocus, True)
                            Else
                                File.Copy(Login.wLocalImp + "\Texto.txt", Trim(cmbPorta.Text), True)
                            End If
                        End If
                    End If
                    'Tempo de impressão entre Produtos
                    Dim x As Integer = 0
                    ' The pause runs GC.Collect 61 times, as x goes from 0 to 61, after every size
                    ' slot, including those with nothing to print.
                    Do
                        GC.Collect()
                        x += 1
                    Loop While x <= 60

                Next

            End If
            ' The cursor advances for both skipped and printed rows, so the loop always ends after
            ' the last grid row.
            wDados += 1
        End While
        ' The grid is reloaded only once, after all rows are done, so the new statuses appear
        ' together.
        CarregaGrid()

    End Sub

    ''' <summary>
    ''' Prints the labels for the selected row only. Only "N" (cancelled) rows are refused, so a row
    ''' already printed with status "I" can be printed again. Product lookup, size parsing and the
    ''' job layout follow btnITot exactly, but here the print mark is written after all sizes have
    ''' been sent.
    ''' </summary>
    Private Sub btnIPar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIPar.Click
        ' Equivalent to RowCount <= 0; an empty grid does nothing.
        If dgvRetorno.RowCount - 1 < 0 Then Exit Sub
        If CStr(dgvRetorno.CurrentRow.Cells(6).Value) = "N" Then
            MessageBox.Show("Esta solicitação foi cancelada", "* Não Impresso")
        Else
            Dim wDescri As String
            Dim tamDes01 As String = ""
            Dim tamDes02 As String = ""
            Dim tamDes03 As String = ""
            Dim tamDes04 As String = ""
            Dim tamDes05 As String = ""
            Dim tamDes06 As String = ""
            Dim tamDes07 As String = ""
            Dim tamDes08 As String = ""
            Dim tamDes09 As String = ""
            Dim tamDes10 As String = ""
            Dim wStr01 As String = ""

            Dim wPosIni = New Integer(10) {}
            Dim lerP1 As SqlDataReader
            Dim clnP1 As New ClnProduto
            ' The product code comes from the current row, not from a loop index.
            lerP1 = clnP1.Pesqui(Trim(CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(0, 8)))
            Dim vRefer As String
            Dim vPreco As String
            Dim vPreco2 As String
            Dim vGrade As String

            If lerP1.Read Then
                wDescri = lerP1("descricao")
                vRefer = lerP1("referencia")
                vPreco = lerP1("venda")
                vPreco2 = lerP1("venda2")
                vGrade = lerP1("grade")
            Else
                wDescri = ""
                vRefer = ""
                vPreco = "0"
                vPreco2 = "0"
                vGrade = ""
            End If

            lerP1.Close()
            ' As in btnITot, the last grade row read wins. Here the size names start empty on
            ' every click, so an unknown grade leaves all of them blank.
            Dim ler As SqlDataReader = clnP1.ListarGrade(vGrade)
            While ler.Read
                tamDes01 = ler.Item("tam01")
                tamDes02 = ler.Item("tam02")
                tamDes03 = ler.Item("tam03")
                tamDes04 = ler.Item("tam04")
                tamDes05 = ler.Item("tam05")
                tamDes06 = ler.Item("tam06")
                tamDes07 = ler.Item("tam07")
                tamDes08 = ler.Item("tam08")
                tamDes09 = ler.Item("tam09")
                tamDes10 = ler.Item("tam10")
            End While
            ler.Close()

            ' Same cursor start at index 12 and the same per-size parsing as in btnITot. The
            ' request text must carry ten pipe-terminated quantities or Substring throws.
            wPosIni(0) = 12
            For I = 0 To 9 'Muda de Registro Tamanho

                If wDescri.Length > 30 Then wDescri = wDescri.Substring(0, 25)

                Dim wCodTam As String = ""
                Dim wTamTex As String = ""
                Dim wPos As Integer = 4
                Dim wQuanti As String = 0

                If I = 0 Then
                    wQuanti = CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                    wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text)
                    wTamTex = tamDes01
                    wCodTam = "01"
                ElseIf I = 1 Then
                    wQuanti = CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                    wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text)
                    wTamTex = tamDes02
                    wCodTam = "02"
                ElseIf I = 2 Then
                    wQuanti = CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                    wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text)
                    wTamTex = tamDes03
                    wCodTam = "03"
                ElseIf I = 3 Then
                    wQuanti = CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                    wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text)
                    wTamTex = tamDes04
                    wCodTam = "04"
                ElseIf I = 4 Then
                    wQuanti = CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                    wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text)
                    wTamTex = tamDes05
                    wCodTam = "05"
                ElseIf I = 5 Then
                    wQuanti = CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                    wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text)
                    wTamTex = tamDes06
                    wCodTam = "06"
                ElseIf I = 6 Then
                    wQuanti = CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                    wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text)
                    wTamTex = tamDes07
                    wCodTam = "07"
                ElseIf I = 7 Then
                    wQuanti = CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                    wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text)
                    wTamTex = tamDes08
                    wCodTam = "08"
                ElseIf I = 8 Then
                    wQuanti = CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                    wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text)
                    wTamTex = tamDes09
                    wCodTam = "09"
                ElseIf I = 9 Then
                    wQuanti = CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(wPosIni(0), InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text) - 1 - wPosIni(0))
                    wPosIni(0) = InStr(wPosIni(0) + 1, CStr(dgvRetorno.CurrentRow.Cells(2).Value), "|", CompareMethod.Text)
                    wTamTex = tamDes10
                    wCodTam = "10"
                End If
                ' Only sizes whose quantity converts to a number above zero produce a job.
                If wQuanti > 0 Then 'Imprime Para Quantidade > Zero

                    wStr01 = Microsoft.VisualBasic.Replace(dgvRetorno.CurrentRow.Cells(2).Value, "0", "")
                    wStr01 = Microsoft.VisualBasic.Replace(wStr01, "1", "")
                    wStr01 = Microsoft.VisualBasic.Replace(wStr01, "2", "")
                    wStr01 = Microsoft.VisualBasic.Replace(wStr01, "3", "")
                    wStr01 = Microsoft.VisualBasic.Replace(wStr01, "4", "")
                    wStr01 = Microsoft.VisualBasic.Replace(wStr01, "5", "")
                    wStr01 = Microsoft.VisualBasic.Replace(wStr01, "6", "")
                    wStr01 = Microsoft.VisualBasic.Replace(wStr01, "7", "")
                    wStr01 = Microsoft.VisualBasic.Replace(wStr01, "8", "")
                    wStr01 = Microsoft.VisualBasic.Replace(wStr01, "9", "")
                    wStr01 = Microsoft.VisualBasic.Replace(wStr01, "|", "")

                    Dim sfSalvar As New SaveFileDialog()

                    Dim conteudo As String = ""
                    ' Overwrites the shared Texto.txt for each size, so batch and single printing
                    ' must not run at the same time on one machine.
                    Dim gravar As New StreamWriter(Login.wLocalImp + "\Texto.txt")
                    conteudo += (Chr(2) & "O0220" + vbCrLf)
                    conteudo += (Chr(2) & "O0220" + vbCrLf)
                    conteudo += (Chr(2) & "f260" + vbCrLf)
                    conteudo += (Chr(2) & "L" + vbCrLf)
                    conteudo += (Chr(2) & "C0000" + vbCrLf)
                    conteudo += (Chr(2) & "H10" + vbCrLf)
                    conteudo += (Chr(2) & "D11" + vbCrLf)
                    conteudo += (Chr(2) & "191100501550030" + Trim(txtEtiqueta.Text.ToUpper) + vbCrLf)

                    conteudo += (Chr(2) & "1d7403501190005" + Trim(CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(0, 8)) _
                                 + wCodTam + Trim(CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(9, 2)) + vbCrLf)

                    conteudo += (Chr(2) & "191100101100055" + Trim(CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(0, 8)) _
                                 + wCodTam + Trim(CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(9, 2)) _
                                 + " { " + Login.wEmpNumer + " }" + vbCrLf)

                    conteudo += (Chr(2) & "191100300900010" + wStr01 + vbCrLf)
                    If CheckBox2.Checked = False Then conteudo += (Chr(2) & "191100300900110" + "TAM: " + wTamTex + vbCrLf)
                    conteudo += (Chr(2) & "191100100800010" + vbCrLf)
                    conteudo += (Chr(2) & "191100100800010" + vbCrLf)
                    conteudo += (Chr(2) & "191100100800115" + vRefer + vbCrLf)
                    conteudo += (Chr(2) & "191000100700010" + wDescri + vbCrLf)
                    conteudo += (Chr(2) & "191000100600010" + txtTexto.Text + vbCrLf)
                    conteudo += (Chr(2) & "191100100500010" + TextBox1.Text + vbCrLf)
                    conteudo += (Chr(2) & "191100100400010" + TextBox2.Text + vbCrLf)
                    If CheckBox1.Checked = False Then
                        conteudo += (Chr(2) & "191200300000060" + FormatCurrency(vPreco, 2) + vbCrLf)
                    Else
                        conteudo += (Chr(2) & "191200300000060" + FormatCurrency(vPreco2, 2) + vbCrLf)
                    End If
                    conteudo += (Chr(2) & "191100100050140" + "Loja Exemplo" + vbCrLf)

                    If wQuanti.Length = 1 Then
                        conteudo += (Chr(2) & "Q000" & wQuanti + vbCrLf)
                    ElseIf wQuanti.Length = 2 Then
                        conteudo += (Chr(2) & "Q00" & wQuanti + vbCrLf)
                    Else
                        conteudo += (Chr(2) & "Q0" & wQuanti + vbCrLf)
                    End If

                    conteudo += (Chr(2) & "E" + vbCrLf)

                    gravar.Write(conteudo)
                    gravar.Close()

                    ' Dispatch is the same as in btnITot: impre.bat for "PRN", otherwise a file
                    ' copy to the port name.
                    If File.Exists(Login.wLocalImp + "\Texto.txt") Then
                        If cmbPorta.Text = "PRN" Then
                            Shell("impre.bat", AppWinStyle.MinimizedFocus, True)
                        Else
                            File.Copy(Login.wLocalImp + "\Texto.txt", Trim(cmbPorta.Text), True)
                        End If
                    End If


                End If
                'Tempo de impressão entre Produtos
                Dim x As Integer = 0
                ' Same 61-iteration pause after every size slot.
                Do
                    GC.Collect()
                    x += 1
                Loop While x <= 60

            Next

            'Atualiza o Registro de Impresso
            Dim ler1 As New ClnMensa
            With ler1
                .Seq = dgvRetorno.CurrentRow.Cells(5).Value
                .Usuario = Login.UsernameTextBox.Text
                .DataLeu = DateTime.Now
            End With
            ' The mark is written only after every size has been sent. An exception during parsing
            ' or dispatch leaves the row unmarked, with some of its labels possibly already
            ' printed.
            ler1.AtuEtiImp()
            CarregaGrid()

        End If
    End Sub
    ''' <summary>
    ''' Bound to ValueChanged, so each new date reloads the grid.
    ''' </summary>
    Private Sub dtpDatMensa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDatMensa.ValueChanged
        CarregaGrid()
    End Sub
    ''' <summary>
    ''' The "Etiqueta" type shows the three label buttons and hides btnSolProd; any other type does
    ''' the reverse. The header is changed to match and the grid is reloaded with ListaRec5 or
    ''' ListaRec6.
    ''' </summary>
    Private Sub cmbTipSol_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipSol.SelectedValueChanged
        If cmbTipSol.Text = "Etiqueta" Then
            btnSolProd.Visible = False
            btnNImp.Visible = True
            btnITot.Visible = True
            btnIPar.Visible = True
            Label1.Text = "EMISSÃO DE ETIQUETAS - Solicitadas pelas Unidade"
        Else
            btnNImp.Visible = False
            btnITot.Visible = False
            btnIPar.Visible = False
            btnSolProd.Visible = True
            Label1.Text = "SOLICITAÇÃO DE PRODUTOS - Solicitadas pelas Unidade"
        End If
        CarregaGrid()
    End Sub
    ''' <summary>
    ''' Marks a product request as read. As in btnNImp, only status "A" rows are acted on, the
    ''' caption needs an eight-character request text, and any failure shows the same generic
    ''' message.
    ''' </summary>
    Private Sub btnSolProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSolProd.Click
        'Flega a Leitura
        If dgvRetorno.RowCount <= 0 Then Exit Sub
        Dim wResposta As Integer
        If CStr(dgvRetorno.CurrentRow.Cells(6).Value) = "A" Then
            Try
                wResposta = CInt(MessageBox.Show("Confirma Leitura? ", CStr(dgvRetorno.CurrentRow.Cells(2).Value).Substring(0, 8), MessageBoxButtons.YesNo))
                If wResposta = vbYes Then
                    Dim Ln1 As New ClnMensa
                    With Ln1
                        .Seq = dgvRetorno.CurrentRow.Cells(5).Value
                        .Usuario = Login.UsernameTextBox.Text
                        .DataLeu = DateTime.Now
                    End With
                    ' The same sequence, user and time fields as the cancel path are filled in,
                    ' but AtuMensa is called instead of AtuEtiCan. The grid is then reloaded to
                    ' show the new status.
                    Ln1.AtuMensa()
                    CarregaGrid()
                End If
            Catch ex As Exception
                MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
            End Try
        End If
    End Sub

End Class
