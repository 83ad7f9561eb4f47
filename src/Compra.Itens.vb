' Enter moves the cursor through a fixed chain of fields on a purchase order form, painting the
' next field pink and resetting the previous one. Choosing a group loads that family's ten weights
' and grade into the form-level fields wPes01–wPes10 and wGrade. It then fills the size labels
' from that grade. Button1_Click saves the typed item through ClnCompra, refreshes the grids and
' rewrites the order header, and btnExcItem_Click deletes a delivery row. Changing the delivery
' date shows the order total for that date, and btnNovo_Click clears the form and reloads every
' list.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Compra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any key marks txtReferencia lime. Enter is swallowed so no character is typed, and focus
    ''' goes to cmbCor.
    ''' </summary>
    Private Sub cmbGrade_KeyPress(
          sender As Object,
          e As System.Windows.Forms.KeyPressEventArgs)
        Me.txtReferencia.BackColor = Color.Lime
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            e.Handled = True
            cmbCor.BackColor = Color.Pink
            cmbCor.Focus()
        End If
    End Sub

    Private Sub cmbGrade_TextChanged(
           sender As Object,
           e As System.EventArgs)

        Dim zRegra As New ClnProduto
        Dim zCons As SqlDataReader
    End Sub

    ''' <summary>
    ''' Any key resets txtNota to white, since it was the field before the group. Enter is swallowed
    ''' and moves focus to txtReferencia, shown pink as the next field to fill.
    ''' </summary>
    Private Sub cmbGrupo_KeyPress(
         sender As Object,
         e As System.Windows.Forms.KeyPressEventArgs) Handles cmbGrupo.KeyPress

        Me.txtNota.BackColor = Color.White
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            e.Handled = True
            txtReferencia.BackColor = Color.Pink
            txtReferencia.Focus()
        End If
    End Sub

    Private Sub cmbGrupo_TextChanged(
         sender As Object,
         e As System.EventArgs) Handles cmbGrupo.SelectedIndexChanged

        Dim zRegra As New ClnProduto
        Dim zCons As SqlClient.SqlDataReader
        Dim zCons1 As SqlClient.SqlDataReader

        ' The group text must be at least 18 characters long, because the family code is read from
        ' position 15. Shorter text is ignored until the group text is complete.
        If Me.cmbGrupo.Text.Length < 18 Then Exit Sub
        ' The family code is the three characters at zero-based positions 15 to 17, trimmed. For
        ' text exactly 18 characters long, that is its last three characters.
        zCons = zRegra.ListarFami(Trim(Me.cmbGrupo.Text.Substring(15, 3)))

        ' If the family query returns several rows, the last row's values are kept. If it returns
        ' none, wPes01–wPes10 and wGrade keep whatever the previous group set, and that grade is
        ' then listed below.
        While zCons.Read = True
            wPes01 = CInt(zCons("peso01"))
            wPes02 = CInt(zCons("peso02"))
            wPes03 = CInt(zCons("peso03"))
            wPes04 = CInt(zCons("peso04"))
            wPes05 = CInt(zCons("peso05"))
            wPes06 = CInt(zCons("peso06"))
            wPes07 = CInt(zCons("peso07"))
            wPes08 = CInt(zCons("peso08"))
            wPes09 = CInt(zCons("peso09"))
            wPes10 = CInt(zCons("peso10"))
            wGrade = zCons("grade")
        End While
        ' The family reader is closed before the grade query is run with the wGrade just read.
        zCons.Close()

        zCons1 = zRegra.ListarGrade(wGrade)

        ' Each of the ten size labels takes its caption from the matching tamNN column of the
        ' grade row.
        While zCons1.Read
            lblTam01.Text = zCons1("tam01")
            lblTam02.Text = zCons1("tam02")
            lblTam03.Text = zCons1("tam03")
            lblTam04.Text = zCons1("tam04")
            lblTam05.Text = zCons1("tam05")
            lblTam06.Text = zCons1("tam06")
            lblTam07.Text = zCons1("tam07")
            lblTam08.Text = zCons1("tam08")
            lblTam09.Text = zCons1("tam09")
            lblTam10.Text = zCons1("tam10")
        End While
        zCons1.Close()

    End Sub

    ''' <summary>
    ''' Enter on the colour list moves to the quantity box. Any key clears the highlight left on
    ''' txtReferencia.
    ''' </summary>
    Private Sub cmbCor_KeyPress(
           sender As Object,
           e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCor.KeyPress

        Me.txtReferencia.BackColor = Color.White
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            e.Handled = True
            txtQtd.BackColor = Color.Pink
            txtQtd.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter steps through the size boxes in order, 01 to 02 to 03 to 04. Boxes 05 and 07 onward
    ''' follow the same pattern, and box 10 hands focus to txtObservacao.
    ''' </summary>
    Private Sub txtTam01_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTam01.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            e.Handled = True
            txtTam02.Focus()
        End If
    End Sub

    Private Sub txtTam02_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTam02.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            e.Handled = True
            txtTam03.Focus()
        End If
    End Sub

    Private Sub txtTam03_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTam03.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            e.Handled = True
            txtTam04.Focus()
        End If
    End Sub

    Private Sub txtTam05_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTam05.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            e.Handled = True
            txtTam06.Focus()
        End If
    End Sub

    Private Sub txtTam07_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTam07.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            e.Handled = True
            txtTam08.Focus()
        End If
    End Sub

    Private Sub txtTam08_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTam08.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            e.Handled = True
            txtTam09.Focus()
        End If
    End Sub

    Private Sub txtTam09_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTam09.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            e.Handled = True
            txtTam10.Focus()
        End If
    End Sub

    Private Sub txtTam10_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTam10.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            e.Handled = True
            txtObservacao.Focus()
        End If
    End Sub

    Private Sub btnExcItem_Click(
          sender As Object,
          e As System.EventArgs) Handles btnExcItem.Click
        'Exclui um Item

        Dim Resp As String
        Dim Regra As ClnEntregas
        Dim Op As Integer
        Dim Pergunta As String
        Dim wPedido As String
        Dim wOper As String
        Dim wCodPro As String
        Dim wQtde As String
        Dim wSeq As String

        Try
            ' Column 7 of the current row is the key passed to ClnEntregas.Excluir and shown in
            ' the prompt, and column 2 is the prompt's caption. With no current row this throws,
            ' and the catch shows the generic failure message.
            Resp = CStr(dgvEntrega.CurrentRow.Cells(7).Value)
            Op = MessageBox.Show("Deseja excluir o Item de Entrega? " &
                                 CStr(dgvEntrega.CurrentRow.Cells(7).Value),
                                 CStr(dgvEntrega.CurrentRow.Cells(2).Value),
                                 MessageBoxButtons.YesNo)
            If Op = vbYes Then

                ' Grid column layout used here: 3 is quantity, 9 is sequence, 8 is product code, 1
                ' is order number and 6 is operation.
                wQtde = CStr(dgvEntrega.CurrentRow.Cells(3).Value)
                wSeq = CStr(dgvEntrega.CurrentRow.Cells(9).Value)
                wCodPro = CStr(dgvEntrega.CurrentRow.Cells(8).Value)
                wPedido = CStr(dgvEntrega.CurrentRow.Cells(1).Value)
                wOper = CStr(dgvEntrega.CurrentRow.Cells(6).Value)

                Regra = New ClnEntregas
                ' The delivery row is deleted before any quantity is returned. If the return below
                ' throws, the deletion has already happened, yet the failure message is still
                ' shown.
                Regra.Excluir(Resp)
                ' Converts a Brazilian-formatted number to a period decimal. For example,
                ' "1.234,50" becomes "1234,50" and then "1234.50".
                wQtde = Replace(wQtde, ".", "")
                wQtde = Replace(wQtde, ",", ".")

                ' Only rows whose operation is "/" send the deleted quantity back to the sales
                ' order line, found by order, sequence and product.
                If wOper = "/" Then
                    Dim zRegra2 As New ClnVendas
                    With zRegra2
                        .NumPedido = wPedido
                        .qtd_entr = wQtde
                        .Sequencia = wSeq
                        .CodPro = wCodPro
                        .DevQtdPed()
                    End With
                End If
                MessageBox.Show("Registro excluído com sucesso", Resp,
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                CarregaGrid()
                CarregaGrid2()
                CarregaGrid4()
            End If
        Catch ex As Exception
            MessageBox.Show("Não foi Possivel Realizar a Exclusão..")
        End Try

        ' Runs on every path, including No and failure, so grid 4 is always reloaded.
        CarregaGrid4()

    End Sub

    Private Sub dtpDatEntrega_TextChanged(
          sender As Object,
          e As System.EventArgs) Handles dtpDatEntrega.ValueChanged

        Dim zRegra2 As New ClnVendas
        Dim Zcons2 As SqlDataReader
        ' The date is sent as text in day/month/year form.
        Zcons2 = zRegra2.TotalPEntr(Trim(Format(dtpDatEntrega.Value, "dd/MM/yyyy")))
        If Zcons2.Read = True Then
            Try
                ' If TTPed cannot be converted to text, for example when it is DBNull, the label
                ' shows 0 instead.
                lblPedEntre.Text = Zcons2("TTPed")
            Catch ex As Exception
                lblPedEntre.Text = 0
            End Try

        Else
            lblPedEntre.Text = 0
        End If
        Zcons2.Close()

    End Sub

    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click

        Dim wVar As String
        Dim wValor As String
        Dim wValItem As String
        wValor = txtCusto.Text

        ' An empty cost sets the quantity to 0, so the save block below is skipped and only the
        ' size boxes are reset. A non-empty cost such as "1.250,75" becomes "1250.75".
        If wValor = "" Then
            txtQtd.Text = 0
        Else
            wValor = Replace(wValor, ".", "")
            wValor = Replace(wValor, ",", ".")
        End If

        ' txtQtd must hold a number, because CDbl throws on other text and this handler does not
        ' catch it.
        If CDbl(txtQtd.Text) <> 0 Then
            Dim zRegra As New ClnCompra
            'Grava Item
            With zRegra
                .Estatus = " "
                .NumPedido = Trim(Me.txtPedido.Text)
                .qtd_prod = txtQtd.Text
                ' A new item starts with nothing delivered and with no percent or value discount.
                .qtd_entr = 0
                .CodPro = Me.txtReferencia.Text
                .ValorUni = wValor
                .DescontoP = 0
                .DescontoV = 0
                .DataEnt = Trim(Format(dtpDatEntrega.Value, "dd/MM/yyyy"))
                .Observacao = Me.txtObservacao.Text
                .Qtd01 = Me.txtTam01.Text
                .Qtd02 = Me.txtTam02.Text
                .Qtd03 = Me.txtTam03.Text
                .Qtd04 = Me.txtTam04.Text
                .Qtd05 = Me.txtTam05.Text
                .Qtd06 = Me.txtTam06.Text
                .Qtd07 = Me.txtTam07.Text
                .Qtd08 = Me.txtTam08.Text
                .Qtd09 = Me.txtTam09.Text
                .Qtd10 = Me.txtTam10.Text
                .NomeCor = Me.cmbCor.Text
                ' Four characters are read from position 15 here, three more than the family
                ' lookup uses, so the group text needs at least 19 characters.
                .Fami = Trim(Me.cmbGrupo.Text.Substring(15, 4))

            End With
            zRegra.GravarItem()
            CarregaGrid()
            CarregaGrid2()
            btnFechar.Enabled = True
            btnCancelar.Enabled = True
            btnExcluir.Enabled = True

            ' Val reads only the leading number and treats the period as the decimal separator.
            ' The result is then reformatted with thousands grouping and two decimals.
            lblValUni.Text = Val(lblValUni.Text).ToString
            lblValUni.Text = Format(Convert.ToDouble(lblValUni.Text), "##,##0.00")

            ' The nota total goes through the same Brazilian-to-period conversion as the cost
            ' before it is stored in the header.
            wVar = lblTotalNota.Text
            wVar = Replace(wVar, ".", "")
            wVar = Replace(wVar, ",", ".")
            Dim wDisp As String
            wDisp = "D"
            ' The header is rewritten with availability "D" and empty condition and type after
            ' every saved item. CInt throws if the supplier code box is not numeric.
            Dim zRegra2 As New ClnCompra
            With zRegra2
                .valor = wVar
                .Representante = Me.txtRepresenta.Text
                .Telefone = Me.mskTelefone.Text
                .NumPedido = Me.txtPedido.Text
                .DataEnt = Trim(Format(dtpDatEntrega.Value, "dd/MM/yyyy"))
                .Data = Trim(Format(DtpData.Value, "dd/MM/yyyy"))
                .Cond_Ped = ""
                .TipoPedido = ""
                .Observacao = Me.txtObs.Text
                .Disponivel = wDisp
                .cod_for = CInt(txtCod_for.Text)
                .Nota = Me.txtNota.Text
            End With
            zRegra2.Alterar()

            txtQtd.Text = 0
        End If

        ' The size boxes are zeroed whether or not an item was saved. Focus then returns to the
        ' reference field to begin the next item.
        txtTam01.Text = 0
        txtTam02.Text = 0
        txtTam03.Text = 0
        txtTam04.Text = 0
        txtTam05.Text = 0
        txtTam06.Text = 0
        txtTam07.Text = 0
        txtTam08.Text = 0
        txtTam09.Text = 0
        txtTam10.Text = 0

        txtObservacao.BackColor = Color.LightCyan
        txtReferencia.BackColor = Color.Pink
        txtReferencia.Focus()

    End Sub

    ''' <summary>
    ''' Clears the order header and totals, sets the order number to 0 and enables only the order,
    ''' reference and quantity inputs. It then reloads grids 1, 2, 3 and 5.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As System.EventArgs) Handles btnNovo.Click

        txtPedido.Visible = True
        txtPedido.Enabled = True

        Me.txtReferencia.Clear()
        Me.txtCusto.Text = 0
        Me.txtNota.Clear()
        Me.Label18.Text = 0
        Me.lblTotalNota.Text = 0
        Me.lblPago.Text = 0
        Me.txtValPago.Text = 0.0
        Me.txtPedido.Text = 0
        Me.txtNome.Clear()
        Me.txtPedido.Focus()

        txtNome.Enabled = False
        mskTelRep.Enabled = False
        txtRepresenta.Enabled = False
        ' txtQtd is disabled and then enabled again a few lines below, so it ends up enabled.
        txtQtd.Enabled = False
        txtReferencia.Enabled = True
        txtQtd.Enabled = True
        txtCusto.Enabled = False
        txtObservacao.Enabled = False
        txtNota.Enabled = False
        dtpDatEntrega.Enabled = False
        txtObs.Enabled = False
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid5()

        ' Setting the selected index requires each list to have at least one item. On cmbGrupo it
        ' can also raise SelectedIndexChanged, which loads that family's grid, so the first entry must meet
        ' the same length rule.
        cmbForma.SelectedIndex = 0
        cmbCor.SelectedIndex = 0
        cmbGrupo.SelectedIndex = 0
        ' The New button stays disabled after this reset.
        btnNovo.Enabled = False
    End Sub

    Private Sub dgvItens_DoubleClick(sender As Object, e As System.EventArgs) Handles dgvItens.DoubleClick
        ' Shows AltProd modally, so the form waits until it closes.
        AltProd.ShowDialog()
    End Sub

End Class
