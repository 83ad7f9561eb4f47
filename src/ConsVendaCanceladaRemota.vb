''' <summary>
''' Lists cancelled sales held in a remote branch database for a chosen date range. On load, the
''' branch combo is filled with active branches, and the first branch's IP is read into lblIP;
''' changing the selection re-reads that IP. A search points the shared Login.wcxbanco at DB_Frente
''' on that IP, loads the grid through CarregaGrid, and then points it back at DB_Adm on
''' Login.wLinha2. It then totals one grid column into lblQtd.
''' </summary>
Public Class ConsVendaCanceladaRemota

    ''' <summary>
    ''' Row cursor for the totalling loop in btnPesquisar_Click, reset to 0 before each pass.
    ''' </summary>
    Private wDados As Integer = 0

    Private Sub CarregaGrid()

        Try
            Dim qdados As New ClnVendas
            With qdados

                .Data = dtpIni.Text
                .Data2 = dtpFim.Text

            End With



            dgv.DataSource = Nothing
            ' The columns named below must exist in the first table returned, or the formatting
            ' throws into the Catch.
            dgv.DataSource = qdados.PVendaCanceladaRem("").Tables(0)


            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgv.Columns("Seq").Width = 70
            dgv.Columns("Data").Width = 90
            dgv.Columns("NVenda").Width = 90
            dgv.Columns("Hor").Width = 50
            dgv.Columns("Barras").Width = 100
            dgv.Columns("Qtd").Width = 60
            dgv.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgv.Columns("Valor").Width = 90

            dgv.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight


        Catch ex As Exception
            ' A message appears only when binding itself failed; errors from column formatting
            ' after a successful bind are silent.
            If dgv.DataSource Is Nothing Then MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub ConsVendaCanceladaRemota_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        cmbEmpresa.Items.Clear()
        Dim qFil As New ClnFiliais
        Dim rFil As SqlClient.SqlDataReader

        rFil = qFil.ListarFiliais("")

        Do While rFil.Read

            If rFil.Item("estatus") = "A" Then
                ' Item text starts with the branch code, which is later cut out with Substring(0,
                ' 3) and Trim, e.g. "12   Loja" gives "12 " and then "12".
                cmbEmpresa.Items.Add(rFil("cod_fil") & "   " & rFil("nomefantasia"))
            End If

        Loop
        rFil.Close()

        If cmbEmpresa.Items.Count > 0 Then cmbEmpresa.SelectedIndex = 0

        Try
            ' If the combo is empty, Substring throws and the empty Catch leaves lblIP unchanged.
            Dim rs As SqlClient.SqlDataReader = qFil.ListarUsuario(Trim(cmbEmpresa.Text.Substring(0, 3)))

            If rs.Read Then
                lblIP.Text = rs("numip")
            End If
            rs.Close()

        Catch ex As Exception

        End Try


    End Sub

    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click

        Login.wcxbanco = "Data Source=" & Trim(lblIP.Text) & ";Initial Catalog=DB_Frente;" & Login.wAcessoBanco

        CarregaGrid()

        ' Restores the administrative connection once the branch query has run.
        Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco



        wDados = 0
        lblQtd.Text = 0
        ' Sums the cell at index 5 of every row, parsing it via CStr and CDbl.
        Do While wDados <= dgv.RowCount - 1
            lblQtd.Text = CDbl(lblQtd.Text) + CDbl(CStr(dgv.Rows(wDados).Cells(5).Value))
            wDados = wDados + 1
        Loop

    End Sub

    Private Sub cmbEmpresa_TextChanged(sender As Object, e As EventArgs) Handles cmbEmpresa.SelectedIndexChanged

        Try
            Dim qFil As New ClnFiliais
            Dim rs As SqlClient.SqlDataReader = qFil.ListarUsuario(Trim(cmbEmpresa.Text.Substring(0, 3)))

            If rs.Read Then
                lblIP.Text = rs("numip")
            End If
            rs.Close()

        Catch ex As Exception
            ' Blanks the IP so that the previous branch's address is not kept after a failed
            ' lookup.
            lblIP.Text = ""
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
