' Fills the purchase form's three grids (suppliers, order items, payments) and works out the
' order's money totals. CarregaGrid lists suppliers matching the name typed in txtNome.
' CarregaGrid2 lists the items of the order in txtPedido and leaves the net total (gross minus
' discount) in lblTotalNota. CarregaGrid3 reads that label, so it must run after CarregaGrid2 for
' the same order. It subtracts what has been paid, and when nothing remains it enables printing
' and calls TransfPedido.
Imports System.Data.SqlClient
Imports System.Security
Imports System.Drawing.Printing
Partial Public Class Compra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the form's handlers can attach to these documents' events through
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents m_PrintDocument, m_PrintDocument2 As PrintDocument  'Para impressão

    ''' <summary>
    ''' Rebinds the supplier grid from scratch on each call, so widths and alignments are reapplied
    ''' to the freshly generated columns.
    ''' </summary>
    Private Sub CarregaGrid()
        Dim CNFornecedor As New clnFornecedor

        dgvFornecedor.DataSource = CNFornecedor.Lista(txtNome.Text).Tables(0)
        dgvFornecedor.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver

        dgvFornecedor.Columns("Razao").Width = 100
        dgvFornecedor.Columns("Telefone").Width = 90
        dgvFornecedor.Columns("cnpj").Width = 100
        dgvFornecedor.Columns("email").Width = 100
        dgvFornecedor.Columns("codigo").Width = 40
        dgvFornecedor.Columns("Aux").Width = 40

        ' Columns 4 and 5 are aligned by position, so they depend on the column order returned by
        ' Lista.
        With dgvFornecedor.Columns(4)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With

        With dgvFornecedor.Columns(5)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With

    End Sub
    Sub CarregaGrid2()
        Dim dr, dr2 As SqlDataReader
        Dim CNVenda As New ClnCompra
        Dim msit As String
        Dim vdesconto As String

        ' Column formatting below runs after binding because the grid only creates its columns
        ' once DataSource is set.
        dgvItens.DataSource = CNVenda.ListaItens(txtPedido.Text).Tables(0)
        dgvItens.AlternatingRowsDefaultCellStyle.BackColor = Color.Gainsboro

        dgvItens.Columns("Seq").Width = 50
        dgvItens.Columns("Referencia").Width = 70
        dgvItens.Columns("Descricao").Width = 190
        dgvItens.Columns("Cor").Width = 90
        dgvItens.Columns("qtd").Width = 50
        dgvItens.Columns("Valor").DefaultCellStyle.Format = "C2"
        dgvItens.Columns("Valor").Width = 70
        dgvItens.Columns("Desconto").DefaultCellStyle.Format = "C2"
        dgvItens.Columns("Desconto").Width = 60

        dgvItens.Columns("Total").DefaultCellStyle.Format = "C2"
        dgvItens.Columns("Total").Width = 80
        dgvItens.Columns("Entregue").Width = 60
        dgvItens.Columns("Sit").Width = 30

        dgvItens.Columns("dis01").Width = 40
        dgvItens.Columns("dis02").Width = 40
        dgvItens.Columns("dis03").Width = 40
        dgvItens.Columns("dis04").Width = 40
        dgvItens.Columns("dis05").Width = 40
        dgvItens.Columns("dis06").Width = 40
        dgvItens.Columns("dis07").Width = 40
        dgvItens.Columns("dis08").Width = 40
        dgvItens.Columns("dis09").Width = 40
        dgvItens.Columns("dis10").Width = 40
        dgvItens.Columns("Grup").Width = 40

        ' Index-based alignment assumes ListaItens returns its columns in a fixed order matching
        ' the names above.
        With dgvItens.Columns(1)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        With dgvItens.Columns(3)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        With dgvItens.Columns(4)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        End With
        With dgvItens.Columns(5)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        End With
        With dgvItens.Columns(6)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        End With
        With dgvItens.Columns(7)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        End With
        With dgvItens.Columns(8)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        End With
        With dgvItens.Columns(12)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        With dgvItens.Columns(13)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        With dgvItens.Columns(14)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        With dgvItens.Columns(15)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        With dgvItens.Columns(16)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        With dgvItens.Columns(17)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        With dgvItens.Columns(18)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With
        With dgvItens.Columns(19)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End With

        ' Walks every bound row and paints the status in cell 9 tomato when it is exactly "E",
        ' leaving other rows in the default colour.
        wdados = 0
        Do Until wdados > dgvItens.RowCount - 1
            msit = dgvItens.Rows(wdados).Cells(9).Value
            If CStr(dgvItens.Rows(wdados).Cells(9).Value) = "E" Then
                dgvItens.Rows(wdados).Cells(9).Style.ForeColor = Color.Tomato
            End If
            wdados = wdados + 1
        Loop

        Dim CNVendatot As New ClnCompra
        ' The gross total comes from TotalPedido's WTotp column; if the reader returns no row the
        ' total shows "0".
        dr = CNVendatot.TotalPedido(txtPedido.Text)
        If dr.Read Then
            Try
                ' A WTotp value that cannot be converted to text throws, and the catch falls back
                ' to "0".
                lblTotalNota.Text = dr.Item("WTotp")
            Catch ex As Exception
                lblTotalNota.Text = "0"
            End Try
        Else
            lblTotalNota.Text = "0"
        End If
        dr.Close()

        Dim CNTotPreco As New ClnCompra
        ' The order-level discount comes separately from PesquisaVenda's descontoval column, and
        ' defaults to 0 when the order is not found.
        dr2 = CNTotPreco.PesquisaVenda(txtPedido.Text)
        If dr2.Read Then
            vdesconto = dr2.Item("descontoval")
        Else
            vdesconto = 0
        End If
        dr2.Close()

        ' Label16 shows the gross total and Label10 the discount, both formatted before the net
        ' figure overwrites lblTotalNota.
        Label16.Text = Format(Convert.ToDouble(lblTotalNota.Text), "##,##0.00")
        Label10.Text = Format(Convert.ToDouble(vdesconto), "##,##0.00")

        ' Relies on VB implicit string-to-number conversion; for example, WTotp 150 and
        ' descontoval 20 leave 130, then formatted as "130.00" or "130,00" depending on culture.
        lblTotalNota.Text = lblTotalNota.Text - vdesconto

        lblTotalNota.Text = Format(Convert.ToDouble(lblTotalNota.Text), "##,##0.00")

    End Sub

    Private Sub CarregaGrid3()
        Dim dr As SqlDataReader
        Dim CNCaixa As New ClnVendas
        ' Cash-out entries for a purchase are keyed by the order number prefixed with "CPR:", and
        ' TotalPagoCompra uses the same key.
        dgvPgto.DataSource = CNCaixa.ListaCaixaSaida("CPR:" & Trim(txtPedido.Text)).Tables(0)
        dgvPgto.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan

        dgvPgto.Columns("sequencia").Width = 40
        dgvPgto.Columns("forma").Width = 100
        dgvPgto.Columns("valorsaida").DefaultCellStyle.Format = "C2"
        dgvPgto.Columns("valorsaida").Width = 80

        With dgvPgto.Columns(2)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        End With

        lblPago.Text = 0
        txtValPago.Text = 0

        Dim CNFPagto As New ClnVendas
        dr = CNFPagto.TotalPagoCompra("CPR:" & Trim(txtPedido.Text))

        If dr.Read Then
            Try
                txtValPago.Text = dr.Item("WTotpag")
                lblPago.Text = Format(lblTotalNota.Text - txtValPago.Text, "##,##0.00")
            Catch ex As Exception
                lblPago.Text = 0
                txtValPago.Text = 0
            End Try
        End If
        dr.Close()

        lblPago.Text = txtValPago.Text
        txtValPago.Text = Format(lblTotalNota.Text - lblPago.Text, "##,##0.00")

        Dim valor As String
        ' Turns a comma-decimal figure into a form Val can read by removing thousand dots and then
        ' changing the comma to a dot. For example, "1.234,50" becomes "1234.50", giving 1234.5.
        valor = Replace(txtValPago.Text, ".", "")
        valor = Replace(valor, ",", ".")

        ' A zero or negative balance means the order is fully paid or overpaid. Printing is then
        ' enabled, the balance is shown as 0, and TransfPedido runs on every call that finds it
        ' settled.
        If Val(valor) <= 0 Then
            btnImpPEnt.Enabled = True
            btnImprimir.Enabled = True
            txtValPago.Text = 0

            Dim CNCaixa4 As New ClnVendas
            CNCaixa4.TransfPedido(Trim(txtPedido.Text))
        Else
            btnImpPEnt.Enabled = False
            btnImprimir.Enabled = False
        End If

    End Sub

End Class
