Imports System.Data.SqlClient

''' <summary>
''' Franquias: lists the franchises (CadFranquias) and edits each one's royalty and marketing
''' percentages, which FechaFranq applies to the franchise's sales (Valor * roildis / 100 and
''' Valor * Mark / 100). The franchise rows themselves are kept elsewhere.
''' </summary>
Public Class Franquias

    ''' <summary>
    ''' The grid is rebuilt from the first table of Lista(""). Widths are set by column name, so a
    ''' renamed column throws, and the empty Catch stops the formatting at that point without a
    ''' message.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            dgv.DataSource = New ClnFranquias1().Lista("").Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.LightGreen
            dgv.Columns("Nome").Width = 170
            dgv.Columns("Cnpj").Width = 110
            dgv.Columns("Seq").Width = 40
            dgv.Columns("Roildis").Width = 45
            dgv.Columns("Mark").Width = 45
            ' Indexes 2 to 4 are aligned by position; cell 2 is also the key that dgv_Click and
            ' btnGravar read from the current row.
            With dgv.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Franquias_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CarregaGrid()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub dgv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.Click
        Try
            ' The key in cell 2 of the clicked row drives the lookup, and only the first row
            ' returned is shown.
            Dim dr As SqlDataReader = New ClnFranquias1().ListarFranquias(dgv.CurrentRow.Cells(2).Value)
            If dr.Read Then
                lblRazao.Text = dr("razao").ToString
                lblCnpj.Text = dr("cnpj").ToString
                lblIE.Text = dr("ie").ToString
                lblCidade.Text = Trim(dr("cidade").ToString) & " / " & dr("uf").ToString
                lblIP.Text = dr("endereco").ToString
                lblEstatus.Text = dr("estatus").ToString
                txtRoildis.Text = dr("roildis").ToString
                txtMark.Text = dr("mark").ToString
            End If
            dr.Close()
            ' Each row click locks the percentages again, even when no row was found, so a new
            ' edit always starts from btnAlterar. An exception skips this, and the boxes keep
            ' their previous state.
            txtRoildis.Enabled = False
            txtMark.Enabled = False
            btnGravar.Enabled = False
            btnAlterar.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unlocks only the two percentage boxes; the other labels stay read-only.
    ''' </summary>
    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        txtRoildis.Enabled = True
        txtMark.Enabled = True
        btnAlterar.Enabled = False
        btnGravar.Enabled = True
        txtRoildis.Focus()
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        Dim cln As New ClnFranquias1
        With cln
            .Codigo = dgv.CurrentRow.Cells(2).Value
            ' Percentages go with a dot as decimal separator: "4,5" is sent as "4.5".
            .Roildis = Val(txtRoildis.Text.Replace(".", "").Replace(",", ".")).ToString.Replace(",", ".")
            ' Val reads only the leading number, so "abc" is saved as 0 and "4,5%" as 4.5, with no
            ' message.
            .Mark = Val(txtMark.Text.Replace(".", "").Replace(",", ".")).ToString.Replace(",", ".")
        End With
        ' No Try surrounds the update, so a database failure leaves this handler without reaching
        ' the lines that lock the boxes.
        cln.Alterar()

        txtRoildis.Enabled = False
        txtMark.Enabled = False
        btnGravar.Enabled = False
        btnAlterar.Enabled = True
        CarregaGrid()
    End Sub

End Class
