' Runs a purchase-order form. Load fills the grids, the payment, colour and group lists and the
' size labels, and puts 0 in the order box. Pressing Enter in that box opens the order whose
' number was typed, or creates a new order when the value is empty or 0 and reads back its number.
' The order's status and control flag decide which fields and buttons stay enabled. The header
' fields are then filled by pressing Enter through name, phone, representative, representative
' phone, observation, delivery date and note, and each step turns the next field pink. Printing
' builds a new PrintDocument, then prints it directly or shows a preview.
Imports System.Data.SqlClient

Partial Public Class Compra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the delivery grid with the first table from ListaEntrega for the trimmed order number,
    ''' then sets widths and alignment. Any exception ends the method silently, for example a column
    ''' name missing from the table, and the formatting steps after it are skipped.
    ''' </summary>
    Public Sub CarregaGrid4()
        Try

            Dim vController As New ClnEntregas
            dgvEntrega.DataSource = vController.ListaEntrega(Trim(txtPedido.Text)).Tables(0)
            dgvEntrega.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver


            dgvEntrega.Columns("data").Width = 70
            dgvEntrega.Columns("Pedido").Width = 50
            dgvEntrega.Columns("Descricao").Width = 180
            dgvEntrega.Columns("cor").Width = 100
            dgvEntrega.Columns("qtd").Width = 60
            dgvEntrega.Columns("Estatus").Width = 100
            dgvEntrega.Columns("ST").Width = 30

            ' Columns 3, 4 and 6 are chosen by position, so they follow the query's column order,
            ' not the names used above. NotSet is zero in this enum, so the Or leaves plain
            ' BottomRight or BottomCenter.
            With dgvEntrega.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet Or _
                (DataGridViewContentAlignment.BottomRight)
            End With

            With dgvEntrega.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet Or _
                (DataGridViewContentAlignment.BottomRight)
            End With

            With dgvEntrega.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet Or _
                (DataGridViewContentAlignment.BottomCenter)
            End With

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lists the branches with an empty filter and sizes their columns. Unlike CarregaGrid4, it
    ''' shows any error in a message box.
    ''' </summary>
    Private Sub CarregaGrid5()
        Try

            Dim vController As New ClnFiliais
            dgvFiliais.DataSource = vController.ListaGra2("").Tables(0)


            dgvFiliais.Columns("Nome").Width = 240
            dgvFiliais.Columns("codigo").Width = 50
            dgvFiliais.Columns("socio").Width = 180
            dgvFiliais.Columns("Cnpj").Width = 120
            dgvFiliais.Columns("Per").Width = 50

            With dgvFiliais.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet Or _
                (DataGridViewContentAlignment.BottomCenter)
            End With

            With dgvFiliais.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet Or _
                (DataGridViewContentAlignment.BottomRight)
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Zeroes the totals and the order box before loading lists. A 0 left in the order box sends
    ''' the next Enter into the new-order branch of txtPedido_KeyPress.
    ''' </summary>
    Private Sub Compra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim v_Reader As SqlClient.SqlDataReader
        Dim v_ReaderCor As SqlClient.SqlDataReader
        Dim v_ReaderGrade As SqlClient.SqlDataReader
        Dim v_ReaderGrupo As SqlClient.SqlDataReader
        lblTotalNota.Text = 0
        lblPago.Text = 0
        txtValPago.Text = 0
        txtPedido.Text = 0
        txtPedido.Focus()
        ' CarregaGrid4 is not called here. It needs an order number, so it runs only once an order
        ' is opened.
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid5()

        Dim lForma As ClnFormaPgt = New ClnFormaPgt
        v_Reader = lForma.ListarForma("")
        Me.cmbForma.Items.Clear()

        While v_Reader.Read()

            ' Only payment forms with estatus "A" and tipoforma "C" are listed. Each item reads as
            ' code, two spaces, then description.
            If v_Reader.Item("estatus") = "A" And v_Reader.Item("tipoforma") = "C" Then
                Me.cmbForma.Items.Add(v_Reader.Item("codigo") & "  " & v_Reader.Item("forma"))

            End If


        End While
        v_Reader.Close()

        Try
            Me.cmbForma.SelectedIndex = 0
        Catch ex As Exception
        End Try


        Dim lCor As ClnCor = New ClnCor
        v_ReaderCor = lCor.ListarCores("")
        Me.cmbCor.Items.Clear()

        While v_ReaderCor.Read()
            ' The description is padded to 15 characters so the code always starts at position 15.
            ' For example, "Azul" becomes "Azul" plus 11 spaces plus the code. An empty
            ' description gives 15 spaces.
            Me.cmbCor.Items.Add((v_ReaderCor.Item("descricao") & "               ").ToString.Substring(0, 15) & v_ReaderCor.Item("codigo") & "    ")
        End While
        v_ReaderCor.Close()
        ' As with the payment and group lists, the Try covers an empty list.
        Try
            Me.cmbCor.SelectedIndex = 0
        Catch ex As Exception
        End Try

        Dim lGrade As ClnProduto = New ClnProduto
        ' Reads the size headings for wGrade into the ten labels. Each row overwrites the labels,
        ' so when several rows come back the last row's headings are shown.
        v_ReaderGrade = lGrade.ListarGrade(wGrade)
        While v_ReaderGrade.Read()
            Me.lblTam01.Text = v_ReaderGrade.Item("tam01")
            Me.lblTam02.Text = v_ReaderGrade.Item("tam02")
            Me.lblTam03.Text = v_ReaderGrade.Item("tam03")
            Me.lblTam04.Text = v_ReaderGrade.Item("tam04")
            Me.lblTam05.Text = v_ReaderGrade.Item("tam05")
            Me.lblTam06.Text = v_ReaderGrade.Item("tam06")
            Me.lblTam07.Text = v_ReaderGrade.Item("tam07")
            Me.lblTam08.Text = v_ReaderGrade.Item("tam08")
            Me.lblTam09.Text = v_ReaderGrade.Item("tam09")
            Me.lblTam10.Text = v_ReaderGrade.Item("tam10")
        End While
        v_ReaderGrade.Close()


        Dim lGrupo As ClnProduto = New ClnProduto
        ' The empty filter returns every group, and inactive ones are dropped in the loop below.
        v_ReaderGrupo = lGrupo.PesqFamilias("")
        Me.cmbGrupo.Items.Clear()

        While v_ReaderGrupo.Read()
            ' Only active groups are listed, in the same 15-character layout as the colours.
            If v_ReaderGrupo.Item("estatus") = "A" Then
                Me.cmbGrupo.Items.Add((v_ReaderGrupo.Item("descricao") & "               ").ToString.Substring(0, 15) & v_ReaderGrupo.Item("codigo") & "    ")
            End If

        End While
        v_ReaderGrupo.Close()

        Try
            Me.cmbGrupo.SelectedIndex = 0
        Catch ex As Exception
        End Try


    End Sub

    Private Sub btnImpPEnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImpPEnt.Click
        Dim resposta As Int32
        resposta = MessageBox.Show("Confirma Impressão do Pedido? " & txtPedido.Text, "Representante: " & txtRepresenta.Text, MessageBoxButtons.YesNo)
        ' Yes prints straight to the printer, and any other
        ' answer opens the preview instead. Both paths show page setup first.
        If resposta = vbYes Then
            ' wdados is set back to 0 before each new document on both paths.
            wdados = 0

            ' A fresh PrintDocument is created on every click, so settings from an earlier print
            ' or preview do not carry over.
            m_PrintDocument = New Printing.PrintDocument
            Me.PrintPreviewDialog1.Text = "Vizualizando Impressão"

            ' This is to show that any printer settings must be set
            ' before calling the print preview dialog control.
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False

            ' Set the page setup dialog to use the selected doc.
            PageSetupDialog1.Document = m_PrintDocument

            ' Portrait orientation
            PageSetupDialog1.PageSettings.Landscape = False
            PageSetupDialog1.ShowDialog()

            m_PrintDocument.Print()
        Else
            wdados = 0
            m_PrintDocument = New Printing.PrintDocument
            Me.PrintPreviewDialog1.Text = "Vizualizando Impressão"

            ' This is to show that any printer settings must be set
            ' before calling the print preview dialog control.
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False

            ' Set the page setup dialog to use the selected doc.
            PageSetupDialog1.Document = m_PrintDocument

            ' Portrait orientation
            PageSetupDialog1.PageSettings.Landscape = False
            PageSetupDialog1.ShowDialog()

            ' The preview shows the same document the page setup dialog was just given.
            PrintPreviewDialog1.Document = m_PrintDocument

            ' SHOW PREVIEW DIALOG CONTROL
            Me.PrintPreviewDialog1.ShowDialog()
        End If

    End Sub

    Private Sub txtPedido_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPedido.KeyPress
        Dim n As String
        Dim fornecedor As clnFornecedor
        Dim rsfornecedor As SqlDataReader

        Dim dt, dt2 As SqlDataReader
        Dim disp As String
        Dim VendaFnc As ClnVendas


        ' Everything inside this If runs only for Enter (character 13). The key filtering at the
        ' end runs for every key.
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            btnNovo.Enabled = False
            VendaFnc = New ClnVendas
            ' Counts the orders for the delivery date, formatted dd/MM/yyyy. If TTPed is null,
            ' assigning it to the label throws, and the Catch shows 0 instead. No row also gives
            ' 0.
            dt = VendaFnc.TotalPEntr(Trim(Format(dtpDatEntrega.Value, "dd/MM/yyyy")))


            If dt.Read Then
                Try
                    lblPedEntre.Text = dt("TTPed")
                Catch ex As Exception
                    lblPedEntre.Text = 0
                End Try

            Else
                lblPedEntre.Text = 0
            End If
            dt.Close()


            ' These buttons are enabled before the order is known. The branches below then narrow
            ' them by the order's status and control flag.
            btnProgParcial.Enabled = True
            btnPgto.Enabled = True
            txtPedido.Enabled = False
            txtNome.Enabled = True
            btnCancelar.Enabled = True
            btnFechar.Enabled = True

            ' AndAlso stops the numeric comparison from running on non-numeric text. For example,
            ' "12" goes to the lookup, while "", "abc" and "0" all fall to the Else branch that
            ' creates a new order.
            If txtPedido.Text <> "" AndAlso IsNumeric(txtPedido.Text) AndAlso (txtPedido.Text) <> 0 Then
                Dim eComp As New ClnCompra
                dt2 = eComp.PesquisaVenda(txtPedido.Text)

                If dt2.Read Then

                    mskTelefone.Text = dt2("telefone")
                    txtRepresenta.Text = dt2("representante")
                    txtObs.Text = dt2("observacao")
                    txtCod_for.Text = dt2("cod_for")
                    dtpDatEntrega.Text = dt2("dataentrega")
                    dtpDatEntrega.Enabled = True
                    txtNota.Text = dt2("nota")

                    ' Status "P" is a closed order. Item entry fields are hidden, changes are
                    ' blocked and the print buttons are enabled.
                    If CStr(dt2("estatus")) = "P" Then
                        DtpData.Value = dt2("data")
                        lblEstatus.Text = "Pedido Fechado"
                        btnFechar.Enabled = False
                        txtReferencia.Visible = False
                        txtQtd.Visible = False
                        txtCusto.Visible = False
                        txtObservacao.Visible = False
                        btnExcluir.Enabled = False
                        btnProgParcial.Enabled = False
                        btnImpPEnt.Enabled = True
                        btnImprimir.Enabled = True


                    Else
                        ' Any status other than "P" counts as open, and the group, colour, cost,
                        ' size and observation inputs are enabled.
                        lblEstatus.Text = "Pedido em Aberto"
                        btnFechar.Enabled = True

                        txtReferencia.Visible = True
                        txtQtd.Visible = True
                        cmbGrupo.Enabled = True
                        cmbCor.Enabled = True
                        txtCusto.Enabled = True
                        txtTam01.Enabled = True
                        txtTam02.Enabled = True
                        txtTam03.Enabled = True
                        txtTam04.Enabled = True
                        txtTam05.Enabled = True
                        txtTam06.Enabled = True
                        txtTam07.Enabled = True
                        txtTam08.Enabled = True
                        txtTam09.Enabled = True
                        txtTam10.Enabled = True
                        txtObservacao.Enabled = True
                        btnExcluir.Enabled = True

                    End If


                    Label18.Text = txtPedido.Text
                    Label18.Visible = True


                    ' The supplier record overwrites the phone and representative that were just
                    ' read from the order. If no supplier is found, focus goes to the name so one
                    ' can be chosen.
                    fornecedor = New clnFornecedor
                    rsfornecedor = fornecedor.PesqFornec(txtCod_for.Text)

                    If rsfornecedor.Read Then
                        txtNome.Text = rsfornecedor("razao")
                        mskTelefone.Text = rsfornecedor("telefone")
                        txtRepresenta.Text = rsfornecedor("contato")

                        txtNome.Text = rsfornecedor("razao")
                        txtNome.Enabled = False
                        mskTelRep.Enabled = False
                        txtRepresenta.Enabled = False
                        txtQtd.Enabled = False
                        txtReferencia.Enabled = True
                        txtQtd.Enabled = True
                        txtCusto.Enabled = True
                        txtObservacao.Enabled = True
                        txtNota.Enabled = True
                        dtpDatEntrega.Enabled = True
                        txtObs.Enabled = True
                        txtRepresenta.Focus()
                    Else
                        txtNome.Focus()
                    End If
                    rsfornecedor.Close()

                    ' The grids are reloaded now that txtPedido holds the opened order's number.
                    ' CarregaGrid4 in particular filters its rows by that number.
                    CarregaGrid()
                    CarregaGrid2()
                    CarregaGrid3()
                    CarregaGrid4()

                    Try
                        cmbForma.SelectedIndex = 0
                    Catch ex As Exception

                    End Try

                    txtNome.BackColor = Color.Pink
                    txtNome.Focus()

                    ' Control flag "*" runs after the status and supplier steps, so it overrides
                    ' them. It disables the header fields and the cancel, partial, delete and
                    ' payment buttons, and leaves only reference and quantity editable.
                    If CStr(dt2("controle")) = "*" Then
                        txtNome.Enabled = False
                        mskTelRep.Enabled = False
                        txtRepresenta.Enabled = False
                        txtQtd.Enabled = False
                        txtReferencia.Enabled = True
                        txtQtd.Enabled = True
                        txtCusto.Enabled = False
                        txtObservacao.Enabled = False
                        txtNota.Enabled = False
                        dtpDatEntrega.Enabled = False
                        txtObs.Enabled = False
                        btnCancelar.Enabled = False
                        btnProgParcial.Enabled = False
                        btnExcluir.Enabled = False
                        btnPgto.Enabled = False

                    End If

                Else
                    ' If no order matches the number, the order box is enabled again and gets
                    ' focus so another number can be typed.
                    txtNota.Text = 0
                    txtNome.BackColor = Color.Pink
                    txtPedido.Enabled = True
                    txtPedido.Focus()
                End If
                dt2.Close()

            Else

                ' New order: saved with status "O", control " ", value 0, discounts 0, user and
                ' supplier codes "1", and availability "D". Both dates are formatted dd/MM/yyyy.
                disp = "D"
                Dim cVenda As New ClnCompra

                With cVenda
                    .Data = Trim(Format(DtpData.Value, "dd/MM/yyyy"))
                    .Estatus = "O"
                    .Controle = " "
                    .valor = 0
                    .Cod_Usu = "1"
                    .cod_for = "1"
                    .DataEnt = Trim(Format(Me.dtpDatEntrega.Value, "dd/MM/yyyy"))
                    .DescontoP = 0
                    .DescontoV = 0
                    .Observacao = Me.txtObs.Text
                    .Disponivel = disp
                    ' The user name is read from the Login form's text box.
                    .Usuario = Login.UsernameTextBox.Text()
                End With
                cVenda.GravarCompra()

                txtPedido.Enabled = False


                ' The new order number comes from UltimoRegistro after the insert and is written
                ' back into the order box and the label.
                dt2 = cVenda.UltimoRegistro("")

                If dt2.Read Then
                    txtPedido.Text = dt2("numpedido")
                End If
                dt2.Close()

                Label18.Text = txtPedido.Text
                Label18.Visible = True


                cmbGrupo.Enabled = True
                cmbCor.Enabled = True
                txtCusto.Enabled = True
                txtTam01.Enabled = True
                txtTam02.Enabled = True
                txtTam03.Enabled = True
                txtTam04.Enabled = True
                txtTam05.Enabled = True
                txtTam06.Enabled = True
                txtTam07.Enabled = True
                txtTam08.Enabled = True
                txtTam09.Enabled = True
                txtTam10.Enabled = True
                txtObservacao.Enabled = True

                ' The order box is hidden after creation, and the flow moves on to the supplier
                ' name.
                txtPedido.Visible = False

                txtNome.BackColor = Color.Pink
                txtNome.Focus()

            End If
            ' Converts a value in Brazilian format to one Val can read. For example, "1.234,50"
            ' loses its thousands dot to become "1234,50", the comma becomes a dot giving
            ' "1234.50", and Val returns 1234.5.
            n = txtValPago.Text
            n = Replace(n, ".", "")
            n = Replace(n, ",", ".")

            If Val(n) > 0 Then
            End If

        End If

        ' A typed dot becomes a comma, the decimal separator used here.
        If e.KeyChar = "." Then e.KeyChar = ","

        ' A second comma is rejected. For example, with "12,5" already typed, another "," is
        ' cleared and the Sub exits before the digit check.
        If e.KeyChar = "," And InStr(txtPedido.Text, ",") <> 0 Then
            e.KeyChar = ""
            Exit Sub
        End If
        ' Anything other than a digit, backspace (Chr(8)) or comma has its KeyChar set to the
        ' empty string. For example, "a" is cleared, while "7" and "," pass through.
        If ((e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> Chr(8)) And (e.KeyChar <> ",") Then e.KeyChar = ""

    End Sub

    ''' <summary>
    ''' First step of the Enter chain. Any key turns the name pink. Enter on an empty name keeps
    ''' focus here, otherwise it marks the phone and sends TAB, so the next field depends on the
    ''' form's tab order.
    ''' </summary>
    Private Sub txtNome_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNome.KeyPress

        txtNome.BackColor = Color.Pink

        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            If txtNome.Text.Length < 1 Then
                txtNome.Focus()

            Else

                mskTelefone.BackColor = Color.Pink
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub

    ''' <summary>
    ''' CarregaGrid runs again on every change to the name, including when code fills the name from
    ''' a supplier record.
    ''' </summary>
    Private Sub txtNome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged
        CarregaGrid()
    End Sub

    ''' <summary>
    ''' Same pattern as the name: an empty phone keeps focus, otherwise the representative is marked
    ''' and TAB moves on.
    ''' </summary>
    Private Sub mskTelefone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mskTelefone.KeyPress
        mskTelefone.BackColor = Color.Pink
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            If mskTelefone.Text.Length < 1 Then
                mskTelefone.Focus()

            Else
                txtRepresenta.BackColor = Color.Pink
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty representative keeps focus, otherwise the representative phone is marked and TAB
    ''' moves on.
    ''' </summary>
    Private Sub txtRepresenta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRepresenta.KeyPress
        txtRepresenta.BackColor = Color.Pink
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            If txtRepresenta.Text.Length < 1 Then
                txtRepresenta.Focus()

            Else
                mskTelRep.BackColor = Color.Pink
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty representative phone keeps focus, otherwise the observation box is marked and TAB
    ''' moves on.
    ''' </summary>
    Private Sub mskTelRep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mskTelRep.KeyPress
        mskTelRep.BackColor = Color.Pink
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            If mskTelRep.Text.Length < 1 Then
                mskTelRep.Focus()

            Else
                txtObs.BackColor = Color.Pink
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the fields before it, the observation has no empty check, and focus moves to the
    ''' delivery date directly instead of by TAB.
    ''' </summary>
    Private Sub txtObs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtObs.KeyPress
        txtObs.BackColor = Color.Pink
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            dtpDatEntrega.BackColor = Color.Pink
            dtpDatEntrega.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Picks a supplier from the grid. The code is read from cell 5 of the current row, then the
    ''' name, phone and contact are filled from PesqFornec, and header and item fields are enabled.
    ''' </summary>
    Private Sub dgvFornecedor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvFornecedor.DoubleClick
        Dim fornecedor As clnFornecedor
        Dim rsfornecedor As SqlDataReader

        txtCod_for.Text = dgvFornecedor.CurrentRow.Cells(5).Value

        fornecedor = New clnFornecedor
        rsfornecedor = fornecedor.PesqFornec(txtCod_for.Text)

        ' If the code does not match a supplier, the fields are left as they were and focus
        ' returns to the name.
        If rsfornecedor.Read Then

            txtNome.Text = rsfornecedor("razao")
            mskTelefone.Text = rsfornecedor("telefone")
            txtRepresenta.Text = rsfornecedor("contato")

            mskTelRep.Enabled = True
            txtRepresenta.Enabled = True
            txtObservacao.Enabled = True

            txtQtd.Enabled = True
            txtReferencia.Enabled = True
            txtCusto.Enabled = True
            txtNota.Enabled = True

            dtpDatEntrega.Enabled = True
            txtObs.Enabled = True
            txtRepresenta.Focus()

        Else
            txtNome.Focus()
        End If
        rsfornecedor.Close()


    End Sub

    ''' <summary>
    ''' Enter on the delivery date marks the note field pink and moves focus to it.
    ''' </summary>
    Private Sub dtpDatEntrega_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpDatEntrega.KeyPress
        dtpDatEntrega.BackColor = Color.Pink
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            txtNota.BackColor = Color.Pink
            txtNota.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Last step of the header chain. Enter marks the group list pink and moves focus to it, where
    ''' item entry begins.
    ''' </summary>
    Private Sub txtNota_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNota.KeyPress
        txtNota.BackColor = Color.Pink
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            cmbGrupo.BackColor = Color.Pink
            cmbGrupo.Focus()
        End If
    End Sub

End Class
