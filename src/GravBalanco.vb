' Shows a grid of stock-count records for every branch or for one chosen branch, and shows the
' fields of a selected record in text boxes below the grid. Users with enough access can edit and
' save a few of those fields. On load, the branch combo is filled from ClnFiliais and the grid is
' filled through CarregaGrid, which runs again after each combo change and each save. Label12
' holds the record's sequence number. Dgv_Click and the load routine write it, and btnSalvar reads
' it to say which record AtuaHistBal updates.
Imports System.Data.SqlClient
Public Class GravBalanco

    Private Sub CarregaGrid()
        Try
            'Status da grid
            Dim Clna As New ClnBalanco
            ' The first three characters of the combo text are the branch code. For example, "001
            ' Loja" gives "001". The "    Geral" entry trims to nothing, so it picks the
            ' all-branches query. Text shorter than three characters makes Substring throw, and
            ' the empty Catch below swallows that.
            If Trim(cmbEmpresa.Text.Substring(0, 3)) = "" Then
                Dgv.DataSource = Clna.ListaHistGer("").Tables(0)
            Else
                Dgv.DataSource = Clna.ListaHist(Trim(cmbEmpresa.Text.Substring(0, 3))).Tables(0)
            End If

            ' Columns are found by name, so a missing column throws here and leaves all later
            ' formatting undone, with no error shown.
            Dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            Dgv.Columns.Item("Seq").Width = 40
            Dgv.Columns.Item("Data").Width = 70
            Dgv.Columns.Item("Und").Width = 30
            Dgv.Columns.Item("Loja").Width = 100

            Dgv.Columns.Item("Estoque").Width = 50
            Dgv.Columns.Item("Lido").Width = 50
            Dgv.Columns.Item("Dif").Width = 50
            Dgv.Columns.Item("Sit").Width = 30

            Dgv.Columns.Item("Gerente").Width = 110

            ' "C2" shows a currency value with two decimals in the current culture.
            Dgv.Columns.Item("Venda").DefaultCellStyle.Format = "C2"
            Dgv.Columns.Item("Venda").Width = 90
            Dgv.Columns.Item("Custo").DefaultCellStyle.Format = "C2"
            Dgv.Columns.Item("Custo").Width = 90
            Dgv.Columns.Item("Diferenca").DefaultCellStyle.Format = "C2"
            Dgv.Columns.Item("Diferenca").Width = 80

            ' Positions 3 and 8 get no alignment.
            Dgv.Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Dgv.Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Dgv.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Dgv.Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            Dgv.Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            Dgv.Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            Dgv.Columns.Item(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Dgv.Columns.Item(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            Dgv.Columns.Item(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            Dgv.Columns.Item(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub GravBalanco_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oDr As SqlDataReader
        Dim clneml As New ClnFiliais
        oDr = clneml.ListarFiliais("")

        cmbEmpresa.Items.Add("    Geral")
        While oDr.Read()
            ' Each entry starts with the branch code so that CarregaGrid can cut it back out with
            ' Substring(0, 3).
            cmbEmpresa.Items.Add(oDr("cod_fil") & "   " & oDr("nomefantasia"))
        End While
        oDr.Close()
        ' Setting the index already fires SelectedIndexChanged, and each of its two handlers
        ' reloads the grid.
        cmbEmpresa.SelectedIndex = 0
        CarregaGrid()

        Dim oDRa As SqlDataReader = Nothing
        Try
            Dim ClnBal As New ClnBalanco
            ' Loads the details of the first grid row. If the grid is empty, CurrentRow is
            ' Nothing, and the resulting error is swallowed with the fields left blank.
            oDRa = ClnBal.PesqHist(Dgv.CurrentRow.Cells.Item(0).Value)
            If oDRa.Read Then
                ' The difference is worked out here as venda minus custo. For example, 150 minus
                ' 100 shows 50.
                txtDiferenca.Text = oDRa("venda") - oDRa("custo")
                txtUnidade.Text = oDRa("unidade")
                txtEstoque.Text = oDRa("estoque")
                txtLido.Text = oDRa("balanco")
                txtSituacao.Text = oDRa("situacao")
                txtRealizado.Text = oDRa("realizado")
                txtGerente.Text = oDRa("gerente")
                txtConfirmado.Text = oDRa("confirmado")
                txtObservacao.Text = oDRa("observacao")
                ' The sequence number is kept in this label because btnSalvar uses it to pick the
                ' record to update.
                Label12.Text = oDRa("sequencia")
                dtpData.Text = oDRa("data")
            End If
        Catch ex As Exception
        Finally
            If oDRa IsNot Nothing Then oDRa.Close()
        End Try

        ' Val turns a non-numeric access value into 0, so such users also lose the edit button.
        If Val(Login.wAcesso) < 7 Then
            btnAlterar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Any move of the combo also reloads the grid.
    ''' </summary>
    Private Sub cmbEmpresa_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEmpresa.Move
        CarregaGrid()
    End Sub

    Private Sub cmbEmpresa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEmpresa.SelectedIndexChanged
        CarregaGrid()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler runs on SelectedIndexChanged. It clears the stored sequence
    ''' so that a save after switching branch does not carry the previous record's number.
    ''' </summary>
    Private Sub cmbEmpresa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEmpresa.SelectedIndexChanged
        Label12.Text = ""
        CarregaGrid()
    End Sub

    Private Sub Dgv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dgv.Click
        Dim oDRa As SqlDataReader = Nothing
        ' The label is cleared before the lookup, so a failed lookup leaves no stale sequence for
        ' btnSalvar.
        Label12.Text = ""
        Try
            Dim ClnBal As New ClnBalanco
            oDRa = ClnBal.PesqHist(Dgv.CurrentRow.Cells.Item(0).Value)
            If oDRa.Read Then
                txtDiferenca.Text = oDRa("venda") - oDRa("custo")
                txtUnidade.Text = oDRa("unidade")
                txtEstoque.Text = oDRa("estoque")
                txtLido.Text = oDRa("balanco")
                txtSituacao.Text = oDRa("situacao")
                txtRealizado.Text = oDRa("realizado")
                txtGerente.Text = oDRa("gerente")
                txtConfirmado.Text = oDRa("confirmado")
                txtObservacao.Text = oDRa("observacao")
                Label12.Text = oDRa("sequencia")
                dtpData.Text = oDRa("data")
            End If
        Catch ex As Exception
            ' The message appears only when a row was actually selected. A click with no current
            ' row fails silently.
            If Dgv.CurrentRow IsNot Nothing Then MsgBox(ex.Message)
        Finally
            If oDRa IsNot Nothing Then oDRa.Close()
        End Try
    End Sub

    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        ' Only these five fields become editable. Unit, stock, count and difference stay
        ' read-only.
        txtRealizado.Enabled = True
        txtObservacao.Enabled = True
        txtSituacao.Enabled = True
        txtGerente.Enabled = True
        txtConfirmado.Enabled = True
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Dim ClnBal As New ClnBalanco
        With ClnBal
            ' Sequencia comes from Label12, which Dgv_Click or the load routine fill from the
            ' selected record.
            .Sequencia = Label12.Text
            .Confirmado = txtConfirmado.Text
            .Observacao = txtObservacao.Text
            .Responsavel = txtGerente.Text
            .Realizado = txtRealizado.Text
            .Situacao = txtSituacao.Text

        End With

        ClnBal.AtuaHistBal()

        ' The grid is reloaded so that it shows the saved values. The fields are then locked again
        ' until btnAlterar is pressed.
        CarregaGrid()

        txtConfirmado.Enabled = False
        txtRealizado.Enabled = False
        txtObservacao.Enabled = False
        txtSituacao.Enabled = False
        txtGerente.Enabled = False

    End Sub

End Class
