''' <summary>
''' Acerto de caixa: adds a payment-form line to the cash (table Caixa) of the unit and date that
''' FecCaixa shows. FecCaixa reloads its grids when this form closes.
''' </summary>
Public Class AcerCaixa

    ''' <summary>
    ''' Both labels are copied from FecCaixa's controls as this form opens, so FecCaixa must still
    ''' be open with its unit and date chosen. lblEmpresa later supplies the unit code, and lblData
    ''' supplies the cash date.
    ''' </summary>
    Private Sub AcerCaixa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Unit and date come from FecCaixa, the only caller (its btnIncVal).
        lblEmpresa.Text = FecCaixa.cmbEmpresa.Text
        lblData.Text = FecCaixa.dtpIni.Text
        ' Only active sales forms (type "V"), as in LancCreditos.
        cmbForma.Items.Clear()
        ' The form list is read in full, with an empty filter, and then narrowed here row by row.
        With New ClnFormaPgt()
            Dim mdados As SqlClient.SqlDataReader = .ListarForma("")
            While mdados.Read
                If mdados("estatus") = "A" And mdados("tipoforma") = "V" Then
                    ' Each item is the code, two spaces, then the name, for example "01
                    ' Dinheiro". btnGravar cuts the text at the first double space to get the code
                    ' back.
                    cmbForma.Items.Add(mdados("codigo") & "  " & mdados("forma"))
                End If
            End While
        End With
        If cmbForma.Items.Count > 0 Then cmbForma.SelectedIndex = 0
        ' Starting at 0 means Gravar refuses to save until the user types a positive value.
        txtValor.Text = 0
        txtDocumento.Text = 0
        txtDescricao.Clear()
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If Trim(cmbForma.Text) = "" Then
            MessageBox.Show("Informe a Forma de Pagamento")
            cmbForma.Focus()
            Exit Sub
        End If
        ' Same money conversion as ContasP: "1.234,56" becomes "1234.56".
        Dim wValor As String = txtValor.Text
        wValor = Replace(wValor, ".", "")
        wValor = Replace(wValor, ",", ".")
        ' Val reads a dot-decimal number. For example, "1.234,56" becomes "1234.56", which reads
        ' as 1234.56. Text that is not a number reads as 0, and both zero and negative amounts are
        ' refused.
        If Val(wValor) <= 0 Then
            MessageBox.Show("Informe o Valor")
            txtValor.Focus()
            Exit Sub
        End If
        Dim resp As Integer = MessageBox.Show("Deseja incluir " & txtValor.Text & " em " & cmbForma.Text & "?", "Caixa de: " & lblData.Text, MessageBoxButtons.YesNo)
        If resp <> vbYes Then Exit Sub

        Dim wForma As String = Trim(cmbForma.Text.Substring(0, cmbForma.Text.IndexOf("  ")))
        Dim aln As New ClnVendas
        With aln
            .formapgto = wForma
            .Data = lblData.Text
            ' The converted dot-decimal string is what is stored, not the text the user typed. The
            ' outflow side is set to zero.
            .ValorCred = wValor
            .valorSaida = 0
            .NumPedido = Trim(txtDocumento.Text)
            .Controle = "P"
            .Usuario = Login.UsernameTextBox.Text
            .Descricao = If(Trim(txtDescricao.Text) = "", "Acerto de Caixa", txtDescricao.Text)
            .TpLan = "R"
            .Lanc = "P"
            .Codigo = 0
            ' The unit code is the first three characters of the unit text, trimmed, so "001 Loja"
            ' gives "001".
            .Empresa = Trim(lblEmpresa.Text.Substring(0, 3))
            .Sequencia = 0
            .Horas = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
        End With
        aln.GravarCaixa()

        ' An audit entry follows the cash line. It records the date, the form text and the value
        ' exactly as typed.
        Dim acj As New ClnAcerto
        With acj
            .Observacao = lblData.Text & " Inc Caixa : " & cmbForma.Text & " Vl. " & txtValor.Text
            .Data = Date.Now
            .Qtd = 1
            .Usuario = Login.UsernameTextBox.Text
        End With
        acj.Gravar()

        MessageBox.Show("Registro gravado com sucesso", lblData.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
