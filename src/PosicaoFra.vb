''' <summary>
''' Shows a franchise store's stock map, cash summary and pending orders, and lets the user switch
''' two release flags in that store's own database. The combo lists active franchises, and choosing
''' one keeps that franchise's server address in wIpFranq. Refresh and the two toggle buttons put
''' that address into the shared Login.wcxbanco string for DB_Frente before using ClnVendas, then
''' point it back to DB_Adm on Login.wLinha2. Refresh loads the three grids, reads the flags, then
''' totals the grids into labels. Changing either date hides the date-bound grids and disables the
''' toggles, which are enabled again only when CarregaGrid succeeds.
''' </summary>
Public Class PosicaoFra
    ''' <summary>
    ''' Row index shared by both totalling loops in btnAtualizar_Click; it is reset to 0 before each
    ''' loop.
    ''' </summary>
    Dim wdados As Integer = 0
    ''' <summary>
    ''' Server address of the chosen franchise, used as the Data Source for DB_Frente. Load sets it
    ''' to the last active row's address, and each combo selection replaces it.
    ''' </summary>
    Dim wIpFranq As String = ""

    ''' <summary>
    ''' Fills the stock map for the chosen date range and, on success, shows both grids and enables
    ''' the two toggle buttons. Any failure, including a missing column name below, clears the grid,
    ''' zeroes the total labels and disables the toggles.
    ''' </summary>
    Private Sub CarregaGrid()
        '******************************** Mapa de Estoque *****************************************************
        Try
            Dim vproduto As New ClnVendas

            With vproduto
                .Data = dtpDatIni.Text
                .Data2 = dtpDatFin.Text
                ' A start date earlier than the moment 40 days before now selects TpLan "G";
                ' anything later selects "M". The Text is converted to a date for the comparison.
                If dtpDatIni.Text < Now.AddDays(-40) Then
                    .TpLan = "G"
                Else
                    .TpLan = "M"
                End If
            End With
            dgvMapa.DataSource = vproduto.LstV("").Tables(0)
            dgvMapa.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

            ' Columns are addressed by name, so the result set must contain every one of these
            ' names or the whole load falls into the Catch.
            dgvMapa.Columns("Barras").Width = 60
            dgvMapa.Columns("Descricao").Width = 200
            dgvMapa.Columns("RecebAvu").Width = 60
            dgvMapa.Columns("RecebCompra").Width = 60
            dgvMapa.Columns("Estoque").Width = 60
            dgvMapa.Columns("MCusto").DefaultCellStyle.Format = "C2"
            dgvMapa.Columns("MCusto").Width = 60
            dgvMapa.Columns("venda").Width = 60
            dgvMapa.Columns("TotCusto").DefaultCellStyle.Format = "C2"
            dgvMapa.Columns("TotCusto").Width = 60
            dgvMapa.Columns("TotVenda").DefaultCellStyle.Format = "C2"
            dgvMapa.Columns("TotVenda").Width = 60
            dgvMapa.Columns("Vendido").Width = 60
            dgvMapa.Columns("AtuEst").Width = 30


            ' Alignment goes by position: column 0 is centered, 2 through 9 are right-aligned, and
            ' column 1 keeps its default.
            With dgvMapa.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvMapa.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvMapa.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvMapa.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvMapa.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvMapa.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvMapa.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvMapa.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvMapa.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

            dgvMapa.Visible = True
            btnAltBal.Enabled = True
            btnAltRec.Enabled = True

            ' dgvCaixa is shown here even if CarregaGrid2, which runs next, fails and unbinds it.
            dgvCaixa.Visible = True


        Catch ex As Exception
            dgvMapa.DataSource = Nothing
            dgvMapa.Visible = False
            dgvCaixa.Visible = False
            lblVestCusto.Text = 0
            lblReceb.Text = 0
            lblVendas.Text = 0
            lblEstoque.Text = 0
            lblTotCx.Text = 0
            btnAltBal.Enabled = False
            btnAltRec.Enabled = False
        End Try
        '***************************************************************************************
    End Sub

    ''' <summary>
    ''' Loads the cash summary, with the end date passed through Data and the start date as the
    ''' argument. A failure only unbinds this grid and leaves visibility and the labels as
    ''' CarregaGrid set them.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try
            Dim vproduto As New ClnVendas
            With vproduto
                .Data = dtpDatFin.Text
            End With

            dgvCaixa.DataSource = vproduto.ListaFCxResFra(dtpDatIni.Text).Tables(0)
            dgvCaixa.AlternatingRowsDefaultCellStyle.BackColor = Color.SkyBlue
            dgvCaixa.Columns("descricao").Width = 210
            dgvCaixa.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgvCaixa.Columns("Valor").Width = 110
            dgvCaixa.Columns("T").Width = 20

            ' Column 1, which btnAtualizar_Click sums into lblTotCx, is right-aligned, and column
            ' 2 is centered.
            With dgvCaixa.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvCaixa.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception
            dgvCaixa.DataSource = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads orders of TipoPedido "A". It uses no date, so date changes don't hide it. Any failure
    ''' is swallowed, and the grid keeps whatever it showed before.
    ''' </summary>
    Private Sub CarregaGrid3()
        Try
            Dim vproduto As New ClnVendas
            With vproduto
                .TipoPedido = "A"
            End With

            dgvPedido.DataSource = vproduto.LstPedFraRec("").Tables(0)
            dgvPedido.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgvPedido.Columns("Pedido").Width = 70
            dgvPedido.Columns("Data").Width = 80
            dgvPedido.Columns("Qtd").Width = 50
            dgvPedido.Columns("Ent").Width = 50
            dgvPedido.Columns("Total").DefaultCellStyle.Format = "C2"
            dgvPedido.Columns("Total").Width = 80
            dgvPedido.Columns("St").Width = 20
            dgvPedido.Columns("Forn").Width = 30

            With dgvPedido.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvPedido.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvPedido.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvPedido.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvPedido.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvPedido.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvPedido.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' wIpFranq ends as the address of the last active row read. Setting SelectedIndex below then
    ''' raises SelectedValueChanged, which looks up the first item's address and replaces it.
    ''' </summary>
    Private Sub PosicaoFra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim llistafil As New ClnFiliais
        Dim lrs As SqlClient.SqlDataReader
        lrs = llistafil.ListarFranquias("")
        cmbLojas.Items.Clear()
        While lrs.Read
            If lrs.Item("estatus") = "A" Then
                cmbLojas.Items.Add(lrs.Item("sequencia") & "   " & lrs.Item("nome"))
                wIpFranq = lrs.Item("endereco")
            End If
        End While
        lrs.Close()
        ' Needs at least one active franchise; with an empty list index 0 does not exist and this
        ' assignment raises an exception.
        cmbLojas.SelectedIndex = 0
    End Sub
    
    ''' <summary>
    ''' Order matters here. The franchise connection string must be set before the three loaders and
    ''' the flag read. The admin connection is restored before the totals, which only read grids
    ''' that are already filled.
    ''' </summary>
    Private Sub btnAtualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualizar.Click
        Login.wcxbanco = "Data Source=" & Trim(wIpFranq) & ";Initial Catalog=DB_Frente;" & Login.wAcessoBanco

        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        lblStatusBal.Text = ""
        lblStatusRec.Text = ""

        'Leitura Status Balanco
        Try
            Dim venda As New ClnVendas
            Dim lrs1 As SqlClient.SqlDataReader
            ' Only the first row is read; with no row both labels stay empty and end up as
            ' Bloqueado.
            lrs1 = venda.VerifiEmp("")
            If lrs1.Read Then
                lblStatusBal.Text = lrs1.Item("LibRecBal")
                lblStatusRec.Text = lrs1.Item("LibRecAvu")

            End If
            lrs1.Close()
        Catch ex As Exception
            lblStatusBal.Text = "Não foi possível Acesso.."
        End Try
        ' Anything other than "S" counts as Bloqueado, including the failure text set in the
        ' Catch, which is replaced here.
        If lblStatusBal.Text = "S" Then : lblStatusBal.Text = "Liberado"
        Else : lblStatusBal.Text = "Bloqueado" : End If
        If lblStatusRec.Text = "S" Then : lblStatusRec.Text = "Liberado"
        Else : lblStatusRec.Text = "Bloqueado" : End If


        Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco

        wdados = 0
        lblVendas.Text = 0
        lblVestCusto.Text = 0
        lblEstoque.Text = 0
        lblReceb.Text = 0
        ' Walks each stock row and recomputes cell 8 as cell 2 times cell 6 before summing it. For
        ' example, a row with 3 and 10.50 stores 31.50 and adds that to lblVestCusto.
        Do While wdados <= dgvMapa.RowCount - 1
            dgvMapa.Rows(wdados).Cells(8).Value = dgvMapa.Rows(wdados).Cells(2).Value * dgvMapa.Rows(wdados).Cells(6).Value
            'Venda 
            lblVendas.Text = CDbl(lblVendas.Text) + CDbl(CStr(dgvMapa.Rows(wdados).Cells(3).Value))
            ' Cell 2 counts toward lblEstoque unless cell 10 is exactly "N", so an empty cell
            ' still counts.
            If CStr(dgvMapa.Rows(wdados).Cells(10).Value) <> "N" Then
                lblEstoque.Text = lblEstoque.Text + dgvMapa.Rows(wdados).Cells(2).Value
            End If

            ' Cells 4 and 5 both add to lblReceb. lblEstoque and lblReceb are left unformatted
            ' below.
            lblReceb.Text = lblReceb.Text + dgvMapa.Rows(wdados).Cells(4).Value + dgvMapa.Rows(wdados).Cells(5).Value
            lblVestCusto.Text = CDbl(lblVestCusto.Text) + CDbl(CStr(dgvMapa.Rows(wdados).Cells(8).Value))
            wdados = wdados + 1
        Loop
        ' Sales show as whole numbers with group separators, so 1234.6 becomes 1,235 in a culture
        ' using commas. Cost keeps two decimals.
        lblVendas.Text = Format(Convert.ToDouble(lblVendas.Text), "###,##0")
        lblVestCusto.Text = Format(Convert.ToDouble(lblVestCusto.Text), "###,##0.00")

        wdados = 0
        lblTotCx.Text = 0
        ' Sums cell 1 of each cash row into lblTotCx, then shows the total with two decimals.
        Do While wdados <= dgvCaixa.RowCount - 1
            lblTotCx.Text = CDbl(lblTotCx.Text) + CDbl(CStr(dgvCaixa.Rows(wdados).Cells(1).Value))
            wdados = wdados + 1
        Loop
        lblTotCx.Text = Format(Convert.ToDouble(lblTotCx.Text), "##,##0.00")


    End Sub

    ''' <summary>
    ''' Any change of start date hides the date-bound grids, zeroes the totals and disables the
    ''' toggles, so nothing shown or toggled belongs to an older range. dgvPedido stays visible, as
    ''' it uses no date.
    ''' </summary>
    Private Sub dtpDatIni_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDatIni.ValueChanged
        dgvMapa.Visible = False
        dgvCaixa.Visible = False
        lblVestCusto.Text = 0
        lblReceb.Text = 0
        lblVendas.Text = 0
        lblEstoque.Text = 0
        lblTotCx.Text = 0
        btnAltBal.Enabled = False
        btnAltRec.Enabled = False
        lblStatusBal.Text = "..."
        lblStatusRec.Text = "..."


    End Sub

    ''' <summary>
    ''' Applies the same reset as a change of start date.
    ''' </summary>
    Private Sub dtpDatFin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDatFin.ValueChanged
        dgvMapa.Visible = False
        dgvCaixa.Visible = False
        lblVestCusto.Text = 0
        lblReceb.Text = 0
        lblVendas.Text = 0
        lblEstoque.Text = 0
        lblTotCx.Text = 0
        btnAltBal.Enabled = False
        btnAltRec.Enabled = False
        lblStatusBal.Text = "..."
        lblStatusRec.Text = "..."
    End Sub

    ''' <summary>
    ''' A new store disables the toggles and blanks both statuses, but the previous store's grids
    ''' stay visible until the next refresh.
    ''' </summary>
    Private Sub cmbLojas_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLojas.SelectedValueChanged
        Dim liststoque As New ClnFiliais
        Dim lrs1 As SqlClient.SqlDataReader
        btnAltBal.Enabled = False
        btnAltRec.Enabled = False
        lblStatusBal.Text = "..."
        lblStatusRec.Text = "..."
        ' The store is keyed by the item text up to its first space, trimmed, so "7   X"
        ' gives "7". Item text must keep the sequence number first.
        lrs1 = liststoque.ListarUsuFra(Trim(cmbLojas.Text.Trim().Split(" "c)(0)))
        ' With no matching row, wIpFranq keeps the previous store's address.
        If lrs1.Read Then
            wIpFranq = lrs1.Item("endereco")
            
        End If
        lrs1.Close()

    End Sub

    ''' <summary>
    ''' Switches the balance flag based on the label's current text: Liberado sends "N", and any
    ''' other text sends "S". The button stays disabled and the label isn't reread until
    ''' btnAtualizar runs again.
    ''' </summary>
    Private Sub btnAltBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAltBal.Click
        btnAltBal.Enabled = False
        Login.wcxbanco = "Data Source=" & Trim(wIpFranq) & ";Initial Catalog=DB_Frente;" & Login.wAcessoBanco
        Dim venda As New ClnVendas
        Dim erro As String = ""
        If lblStatusBal.Text = "Liberado" Then
            Try
                venda.AtuaSitBal("N")
            Catch ex As Exception
                erro = ex.Message
            End Try
        Else
            Try
                venda.AtuaSitBal("S")
            Catch ex As Exception
                erro = ex.Message
            End Try
        End If
        ' This runs whether or not the update failed, since failures are caught, so the admin
        ' connection is always restored before a failure is shown.
        Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco
        If erro <> "" Then MsgBox(erro)
    End Sub

    ''' <summary>
    ''' Applies the same toggle to the flag shown in lblStatusRec through AtuaSitRec, with the same
    ''' restore of the admin connection before any error is shown.
    ''' </summary>
    Private Sub btnAltRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAltRec.Click
        btnAltRec.Enabled = False
        Login.wcxbanco = "Data Source=" & Trim(wIpFranq) & ";Initial Catalog=DB_Frente;" & Login.wAcessoBanco
        Dim venda As New ClnVendas
        Dim erro As String = ""
        If lblStatusRec.Text = "Liberado" Then
            Try
                venda.AtuaSitRec("N")
            Catch ex As Exception
                erro = ex.Message
            End Try
        Else
            Try
                venda.AtuaSitRec("S")
            Catch ex As Exception
                erro = ex.Message
            End Try
        End If
        Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco
        If erro <> "" Then MsgBox(erro)

    End Sub

End Class
