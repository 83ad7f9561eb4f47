''' <summary>
''' Builds a sales projection grid for the chosen branch, month and year, using a growth percentage
''' and a stock margin, and then fills in the last column row by row. The Load handler sets default
''' values and fills the branch combo from the user's access unit. The Gerar button loads the grid
''' through ClnVendas and then walks the rows with the form-level counter wdados. The two percentage
''' boxes filter keystrokes so that they hold only digits and a single comma.
''' </summary>
Public Class MapProjVendas
    Dim wdados As Integer = 0
    Dim tGrid1 As Threading.Thread

    ' Preenche o grid de pedidos
    Private Sub CarregaGrid()
        Try
            Dim cln As New ClnVendas
            With cln
                .Mes = Trim(txtMes.Text)
                .Ano = Trim(txtAno.Text)
                .MarEst = txtMEstoque.Text
                .CreEst = txtCresc.Text
            End With
            ' The call receives the first three characters of the combo item, which is the code
            ' part of the "cod_fil   nome" text. For the "Geral" entry, those three characters are
            ' spaces. The columns referenced by name below must exist in the first table. If one
            ' is missing, the exception is caught, the grid is cleared and the message is shown.
            dgv.DataSource = cln.PrLstVen(cmbEmpresa.Text.Substring(0, 3)).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgv.Columns("Barras").Width = 70
            dgv.Columns("Descricao").Width = 140
            dgv.Columns("Produto").Width = 200
            dgv.Columns("Vendas").DefaultCellStyle.Format = "####0.00"
            dgv.Columns("Vendas").Width = 90
            dgv.Columns("Estoque_Ideal").DefaultCellStyle.Format = "####0.00"
            dgv.Columns("Estoque_Ideal").Width = 100
            dgv.Columns("Estoque").Width = 100
            dgv.Columns("Previ_Vendas").DefaultCellStyle.Format = "####0.00"
            dgv.Columns("Previ_Vendas").Width = 100
            dgv.Columns("Falta_Comprar").DefaultCellStyle.Format = "####0.00"
            dgv.Columns("Falta_Comprar").Width = 100
            ' Alignment is set by position: columns 0 and 1 are centered, and columns 3 to 7 are
            ' right aligned. Column 2 keeps its default alignment.
            With dgv.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
        Catch ex As Exception
            dgv.DataSource = Nothing
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub MapProjVendas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Integer and Double values become text through implicit conversion, so 10.0 is shown as
        ' "10".
        txtAno.Text = Year(Date.Now)
        txtMes.Text = Month(Date.Now)
        txtCresc.Text = 10.0
        txtMEstoque.Text = 90.0
        Me.cmbEmpresa.Items.Clear()
        Dim dr As SqlClient.SqlDataReader
        Dim cfi As New ClnFiliais
        ' An empty access unit means an unrestricted user, who can pick any branch or "Geral". A
        ' restricted user sees only their own branch, and the combo is locked.
        If Login.wUnidadeAcesso = "" Then
            dr = cfi.ListarFiliais("")
            Me.cmbEmpresa.Enabled = True
            Me.cmbEmpresa.Items.Add("    Geral")
        Else
            dr = cfi.ListarUsuario(Login.wUnidadeAcesso)
            Me.cmbEmpresa.Enabled = False
        End If
        Do While dr.Read
            Me.cmbEmpresa.Items.Add(dr("cod_fil") & "   " & dr("nomefantasia"))
        Loop
        dr.Close()
        ' The first item is preselected: "Geral" for unrestricted users, or the user's first
        ' branch otherwise.
        Me.cmbEmpresa.SelectedIndex = 0
    End Sub

    Private Sub btnGerar_Click(sender As Object, e As EventArgs) Handles btnGerar.Click
        ' CarregaGrid reports its own errors and clears the grid, so on failure the loop has no
        ' rows to process.
        CarregaGrid()
        wdados = 0
        Do While wdados <= dgv.RowCount - 1

            ' Column 7 is column 4 reduced by the surplus of column 5 over column 6. With col4=50,
            ' col5=30 and col6=10, the result is 50-20=30. With col5=5 and col6=10, the difference
            ' is negative, so column 7 keeps the full 50.
            If dgv.Rows(wdados).Cells(5).Value - dgv.Rows(wdados).Cells(6).Value < 0 Then
                dgv.Rows(wdados).Cells(7).Value = dgv.Rows(wdados).Cells(4).Value
            Else
                dgv.Rows(wdados).Cells(7).Value = dgv.Rows(wdados).Cells(4).Value - (dgv.Rows(wdados).Cells(5).Value - dgv.Rows(wdados).Cells(6).Value)
            End If

            wdados = wdados + 1
        Loop
    End Sub

    Private Sub txtCresc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCresc.KeyPress
        ' Enter is consumed, an empty box becomes 0, and focus moves on as if Tab had been
        ' pressed.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            If txtCresc.Text = "" Then txtCresc.Text = 0
            SendKeys.Send("{TAB}")
        End If

        ' A period is turned into a comma, so the comma is the only decimal separator.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If

        ' Replacing KeyChar with Chr(0) drops the key. A second comma and any key other than a
        ' digit, backspace or comma are discarded.
        If e.KeyChar = "," And (InStr(txtCresc.Text, ",") <> 0) Then
            e.KeyChar = Chr(0)
        ElseIf (e.KeyChar < "0" Or e.KeyChar > "9") And (e.KeyChar <> Chr(8)) And e.KeyChar <> "," Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' This handler applies the same keystroke rules as the growth box, here to the stock margin
    ''' box.
    ''' </summary>
    Private Sub txtMEstoque_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMEstoque.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            If txtMEstoque.Text = "" Then txtMEstoque.Text = 0
            SendKeys.Send("{TAB}")
        End If

        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If

        If e.KeyChar = "," And (InStr(txtMEstoque.Text, ",") <> 0) Then
            e.KeyChar = Chr(0)
        ElseIf (e.KeyChar < "0" Or e.KeyChar > "9") And (e.KeyChar <> Chr(8)) And e.KeyChar <> "," Then
            e.KeyChar = Chr(0)
        End If

    End Sub
End Class
