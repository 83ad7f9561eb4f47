''' <summary>
''' Changes the payment form of the cash line double-clicked in FecCaixa's detail grid (dgv6,
''' ClnVendas.ListaFCaixa: 0 seq, 1 Cod, 2 forma, 3 Valor, 4 usuario, 5 Doc). The value is sent
''' back with the line (AtuCaixa writes both). FecCaixa reloads its grids when this form closes.
''' </summary>
Public Class AtuFPgto

    Private Sub AtuFPgto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The current row of FecCaixa's grid must exist. Its sequence identifies the cash line for
        ' both PesqLanCaixa and AtuCaixa.
        lblSeq.Text = CStr(FecCaixa.dgv6.CurrentRow.Cells(0).Value)
        ' The label is built in the same "code  name" shape as the combo items, so IndexOf at the
        ' end of Load can find it.
        lblForma.Text = FecCaixa.dgv6.CurrentRow.Cells(1).Value & "  " & FecCaixa.dgv6.CurrentRow.Cells(2).Value
        lblDoc.Text = ""
        lblUsuario.Text = ""
        txtValor.Text = 0
        Dim aln As New ClnVendas
        ' When no line matches, the document and user labels stay empty and the value stays 0.
        Dim cx As SqlClient.SqlDataReader = aln.PesqLanCaixa(lblSeq.Text)
        If cx.Read Then
            lblDoc.Text = CStr(cx("documento"))
            lblUsuario.Text = CStr(cx("usuario"))
            ' In a comma-decimal culture this gives text such as "1234,50", which Gravar turns
            ' into "1234.50".
            txtValor.Text = Format(CDbl(cx("valor")), "##0.00")
        End If
        ' Only active sales forms (type "V"), as in LancCreditos.
        cmbForma.Items.Clear()
        With New ClnFormaPgt()
            Dim mdados As SqlClient.SqlDataReader = .ListarForma("")
            While mdados.Read
                If mdados("estatus") = "A" And mdados("tipoforma") = "V" Then
                    cmbForma.Items.Add(mdados("codigo") & "  " & mdados("forma"))
                End If
            End While
        End With
        ' If the stored form is not an active sales form, IndexOf returns -1. The combo is then
        ' left empty and Gravar asks for a form.
        cmbForma.SelectedIndex = cmbForma.Items.IndexOf(lblForma.Text)
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If Trim(cmbForma.Text) = "" Then
            MessageBox.Show("Informe a Forma de Pagamento")
            cmbForma.Focus()
            Exit Sub
        End If
        Dim wValor As String = txtValor.Text
        wValor = Replace(wValor, ".", "")
        wValor = Replace(wValor, ",", ".")
        Dim aln As New ClnVendas
        With aln
            .Sequencia = lblSeq.Text
            .formapgto = Trim(cmbForma.Text.Substring(0, cmbForma.Text.IndexOf("  ")))
            .ValorCred = wValor
        End With
        aln.AtuCaixa()

        Dim acj As New ClnAcerto
        With acj
            ' The audit note keeps the old and new form, the sequence and the document, so the
            ' change can be traced.
            .Observacao = "Alt F Pgto Caixa: " & lblForma.Text & " > " & cmbForma.Text & " Seq " & lblSeq.Text & " Doc " & lblDoc.Text
            .Data = Date.Now
            .Qtd = 1
            .Usuario = Login.UsernameTextBox.Text
        End With
        acj.Gravar()

        MessageBox.Show("Registro alterado com sucesso", lblSeq.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
