''' <summary>
''' Lets a user send short messages to a branch and review sent and received messages for the date
''' picked in dtpDatMensa, using two grids. On load the destination sector is fixed from
''' Login.wAcesso, the branch list is filled from ClnFiliais, and both grids are filled. CarregaGrid
''' lists sent messages filtered by cmbDestino, and CarregaGrid2 lists received ones; Login.wModulo
''' picks which ClnMensa list method each grid calls. Pressing Enter in txtMensagem saves a message
''' through Gravar and reloads both grids, and double-clicking an unread received row marks it read
''' through AtuMensa.
''' </summary>
Public Class MMensa
    Private Sub CarregaGrid()
        ' Unidade is fixed at 0 and Setor comes from cmbDestino, so changing the destination
        ' changes which sent messages are listed. The picker's Text is passed as displayed, unlike
        ' CarregaGrid2, which formats the date itself.
        Dim oDta As New ClnMensa With {.Unidade = 0, .Setor = cmbDestino.Text}
        ' Each known module name selects its own list method; any other module, including an empty
        ' one, falls through to ListaEnv.
        If Login.wModulo = "Estoque" Then
            dgvSaida.DataSource = oDta.ListaEnv1(dtpDatMensa.Text).Tables(0)
        ElseIf Login.wModulo = "Dpto Financeiro" Then
            dgvSaida.DataSource = oDta.ListaEnv2(dtpDatMensa.Text).Tables(0)
        ElseIf Login.wModulo = "Dpto Pessoal" Then
            dgvSaida.DataSource = oDta.ListaEnv3(dtpDatMensa.Text).Tables(0)
        Else
            dgvSaida.DataSource = oDta.ListaEnv(dtpDatMensa.Text).Tables(0)
        End If
        dgvSaida.AlternatingRowsDefaultCellStyle.BackColor = Color.Gainsboro 'muda cor alternativa do grid
        ' Each named column must exist in the returned table, otherwise Columns(name) yields
        ' Nothing and setting the width fails. Names are written as the query spells them:
        ' Mono's grid matches them case-sensitively.
        dgvSaida.Columns("Data").Width = 90
        dgvSaida.Columns("Usuario").Width = 60
        dgvSaida.Columns("destino").Width = 20
        dgvSaida.Columns("Setor").Width = 60
        dgvSaida.Columns("mensagem").Width = 120
        ' Columns 0 and 1 are addressed by position, so the alignment goes to whichever columns
        ' the query returns first.
        With dgvSaida.Columns(0)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        With dgvSaida.Columns(1)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
    End Sub
    Private Sub CarregaGrid2()
        ' No Setor is set here, so the received list does not depend on cmbDestino.
        Dim oDta As New ClnMensa With {.Unidade = 0}
        If Login.wModulo = "Estoque" Then
            ' The date is formatted as two-digit day, two-digit month and four-digit year
            ' separated by slashes, whatever the picker displays.
            dgvRetorno.DataSource = oDta.ListaRec1(Trim(Format(dtpDatMensa.Value, "dd/MM/yyyy"))).Tables(0)
        ElseIf Login.wModulo = "Dpto Financeiro" Then
            dgvRetorno.DataSource = oDta.ListaRec2(Trim(Format(dtpDatMensa.Value, "dd/MM/yyyy"))).Tables(0)
        ElseIf Login.wModulo = "Dpto Pessoal" Then
            dgvRetorno.DataSource = oDta.ListaRec3(Trim(Format(dtpDatMensa.Value, "dd/MM/yyyy"))).Tables(0)
        Else
            dgvRetorno.DataSource = oDta.ListaRec(Trim(Format(dtpDatMensa.Value, "dd/MM/yyyy"))).Tables(0)
        End If
        dgvRetorno.AlternatingRowsDefaultCellStyle.BackColor = Color.Gainsboro 'muda cor alternativa do grid
        ' Lower-case names such as origem and setor must match the query's spelling, as with the
        ' sent grid.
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

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub MMensa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'para o pessoal definir o destino, para as outras filiais sera direto para o pessoal
        If Login.wAcesso >= 7 Then
            cmbDestino.Text = "Dpto Pessoal"
        Else
            cmbDestino.Enabled = False
            If Login.wAcesso = 4 Then
                cmbDestino.Text = "Estoque"
            ElseIf Login.wAcesso = 5 Then
                cmbDestino.Text = "Financeiro"
            Else
                cmbDestino.Text = "Dpto Pessoal"
            End If
        End If

        cmbSetor.Items.Clear()
        Dim oFil As New ClnFiliais
        Dim tFiliais As SqlClient.SqlDataReader = oFil.ListarFiliais("")
        While tFiliais.Read
            ' Each item is the branch code, three spaces and the trade name, the layout the send
            ' code cuts back to the code with Substring(0, 3).
            cmbSetor.Items.Add(tFiliais("cod_fil") & "   " & tFiliais("nomefantasia"))
        End While
        tFiliais.Close()
        ' Needs at least one branch row: with an empty list index 0 does not exist and setting it
        ' throws.
        cmbSetor.SelectedIndex = 0
        CarregaGrid()
        CarregaGrid2()
    End Sub
    Private Sub txtMensagem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMensagem.KeyPress
        ' Apostrophes are replaced by spaces as they are typed, so saved text holds none.
        If e.KeyChar = "'" Then
            e.KeyChar = " "
        End If
        If e.KeyChar = Convert.ToChar(13) Then
            ' An empty box is given one space so the later checks have text to read.
            If txtMensagem.TextLength <= 0 Then
                txtMensagem.Text = " "
            End If
            Dim s As String = Trim(txtMensagem.Text) & " "
            Dim delimiter As Char() = s.ToCharArray()
            ' Marks Enter as handled so the key is not added to the text.
            e.Handled = True
            ' Text of one character, including the single space set above, is not saved; only two
            ' or more characters reach Gravar.
            If txtMensagem.Text <> "" And txtMensagem.TextLength > 1 Then
                Dim oMenssa As New ClnMensa
                With oMenssa
                    ' New messages get status A, the value the received grid's double-click checks
                    ' before marking a message read.
                    .Estatus = "A"
                    .Data = Date.Now
                    .Mensa = txtMensagem.Text
                    ' The sender's sector follows the logged-in module, mapping Dpto Financeiro to
                    ' Financeiro so it matches the destination names set on load.
                    If Login.wModulo = "Estoque" Then
                        .Setor = "Estoque"
                    ElseIf Login.wModulo = "Dpto Financeiro" Then
                        .Setor = "Financeiro"
                    ElseIf Login.wModulo = "Dpto Pessoal" Then
                        .Setor = "Dpto Pessoal"
                    Else
                        .Setor = "Administração"
                    End If

                    .Usuario = Login.UsernameTextBox.Text
                    ' Keeps the first three characters of the branch item and trims them; an item
                    ' "12   Loja" gives "12 " and then "12".
                    .Destino = Trim(cmbSetor.Text.Substring(0, 3))
                    .Origem = 0
                    .Controle = ""
                End With
                ' If Gravar throws, the error is shown and the text is kept; otherwise the box is cleared and both grids reload.
                Try
                    oMenssa.Gravar()
                Catch ex As Exception
                    MessageBox.Show("Não foi possível gravar a mensagem: " & ex.Message)
                    txtMensagem.Focus()
                    Exit Sub
                End Try

                txtMensagem.Clear()
                CarregaGrid()
                CarregaGrid2()
            End If
        End If
        txtMensagem.Focus()
    End Sub

    Private Sub dtpDatMensa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDatMensa.ValueChanged
        ' Both lists are keyed by the picked date, so both are refilled whenever it changes.
        CarregaGrid()
        CarregaGrid2()
    End Sub

    Private Sub dgvRetorno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvRetorno.Click
        TextBox1.Clear()
        If dgvRetorno.RowCount > 0 Then
            Dim oMensa As New ClnMensa
            ' Cell 5 of the received grid is used as the message key, so the query must keep that
            ' column at position 5.
            Dim tLeitura As SqlClient.SqlDataReader = oMensa.PesqMensa(dgvRetorno.CurrentRow.Cells(5).Value)
            If tLeitura.Read Then
                ' Shows who read the message and when, and puts the full text in TextBox1.
                Label2.Text = CStr(tLeitura("usuleu")) & " leu em " & CStr(tLeitura("dataleu"))
                TextBox1.Text = tLeitura("mensagem")
            End If
            tLeitura.Close()
        End If
    End Sub

    Private Sub dgvRetorno_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvRetorno.DoubleClick
        If dgvRetorno.RowCount > 0 Then
            ' Only rows whose cell 6 holds A, the status given on save, can be confirmed; cell 4
            ' becomes the dialog caption.
            If CStr(dgvRetorno.CurrentRow.Cells(6).Value) = "A" Then
                Try
                    Dim Msg As Integer = CStr(MessageBox.Show("Confirma Leitura da Mensagem? ", dgvRetorno.CurrentRow.Cells(4).Value, MessageBoxButtons.YesNo))
                    ' Only the Yes button marks the message read; afterwards only the received
                    ' grid reloads, as the sent list is unaffected.
                    If Msg = vbYes Then
                        Dim oMensa As New ClnMensa
                        With oMensa
                            .Seq = dgvRetorno.CurrentRow.Cells(5).Value
                            .Usuario = Login.UsernameTextBox.Text
                            .DataLeu = Date.Now
                        End With
                        oMensa.AtuMensa()
                        CarregaGrid2()
                    End If
                Catch ex As Exception
                    MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
                End Try
            End If
        End If
    End Sub

    Private Sub dgvSaida_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSaida.Click
        TextBox2.Clear()
        If dgvSaida.RowCount > 0 Then
            ' Cell 4 of the sent grid is taken as the message text and shown in full in TextBox2.
            TextBox2.Text = dgvSaida.CurrentRow.Cells(4).Value
        End If
    End Sub

    Private Sub cmbDestino_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDestino.SelectedIndexChanged
        ' Only the sent grid depends on the destination, so only it is reloaded.
        CarregaGrid()
    End Sub
End Class
