''' <summary>
''' Manages user accounts. It fills cmbEst with branches and fills the grid dgv with users, then
''' handles create, delete, access change, password reset and unit change. The edit handlers read
''' the selected row by column position: 0 is the name, 2 the code, 4 the access level and 5 the
''' unit. They compare that access level with Login.wAcesso, call a ClnLogin method and then call
''' CarregaGrid to reload the grid. The cell positions therefore depend on the column order returned
''' by ClnLogin.Lista.
''' </summary>
Public Class Usuarios

    ''' <summary>
    ''' Rebinds the grid to the first table of Lista(""). Widths are set by column name and
    ''' alignment by position, so each named column must be present in the result.
    ''' </summary>
    Private Sub CarregaGrid()
        Dim cln As New ClnLogin
        dgv.DataSource = cln.Lista("").Tables(0)

        dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

        dgv.Columns("login").Width = 100
        dgv.Columns("data").Width = 130
        dgv.Columns("Codigo").Width = 50
        dgv.Columns("estatus").Width = 50
        dgv.Columns("acesso").Width = 30
        dgv.Columns("Und").Width = 30
        dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        dgv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        dgv.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click

        ' The first character of the selected access item is the level. A user cannot create a
        ' level above their own wAcesso.
        If Trim(cmbAcesso.Text.Substring(0, 1)) > Login.wAcesso Then
            MessageBox.Show("Você não tem permissão para Criar este tipo de Usuário", "* * O p a * *")
            Exit Sub
        End If
        If TextBox1.Text = "" Then
            MessageBox.Show("Digite um nome")
            TextBox1.Focus()
            Exit Sub

        End If
        If TextBox3.Text = "" Then
            MessageBox.Show("Digite um Senha")
            TextBox3.Focus()
            Exit Sub

        End If
        ' Rejects combo text whose first character is not a digit.
        If IsNumeric(cmbAcesso.Text.Substring(0, 1)) = False Then
            MessageBox.Show("Acesso Não Permitido..")
            cmbAcesso.Focus()
            Exit Sub
        End If
        Dim clu As New ClnLogin
        With clu
            .Usuario = TextBox1.Text
        End With
        Dim rd As SqlClient.SqlDataReader
        ' The reader is read once only to see whether the name exists, and it is closed before
        ' either branch runs.
        rd = clu.PesquisaUsuario(TextBox1.Text)
        Dim existe As Boolean = rd.Read
        rd.Close()
        If existe = True Then
            MessageBox.Show("Usuário Cadastrado..")
            ' When the name already exists, the form closes instead of clearing the inputs.
            Me.Close()
        Else

            Dim cln As New ClnLogin

            With cln
                .Usuario = Trim(TextBox1.Text)
                ' The password is stored as Login.Crypt of the trimmed text.
                .Senha = Login.Crypt(Trim(TextBox3.Text))
                .Acesso = cmbAcesso.Text.Substring(0, 1)
                ' The unit is the first two characters of the branch item built in Usuarios_Load.
                ' For example, "12   Centro" gives "12", and the blank first item "   " trims to
                ' an empty string.
                .Unidade = Trim(cmbEst.Text.Substring(0, 2))
                ' Every new user starts with status "A".
                .Estatus = "A"
            End With

            cln.Gravar()
            CarregaGrid()
            TextBox1.Clear()
            TextBox3.Clear()
            TextBox1.Focus()

        End If
    End Sub

    Private Sub Usuarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbEst.Items.Clear()
        Dim rd As SqlClient.SqlDataReader
        Dim clf As New ClnFiliais


        rd = clf.ListarFiliais("")
        ' A blank first entry, selected below, means no unit is chosen by default.
        cmbEst.Items.Add("   ")
        While rd.Read
            cmbEst.Items.Add(rd.Item("cod_fil") & "   " & rd.Item("nomefantasia"))

        End While
        rd.Close()

        ' The edit buttons are made visible only for levels 7 and above.
        If Login.wAcesso >= 7 Then
            btnExcluir.Visible = True
            btnAlterar.Visible = True
            btnReset.Visible = True
            Button1.Visible = True
        End If
        cmbEst.SelectedIndex = 0
        cmbAcesso.SelectedIndex = 0
        CarregaGrid()
        btnGravar.Enabled = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        ' Deleting needs a level above 5 and strictly above the target row's level in cell 4.
        If Login.wAcesso > 5 Then
            If Login.wAcesso > Val(CStr(dgv.CurrentRow.Cells(4).Value)) Then
                Dim RpV As Integer
                Try
                    RpV = MessageBox.Show("Deseja excluir o registro? " & dgv.CurrentRow.Cells(2).Value, dgv.CurrentRow.Cells(0).Value, MessageBoxButtons.YesNo)
                    If RpV = DialogResult.Yes Then
                        Dim clv As New ClnLogin
                        clv.Excluir(dgv.CurrentRow.Cells(2).Value)
                        ' Each deletion writes a ClnAcerto record with quantity 0, the current
                        ' time and the logged-in username.
                        Dim clp As New ClnAcerto
                        With clp
                            .Observacao = "Excluido Usuário : " & dgv.CurrentRow.Cells(0).Value & " Unid.: " & dgv.CurrentRow.Cells(5).Value
                            .Data = Date.Now
                            .Qtd = 0
                            .Usuario = Login.UsernameTextBox.Text
                        End With
                        clp.Gravar()
                        MessageBox.Show("Registro excluído com sucesso", dgv.CurrentRow.Cells(0).Value, MessageBoxButtons.OK, MessageBoxIcon.Information)


                    End If

                    ' The grid reloads whether or not the deletion was confirmed.
                    CarregaGrid()

                Catch ex As Exception
                    MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")

                End Try

            Else
                MessageBox.Show("Você não esta no Nivel para excluir este Usuário..")
            End If
        Else
            MessageBox.Show("NÃO TEM PERMISSÃO PARA EXCLUIR...")
        End If

    End Sub

    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        Dim Prompt As String = "Informe o Código de Acesso.. "
        Dim AltAcesso As Object
        Dim wCodigo As String = dgv.CurrentRow.Cells(2).Value
        Dim Aces As String = dgv.CurrentRow.Cells(4).Value
        Dim nome As String = dgv.CurrentRow.Cells(0).Value
        ' The input box is prefilled with the current level. Cancel returns an empty string, which
        ' exits at the next line.
        AltAcesso = InputBox(Prompt, nome, Aces, 200, 200)
        If CStr(AltAcesso) = "" Then Exit Sub

        ' Only the first character typed is compared with the caller's level.
        If AltAcesso.Substring(0, 1) > Login.wAcesso Then
            MessageBox.Show("Acesso maior que sua permissão..")
        Else

            ' An entered 9 is stored as 0. For example, typing "9" saves level "0".
            If AltAcesso.Substring(0, 1) = "9" Then
                AltAcesso = "0"
            End If

            ' The target's current level must be strictly below the caller's.
            If Val(Login.wAcesso) > Val(CStr(dgv.CurrentRow.Cells(4).Value)) Then
                Try
                    Dim cln As New ClnLogin
                    With cln
                        .Acesso = AltAcesso.Substring(0, 1)
                        .Codigo = wCodigo
                        ' The unit sent here comes from the first character of the current cmbEst
                        ' selection, not from the row.
                        .Unidade = cmbEst.Text.Substring(0, 1)
                    End With
                    cln.AlterarAce()
                Catch ex As Exception
                    MessageBox.Show("Ocorreu um erro ao alterar o acesso: " & ex.Message)
                End Try
            Else
                MessageBox.Show("Você não esta no Nivel para excluir este Usuário..")
            End If
        End If

        CarregaGrid()
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Dim msg As String = "Informe a Nova Senha... "
        Dim AltAcesso As Object
        Dim wCodigo As String = dgv.CurrentRow.Cells(2).Value
        Dim Aces As String = ""
        Dim nome As String = dgv.CurrentRow.Cells(0).Value

        ' The new password box starts empty.
        AltAcesso = InputBox(msg, nome, Aces, 200, 200)

        ' The update runs only when the caller outranks the target and the encrypted input is
        ' longer than two characters. Both conditions are evaluated because And is used.
        If Login.wAcesso > Val(CStr(dgv.CurrentRow.Cells(4).Value)) And Login.Crypt(AltAcesso).Length > 2 Then
            Try
                Dim cln As New ClnLogin
                With cln
                    .Codigo = wCodigo
                    .Senha = Login.Crypt(AltAcesso)
                End With
                cln.AtuSen()
            Catch ex As Exception
                MessageBox.Show("Ocorreu um erro ao alterar a senha: " & ex.Message)
            End Try

        Else
            MessageBox.Show("Você não esta no Nivel para excluir este Usuário..")

        End If
        CarregaGrid()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim msg As String = "Informe o Código da Unidade.. "
        Dim AltUni As Object
        Dim wCodigo As String = dgv.CurrentRow.Cells(2).Value
        Dim Aces As String = dgv.CurrentRow.Cells(5).Value
        Dim nome As String = dgv.CurrentRow.Cells(0).Value

        ' The box is prefilled with the row's current unit, and an empty answer exits.
        AltUni = InputBox(msg, nome, Aces, 200, 200)
        If CStr(AltUni) = "" Then Exit Sub

        ' Refuses the change when the caller's level is not strictly above the target's level.
        If Val(Login.wAcesso) <= Val(CStr(dgv.CurrentRow.Cells(4).Value)) Then
            MessageBox.Show("Acesso maior que sua permissão..")
        Else

            Try
                Dim cln As New ClnLogin
                With cln
                    .Codigo = wCodigo
                    ' The entered text is stored as typed, with no trim and no check against the
                    ' branch list.
                    .Unidade = AltUni
                End With
                cln.AltUnd()
            Catch ex As Exception
                MessageBox.Show("Ocorreu um erro ao alterar a unidade: " & ex.Message)
            End Try
        End If

        ' The grid reloads even after a refusal or an error.
        CarregaGrid()
    End Sub
End Class
