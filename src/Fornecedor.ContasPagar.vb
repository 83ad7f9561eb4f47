' Handles the supplier form's search boxes, supplier grid clicks, form load and bill payment, and
' keeps five labels in step with the current row of dgvContasP. Each search change, the load and a
' supplier click reload grids through the CarregaGrid routines, then copy cells 0 to 4 of
' dgvContasP's current row into the labels and show an image from cell 6 of dgvProdutos's current
' row. Payment runs in order: btnPgtoCta_Click unlocks the amount box and bank list, and
' Button1_Click reads those labels, updates the bill, posts a debit to the chosen bank and can
' write any unpaid remainder as a new bill. Two KeyPress handlers limit the amount boxes to digits
' and a single comma.
Imports System.Data.SqlClient
Partial Public Class Fornecedor
    Inherits System.Windows.Forms.Form

    Private Sub txtNomes_TextChanged(sender As Object, e As EventArgs) Handles txtNomes.TextChanged
        ' Clearing TextBox1 raises its own TextChanged, which reloads the grids again; that box is
        ' then empty, so it doesn't clear this one back and the two handlers can't loop.
        If txtNomes.Text <> "" Then TextBox1.Clear()
        ' The grids must load before the labels below, because the labels read dgvContasP's
        ' current row.
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        CarregaGrid5()
        Try
            ' With no rows CurrentRow is Nothing, and a DBNull cell can't convert to text, so
            ' either case throws and all five labels reset; lblSeq then reads "0", which
            ' Button1_Click treats as no bill selected.
            lblNum.Text = dgvContasP.CurrentRow.Cells(0).Value
            lblDesc.Text = dgvContasP.CurrentRow.Cells(1).Value
            lblVenc.Text = dgvContasP.CurrentRow.Cells(2).Value
            lblValor.Text = dgvContasP.CurrentRow.Cells(3).Value
            lblSeq.Text = dgvContasP.CurrentRow.Cells(4).Value
        Catch ex As Exception
            lblNum.Text = 0
            lblSeq.Text = 0
            lblDesc.Text = ""
            lblVenc.Text = ""
            lblValor.Text = 0
        End Try
        Try
            ' A blank cell or bytes that don't decode as an image throw, and the fallback resource
            ' icon is shown instead.
            Dim img() As Byte
            img = dgvProdutos.CurrentRow.Cells(6).Value
            Dim ms2 As New IO.MemoryStream(img)
            PicFoto.Image = Bitmap.FromStream(ms2)
        Catch ex As Exception
            PicFoto.Image = My.Resources.icon_perguntas
        End Try
    End Sub

    ''' <summary>
    ''' Loads the supplier from cell 4 of the clicked row. Any exception, such as a failed lookup,
    ''' stops filling fields at that point and leaves both buttons unchanged.
    ''' </summary>
    Private Sub dgv_Click(sender As Object, e As EventArgs) Handles dgv.Click
        Try
            Dim cod As String = dgv.CurrentRow.Cells(4).Value
            Dim clnFornec As New clnFornecedor
            Dim reader As SqlDataReader = clnFornec.PesquisaFornec(cod)

            If reader.Read Then
                Label4.Text = reader("cod_for")
                txtNome.Text = reader("razao").ToString()
                txtNomeFant.Text = reader("nomefantasia").ToString()
                txtEndereco.Text = reader("endereco").ToString()
                txtBairro.Text = reader("bairro").ToString()
                txtCidade.Text = reader("cidade").ToString()
                txtEmail.Text = reader("email").ToString()
                txtcontato.Text = reader("contato").ToString()
                cmbEstado.Text = reader("estado").ToString()
                mskCEP.Text = reader("cep").ToString()
                mskCPF_CNPJ.Text = reader("cnpj").ToString()
                ' Spaces are stripped so the stored text fits the masked box's mask.
                mskTelefone.Text = reader("telefone").ToString().Replace(" ", "")
                ' A DBNull date is skipped, so the picker keeps whatever value it had before.
                If Not IsDBNull(reader("Data")) Then dtpData.Value = Format(reader("Data"), "dd/MM/yyyy")
                txtSite.Text = reader("site").ToString()
                txtReferencia.Text = reader("cod_aux").ToString()
                txtCompra.Text = reader("compra").ToString()
                ' This column is assigned without ToString, so a DBNull value throws and is turned
                ' into an empty box here.
                Try
                    txtCondPgto.Text = reader("condpagamento")
                Catch ex As Exception
                    txtCondPgto.Text = ""
                End Try
                mskFax.Text = reader("fax").ToString().Replace(" ", "")

                ' Only "A" shows as active and only "D" shows as available. Any other stored
                ' value, DBNull included, shows the opposite choice.
                If reader("estatus").ToString() = "A" Then
                    cmbEstatus.Text = "Ativo"
                Else
                    cmbEstatus.Text = "Inativo"
                End If

                If reader("Disponivel").ToString() = "D" Then
                    cmbDisponivel.Text = "Disponível"
                Else
                    cmbDisponivel.Text = "Não Disponível"
                End If

            End If
            reader.Close()
            btnAlterar.Enabled = True
            btnExcluir.Enabled = True
        Catch ex As Exception

        End Try
        ' This reload runs whether or not the supplier lookup succeeded, because it sits outside
        ' the Try.
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        CarregaGrid5()
        Try
            lblNum.Text = dgvContasP.CurrentRow.Cells(0).Value
            lblDesc.Text = dgvContasP.CurrentRow.Cells(1).Value
            lblVenc.Text = dgvContasP.CurrentRow.Cells(2).Value
            lblValor.Text = dgvContasP.CurrentRow.Cells(3).Value
            lblSeq.Text = dgvContasP.CurrentRow.Cells(4).Value
        Catch ex As Exception
            lblNum.Text = 0
            lblSeq.Text = 0
            lblDesc.Text = ""
            lblVenc.Text = ""
            lblValor.Text = 0
        End Try
        Try
            Dim img() As Byte
            img = dgvProdutos.CurrentRow.Cells(6).Value
            Dim ms2 As New IO.MemoryStream(img)
            PicFoto.Image = Bitmap.FromStream(ms2)
        Catch ex As Exception
            PicFoto.Image = My.Resources.icon_perguntas
        End Try
    End Sub

    Private Sub dgv_DoubleClick(sender As Object, e As EventArgs) Handles dgv.DoubleClick
        ' A double click raises Click first, so this repeats the same fill; what it adds is the
        ' switch to the second tab.
        Try
            Dim cod As String = dgv.CurrentRow.Cells(4).Value
            Dim clnFornec As New clnFornecedor
            Dim reader As SqlDataReader = clnFornec.PesquisaFornec(cod)

            If reader.Read Then
                Label4.Text = reader("cod_for")
                txtNome.Text = reader("razao").ToString()
                txtNomeFant.Text = reader("nomefantasia").ToString()
                txtEndereco.Text = reader("endereco").ToString()
                txtBairro.Text = reader("bairro").ToString()
                txtCidade.Text = reader("cidade").ToString()
                txtEmail.Text = reader("email").ToString()
                txtcontato.Text = reader("contato").ToString()
                cmbEstado.Text = reader("estado").ToString()
                mskCEP.Text = reader("cep").ToString()
                mskCPF_CNPJ.Text = reader("cnpj").ToString()
                mskTelefone.Text = reader("telefone").ToString().Replace(" ", "")
                If Not IsDBNull(reader("Data")) Then dtpData.Value = Format(reader("Data"), "dd/MM/yyyy")
                txtSite.Text = reader("site").ToString()
                txtReferencia.Text = reader("cod_aux").ToString()
                txtCompra.Text = reader("compra").ToString()
                Try
                    txtCondPgto.Text = reader("condpagamento")
                Catch ex As Exception
                    txtCondPgto.Text = ""
                End Try
                mskFax.Text = reader("fax").ToString().Replace(" ", "")

                If reader("estatus").ToString() = "A" Then
                    cmbEstatus.Text = "Ativo"
                Else
                    cmbEstatus.Text = "Inativo"
                End If

                If reader("Disponivel").ToString() = "D" Then
                    cmbDisponivel.Text = "Disponível"
                Else
                    cmbDisponivel.Text = "Não Disponível"
                End If

            End If
            reader.Close()
            ' The switch happens even when Read found no row, but not when an earlier line threw.
            TabControl1.SelectedIndex = 1
            btnAlterar.Enabled = True
            btnExcluir.Enabled = True
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Fornecedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each Double is converted to text, so these boxes start as "0".
        txtValorPro.Text = 0.0
        txtFatorPro.Text = 0.0
        txtCusto.Text = 0.0

        Dim clnProd As New ClnProduto
        Dim readerfor As SqlDataReader = clnProd.UltimoRegistro("")

        While readerfor.Read
            ' Padding then cutting to six characters aligns descriptions: Sequencia 42 gives "42
            ' ", cut to "42    ", so the description starts at column seven; a longer sequence
            ' keeps only its first six characters.
            cmbProdutos.Items.Add((CStr(readerfor("Sequencia")) & "      ").Substring(0, 6) & readerfor("Descricao"))
        End While
        readerfor.Close()

        Try
            ' Setting index 0 on an empty list throws, so the Try lets the form open with no
            ' products.
            cmbProdutos.SelectedIndex = 0
        Catch ex As Exception

        End Try


        Dim clnBanco As New ClnBancos
        Dim readerBanco As SqlDataReader = clnBanco.ListarBanco("")
        While readerBanco.Read
            ' The item text starts with codigo because Button1_Click takes the first two
            ' characters as the bank code: codigo 7 gives "7  ...", read back as "7".
            cmbBanco.Items.Add(readerBanco("codigo") & "  " & readerBanco("Conta") & " - " & readerBanco("Banco"))
        End While
        readerBanco.Close()
        ' Unlike the product list, this is guarded by a count check rather than a Try.
        If cmbBanco.Items.Count > 0 Then cmbBanco.SelectedIndex = 0
        cmbEstatus.SelectedIndex = 0
        cmbDisponivel.SelectedIndex = 0

        ' The same fill order as the search handlers: grids first, then labels and image from the
        ' new current rows.
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        CarregaGrid5()
        Try
            lblNum.Text = dgvContasP.CurrentRow.Cells(0).Value
            lblDesc.Text = dgvContasP.CurrentRow.Cells(1).Value
            lblVenc.Text = dgvContasP.CurrentRow.Cells(2).Value
            lblValor.Text = dgvContasP.CurrentRow.Cells(3).Value
            lblSeq.Text = dgvContasP.CurrentRow.Cells(4).Value
        Catch ex As Exception
            lblNum.Text = 0
            lblSeq.Text = 0
            lblDesc.Text = ""
            lblVenc.Text = ""
            lblValor.Text = 0
        End Try
        Try
            Dim img() As Byte
            img = dgvProdutos.CurrentRow.Cells(6).Value
            Dim ms2 As New IO.MemoryStream(img)
            PicFoto.Image = Bitmap.FromStream(ms2)
        Catch ex As Exception
            PicFoto.Image = My.Resources.icon_perguntas
        End Try

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Mirrors txtNomes_TextChanged, so at most one of the two search boxes holds text.
        If TextBox1.Text <> "" Then txtNomes.Clear()
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        CarregaGrid5()
        Try
            lblNum.Text = dgvContasP.CurrentRow.Cells(0).Value
            lblDesc.Text = dgvContasP.CurrentRow.Cells(1).Value
            lblVenc.Text = dgvContasP.CurrentRow.Cells(2).Value
            lblValor.Text = dgvContasP.CurrentRow.Cells(3).Value
            lblSeq.Text = dgvContasP.CurrentRow.Cells(4).Value
        Catch ex As Exception
            lblNum.Text = 0
            lblSeq.Text = 0
            lblDesc.Text = ""
            lblVenc.Text = ""
            lblValor.Text = 0
        End Try
        Try
            Dim img() As Byte
            img = dgvProdutos.CurrentRow.Cells(6).Value
            Dim ms2 As New IO.MemoryStream(img)
            PicFoto.Image = Bitmap.FromStream(ms2)
        Catch ex As Exception
            PicFoto.Image = My.Resources.icon_perguntas
        End Try
    End Sub

    Private Sub dgvContasP_Click(sender As Object, e As EventArgs) Handles dgvContasP.Click
        ' These labels are the only source Button1_Click uses for the bill it pays, so a click
        ' here picks the bill to settle.
        Try
            lblNum.Text = dgvContasP.CurrentRow.Cells(0).Value
            lblDesc.Text = dgvContasP.CurrentRow.Cells(1).Value
            lblVenc.Text = dgvContasP.CurrentRow.Cells(2).Value
            lblValor.Text = dgvContasP.CurrentRow.Cells(3).Value
            lblSeq.Text = dgvContasP.CurrentRow.Cells(4).Value
        Catch ex As Exception
            lblNum.Text = 0
            lblSeq.Text = 0
            lblDesc.Text = ""
            lblVenc.Text = ""
            lblValor.Text = 0
        End Try
    End Sub

    Private Sub btnPgtoCta_Click(sender As Object, e As EventArgs) Handles btnPgtoCta.Click

        ' Button1_Click locks the bank list again on every click and locks the amount box after a
        ' payment, so this must be pressed before each payment.
        txtValPgto.Enabled = True
        txtValPgto.Text = 0.0
        txtValPgto.Focus()
        cmbBanco.Enabled = True
    End Sub

    Private Sub txtValPgto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValPgto.KeyPress
        ' Enter is marked handled so it adds nothing; its code is also below "0", so the check
        ' further down blanks it as well.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
        End If
        ' A dot becomes a comma, so typing "12.5" enters "12,5".
        If e.KeyChar = "."c Then
            e.KeyChar = ","
        End If
        ' A second comma, and any key that isn't a digit, backspace or comma, becomes Chr(0),
        ' which inserts nothing.
        If e.KeyChar = ","c And InStr(txtValPgto.Text, ",") <> 0 Then
            e.KeyChar = Chr(0)
        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> Chr(8) And e.KeyChar <> ","c Then
            e.KeyChar = Chr(0)
        End If
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The bank list is locked on every click, even when the check below fails and nothing is
        ' saved.
        cmbBanco.Enabled = False
        ' A bill must be selected, shown by a sequence above 0, an amount entered and a bank listed.
        If Val(lblSeq.Text) > 0 And Val(Replace(txtValPgto.Text, ",", ".")) > 0 And cmbBanco.Text <> "" Then
            Dim vValor As String = lblValor.Text
            Dim vValorPg As String = txtValPgto.Text
            ' Dots are dropped as thousands separators and the comma becomes the decimal point, so
            ' "1.234,56" becomes "1234.56", the form Val reads.
            vValor = Replace(vValor, ".", "")
            vValor = Replace(vValor, ",", ".")
            vValorPg = Replace(vValorPg, ".", "")
            vValorPg = Replace(vValorPg, ",", ".")

            Dim cnta As New ClnContas
            With cnta
                ' The due date is parsed from the label and written back as dd/MM/yyyy text.
                .Data = Format(CDate(lblVenc.Text), "dd/MM/yyyy")
                .Sequencia = lblSeq.Text
                .Valor = vValor
                .Descricao = lblDesc.Text
                ' The supplier code comes from the same cell of dgv's current row that the click
                ' handlers use for the lookup.
                .Codigo = dgv.CurrentRow.Cells(4).Value
                .Controle = "P"
                .Obs = ""
                .ValorPg = vValorPg
                .DataPg = Format(Date.Now, "dd/MM/yyyy")
                .Documento = lblNum.Text
            End With
            ' The bill is updated before the bank posting, so if the posting fails the bill stays
            ' updated and the message asks for a manual cash entry.
            cnta.AlterarPg()

            If Val(vValorPg) > 0 Then
                Dim clBanco As New ClnBancos
                With clBanco
                    .Registro = Format(Date.Now, "dd/MM/yyyy")
                    .Credito = 0
                    .Debito = vValorPg
                    .Descricao = dgv.CurrentRow.Cells(0).Value
                    .Nome = "Lanç. Cta a Pagar"
                    .Fator = "x>"
                    .Usuario = Login.UsernameTextBox.Text
                    .Mes = Date.Now.Month
                    .Ano = Date.Now.Year
                    ' Only the first two characters of the bank item are the code: "12  ..." gives
                    ' "12" and "7  ..." gives "7" after Trim.
                    .Banco = Trim(cmbBanco.Text.Substring(0, 2))
                    .Tipo = "$"
                End With
                ' A failed cash entry only shows a message and the payment flow goes on.
                Try
                    clBanco.GraLancFolhaCaixa()
                Catch ex As Exception
                    MessageBox.Show("Ocorreu um erro, Efetuar o lançamento no caixa manualmente..")
                End Try
            End If
            ' A partial payment: a bill of 100 paid with 60 leaves 40, which the user may keep
            ' open as a new bill.
            If Val(vValorPg) > 0 And (Val(vValor) > Val(vValorPg)) Then
                Try
                    ' The message shows the due date from the current bill row and the title shows
                    ' the amount typed; the returned DialogResult is compared as an integer.
                    Dim r As Integer = CInt(MessageBox.Show("A Diferença ficará em aberto? " & dgvContasP.CurrentRow.Cells(2).Value, txtValPgto.Text, MessageBoxButtons.YesNo))
                    If r = DialogResult.Yes Then
                        ' CStr formats with the current culture, so a remainder such as 40,5 under
                        ' a comma-decimal culture becomes "40.5", matching the form built for
                        ' vValor.
                        Dim vValorPg2 As String = CStr(Val(vValor) - Val(vValorPg))
                        vValorPg2 = Replace(vValorPg2, ".", "")
                        vValorPg2 = Replace(vValorPg2, ",", ".")
                        Dim cnta2 As New ClnContas
                        With cnta2
                            ' The remainder is dated today and keeps the same sequence and
                            ' document, written with Controle "A" where the paid bill got "P".
                            .Data = Format(Date.Now, "dd/MM/yyyy")
                            .Sequencia = lblSeq.Text
                            .Valor = vValorPg2
                            .Descricao = lblDesc.Text
                            .Codigo = dgv.CurrentRow.Cells(4).Value
                            .Controle = "A"
                            .Obs = ""
                            .ValorPg = 0
                            .DataPg = Format(Date.Now, "dd/MM/yyyy")
                            .Documento = lblNum.Text
                        End With
                        cnta2.GravarPg()
                    End If
                    TabControl1.SelectedIndex = 0
                    CarregaGrid3()
                Catch ex As Exception
                    MessageBox.Show("Ocorreu um erro, Efetuar o lançamento do saldo Residual manualmente..")
                End Try
                ' The labels are refilled after grid 3 reloads, so they follow the new current
                ' row; an empty grid resets them to the no-selection state.
                Try
                    lblNum.Text = dgvContasP.CurrentRow.Cells(0).Value
                    lblDesc.Text = dgvContasP.CurrentRow.Cells(1).Value
                    lblVenc.Text = dgvContasP.CurrentRow.Cells(2).Value
                    lblValor.Text = dgvContasP.CurrentRow.Cells(3).Value
                    lblSeq.Text = dgvContasP.CurrentRow.Cells(4).Value
                Catch ex As Exception
                    lblNum.Text = 0
                    lblSeq.Text = 0
                    lblDesc.Text = ""
                    lblVenc.Text = ""
                    lblValor.Text = 0
                End Try
            End If
            ' The amount is cleared and locked, so the next payment needs btnPgtoCta again.
            txtValPgto.Text = 0.0
            txtValPgto.Enabled = False
            CarregaGrid3()
            CarregaGrid4()
            CarregaGrid5()
            Try
                Dim img() As Byte
                img = dgvProdutos.CurrentRow.Cells(6).Value
                Dim ms2 As New IO.MemoryStream(img)
                PicFoto.Image = Bitmap.FromStream(ms2)
            Catch ex As Exception
                PicFoto.Image = My.Resources.icon_perguntas
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same filter as txtValPgto_KeyPress, applied to txtCompra.
    ''' </summary>
    Private Sub txtCompra_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCompra.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
        End If
        If e.KeyChar = "."c Then
            e.KeyChar = ","
        End If
        If e.KeyChar = ","c And InStr(txtCompra.Text, ",") <> 0 Then
            e.KeyChar = Chr(0)
        ElseIf (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> Chr(8) And e.KeyChar <> ","c Then
            e.KeyChar = Chr(0)
        End If
    End Sub

End Class
