' Shows the detail behind the row selected in MapaVendas.dgv1: that row's first cell, the
' MapaVendas date range and the first three characters of its cmbEmpresa text drive every query.
' Load fills dgv first. It then fills the grids keyed on dgv's current row (dgvELojas, dgv3), the
' margin labels, the size labels and the attribute list dgvFiltro. Activated and dgv_Click refresh
' only the dgv-row parts. btnApresentarResultado turns the dgvFiltro ticks into an SQL fragment
' for CarregaGrid5. Both print reports walk dgv through the shared cursor wdados, which BeginPrint
' resets at the start of each print run.
Imports System.Drawing.Printing

Public Class DetMapVendas
    ''' <summary>
    ''' Page number drawn in each report footer. The print buttons and BeginPrint reset it to 1, and
    ''' each PrintPage call adds 1 after drawing it.
    ''' </summary>
    Dim paginaAtual As Integer = 1
    ''' <summary>
    ''' Backs the filtered report. btnImpre_Click assigns a new instance on every click, and because
    ''' it is WithEvents, the Handles clauses attach BeginPrint and PrintPage to that new instance.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument
    ''' <summary>
    ''' Backs the unfiltered report started by btnIGeral_Click. It is recreated the same way and
    ''' shares the BeginPrint handler with m_PrintDocument.
    ''' </summary>
    Private WithEvents m_PrintDocument1 As PrintDocument
    ''' <summary>
    ''' Row cursor shared by every summing loop, the filter builder and both PrintPage handlers.
    ''' Each of them sets it to 0 before walking rows. Printing depends on the value surviving from
    ''' one PrintPage call to the next, so a page continues from where the previous page stopped.
    ''' </summary>
    Private wdados As Integer = 0
    Private wLinhas As Integer = 0
    ''' <summary>
    ''' Filter value typed in btnImpre's InputBox. The Integer initialiser is stored as the text
    ''' "0", which the filtered report treats as print all rows.
    ''' </summary>
    Private wvalor As String = 0
    ''' <summary>
    ''' SQL fragment built by btnApresentarResultado_Click and handed to CarregaGrid5 as ComaSql. It
    ''' stays empty until that button is clicked.
    ''' </summary>
    Private wStringAtrib As String = ""

    ''' <summary>
    ''' Binds dgv to the detail list for the family in MapaVendas.dgv1's current row. It uses the
    ''' date pickers' text and the row cap from txtQtdMaxima. The whole body sits in one Try, so any
    ''' failure leaves the grid and its formatting as far as they got, with no message.
    ''' </summary>
    Private Sub CarregaGrid()
        Try

            Dim Consulta As New ClnVendas()

            With Consulta
                .Familia = MapaVendas.dgv1.CurrentRow.Cells(0).Value
                .Data = MapaVendas.dtpIni.Text
                .Data2 = MapaVendas.dtpFin.Text
                .Maximo = txtQtdMaxima.Text
            End With

            ' The company key is the first three characters of cmbEmpresa, trimmed; for example
            ' "001 - Centro" gives "001". Substring throws when the text is shorter than three
            ' characters, and the Catch then leaves dgv unbound.
            dgv.DataSource = Consulta.DetLstVendas(Trim(MapaVendas.cmbEmpresa.Text.Substring(0, 3))).Tables(0)

            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            ' Columns are found by name, so the query result must carry each of these names. A
            ' missing name throws here and skips every later formatting line.
            dgv.Columns("Barras").Width = 60
            dgv.Columns("Ref").Width = 80
            dgv.Columns("descricao").Width = 160
            dgv.Columns("Estoque").Width = 50
            dgv.Columns("Vendas").Width = 50
            ' "C2" shows a currency amount with two decimals in the current culture. "P2" on Per
            ' multiplies by 100 and adds a percent sign, so 0.253 displays as 25.30%.
            dgv.Columns("TotCusto").DefaultCellStyle.Format = "C2"
            dgv.Columns("TotCusto").Width = 80
            dgv.Columns("TotVenda").DefaultCellStyle.Format = "C2"
            dgv.Columns("TotVenda").Width = 80
            dgv.Columns("TotVenda").DefaultCellStyle.Format = "C2"
            dgv.Columns("TotVenda").Width = 80
            dgv.Columns("venda").DefaultCellStyle.Format = "C2"
            dgv.Columns("venda").Width = 80
            dgv.Columns("custo").DefaultCellStyle.Format = "C2"
            dgv.Columns("custo").Width = 80
            dgv.Columns("Margem").DefaultCellStyle.Format = "C2"
            dgv.Columns("Margem").Width = 80
            dgv.Columns("Per").DefaultCellStyle.Format = "P2"
            dgv.Columns("Per").Width = 65
            dgv.Columns("Ult_Entrada").Width = 65
            dgv.Columns("NCM").Width = 60

            ' Alignment goes by column position, not name: 0 and 1 centred, 3 to 10 right, 11
            ' centred, and 2 left at the default. Load's totals also read cells 3, 4, 7 and 8 by
            ' position, so reordering the query's columns moves both.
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
            With dgv.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With


        Catch ex As Exception
        End Try
       
    End Sub
    ''' <summary>
    ''' Binds dgvELojas to the per-unit rows for the product in dgv's current row (cell 0) over the
    ''' MapaVendas date range. dgv must already be loaded, which is why Load and btnAtualizar call
    ''' CarregaGrid first.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try

            Dim Consulta As New ClnProduto()
            With Consulta
                .DataIni = MapaVendas.dtpIni.Text
                .DataFin = MapaVendas.dtpFin.Text
            End With
            ' Keyed on the current dgv row. dgvELojas is cleared first, so if this throws it is
            ' left empty and the totals computed afterwards come out zero.
            dgvELojas.DataSource = Nothing
            dgvELojas.DataSource = Consulta.Lista2(CStr(dgv.CurrentRow.Cells(0).Value)).Tables(0)
            dgvELojas.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgvELojas.Columns("Unidade").Width = 100
            dgvELojas.Columns("Vendas").Width = 50
            dgvELojas.Columns("Ult_Entrada").Width = 70
            dgvELojas.Columns("Entradas").Width = 50
            dgvELojas.Columns("Saidas").Width = 50
            dgvELojas.Columns("Receb").Width = 50
            dgvELojas.Columns("Saldo").Width = 50
            dgvELojas.Columns("Num").Width = 30
            ' Column 0 keeps the default alignment and columns 1 to 6 are centred. The totals
            ' loops that follow each call read cells 1, 4 and 6 of this grid.
            With dgvELojas.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvELojas.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Binds dgv3 to the detail rows with the ten quantity columns Qt01 to Qt10 for dgv's current
    ''' product. Origem takes the first three characters of cmbEmpresa without Trim, unlike the key
    ''' passed by CarregaGrid.
    ''' </summary>
    Private Sub CarregaGrid3()
        Try

            Dim Consulta As New ClnVendas()
            With Consulta
                .Origem = MapaVendas.cmbEmpresa.Text.Substring(0, 3)
            End With
            dgv3.DataSource = Nothing
            dgv3.DataSource = Consulta.DetLstVenDet(CStr(dgv.CurrentRow.Cells(0).Value)).Tables(0)
            dgv3.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgv3.Columns("Codbarras").Width = 60
            dgv3.Columns("Dig").Width = 40
            dgv3.Columns("Cor").Width = 100
            dgv3.Columns("descricao").Width = 290
            dgv3.Columns("Qt01").Width = 40
            dgv3.Columns("Qt02").Width = 40
            dgv3.Columns("Qt03").Width = 40
            dgv3.Columns("Qt04").Width = 40
            dgv3.Columns("Qt05").Width = 40
            dgv3.Columns("Qt06").Width = 40
            dgv3.Columns("Qt07").Width = 40
            dgv3.Columns("Qt08").Width = 40
            dgv3.Columns("Qt09").Width = 40
            dgv3.Columns("Qt10").Width = 40

            ' Columns 0 and 1 are centred and 4 to 13 right-aligned. Columns 2 and 3 keep the
            ' default alignment.
            With dgv3.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv3.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv3.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv3.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv3.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv3.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv3.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv3.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv3.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv3.Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv3.Columns(12)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv3.Columns(13)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

        Catch ex As Exception
        End Try
       
    End Sub
    ''' <summary>
    ''' Fills dgvFiltro with the attributes of the MapaVendas family. Cell 0 is used as a true/false
    ''' tick by dgvFiltro_Click and btnApresentarResultado_Click, and cell 1 as the attribute
    ''' sequence number that goes into the SQL fragment. Only Load calls this.
    ''' </summary>
    Private Sub CarregaGrid4()
        Try

            Dim Consulta As New ClnProduto()
            dgvFiltro.DataSource = Consulta.ListAtrFam(CStr(MapaVendas.dgv1.CurrentRow.Cells(0).Value)).Tables(0)

            dgvFiltro.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgvFiltro.Columns("Seq").Width = 40
            dgvFiltro.Columns("Atributo").Width = 120
            With dgvFiltro.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvFiltro.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
           
        Catch ex As Exception
        End Try

       
    End Sub
    ''' <summary>
    ''' Same query inputs as CarregaGrid plus ComaSql = wStringAtrib, bound to DgvAtributos. It
    ''' therefore shows nothing filtered until btnApresentarResultado_Click has built the fragment,
    ''' and it is called only from there.
    ''' </summary>
    Private Sub CarregaGrid5()
        Try

            Dim Consulta As New ClnVendas()

            With Consulta
                .Familia = MapaVendas.dgv1.CurrentRow.Cells(0).Value
                .Data = MapaVendas.dtpIni.Text
                .Data2 = MapaVendas.dtpFin.Text
                .Maximo = txtQtdMaxima.Text
                .ComaSql = wStringAtrib
            End With

            ' The company prefix is passed here without Trim, unlike CarregaGrid.
            DgvAtributos.DataSource = Consulta.DetLstVAtributos(MapaVendas.cmbEmpresa.Text.Substring(0, 3)).Tables(0)

            DgvAtributos.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            DgvAtributos.Columns("Barras").Width = 60
            DgvAtributos.Columns("Ref").Width = 80
            DgvAtributos.Columns("descricao").Width = 200
            DgvAtributos.Columns("Estoque").Width = 50
            DgvAtributos.Columns("Vendas").Width = 50
            DgvAtributos.Columns("venda").DefaultCellStyle.Format = "C2"
            DgvAtributos.Columns("venda").Width = 80
            DgvAtributos.Columns("custo").DefaultCellStyle.Format = "C2"
            DgvAtributos.Columns("custo").Width = 70
            DgvAtributos.Columns("Margem").DefaultCellStyle.Format = "C2"
            DgvAtributos.Columns("Margem").Width = 70
            DgvAtributos.Columns("Per").DefaultCellStyle.Format = "P2"
            DgvAtributos.Columns("Per").Width = 60

            ' Column 2 keeps the default alignment, 0 and 1 are centred and 3 to 10 right-aligned.
            ' btnApresentarResultado_Click later sums cells 7 and 8 by position.
            With DgvAtributos.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With DgvAtributos.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With DgvAtributos.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With DgvAtributos.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With DgvAtributos.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With DgvAtributos.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With DgvAtributos.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With DgvAtributos.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With DgvAtributos.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With DgvAtributos.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With DgvAtributos.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

        Catch ex As Exception
        End Try

       
    End Sub
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the new picture before disposing the old one, so picFoto never points at a disposed
    ''' image. If FromFile throws, the old picture stays shown and is not disposed. An image from
    ''' FromFile keeps its file open until that image is disposed.
    ''' </summary>
    Private Sub TrocaFoto(ByVal caminho As String)
        Dim fotoAnterior As Image = picFoto.Image
        picFoto.Image = Image.FromFile(caminho)
        If fotoAnterior IsNot Nothing Then fotoAnterior.Dispose()
    End Sub

    ''' <summary>
    ''' Runs each time the form gains focus, including after Load and after returning from another
    ''' window. It re-queries dgv3 and dgvELojas for dgv's current row and recomputes their totals,
    ''' photo, sizes and product name, but does not reload dgv itself.
    ''' </summary>
    Private Sub DetMapVendas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        CarregaGrid3()
        Call CarregaGrid2()
        ' Each += adds the cell to the number held as label text and stores the sum back as text,
        ' starting from "0"; cells 3 and 5 give 0 + 3 = 3, then 3 + 5 = "8". Each cell has its own
        ' Try, so a cell that cannot be added is skipped without stopping the loop.
        wdados = 0
        lblEntradas.Text = 0
        lblSaldo.Text = 0
        lblVendas.Text = 0
        While wdados <= dgvELojas.RowCount - 1
            Try
                lblVendas.Text += dgvELojas.Rows(wdados).Cells(1).Value
            Catch ex As Exception
            End Try
            Try
                lblEntradas.Text += dgvELojas.Rows(wdados).Cells(4).Value
            Catch ex As Exception
            End Try
            Try
                lblSaldo.Text += dgvELojas.Rows(wdados).Cells(6).Value
            Catch ex As Exception
            End Try
            wdados = wdados + 1
        End While

        Try
            ' Photo path is Login.wLocalFPro + "\FotoPro\" + trimmed dgv cell 1 + ".jpg"; a cell
            ' "AB12 " gives ...\FotoPro\AB12.jpg. Otherwise the generic Produto.jpg under the
            ' application folder is used, and when neither exists the previous picture stays.
            If (System.IO.File.Exists(Login.wLocalFPro + "\FotoPro\" & Trim(dgv.CurrentRow.Cells(1).Value) & ".jpg")) = True Then
                TrocaFoto(Login.wLocalFPro + "\FotoPro\" & Trim(dgv.CurrentRow.Cells(1).Value) & ".jpg")
                picFoto.SizeMode = PictureBoxSizeMode.StretchImage

            Else

                If (System.IO.File.Exists(Application.StartupPath + "\FotoPro\Produto.jpg")) = True Then
                    TrocaFoto(Application.StartupPath + "\FotoPro\Produto.jpg")
                    picFoto.SizeMode = PictureBoxSizeMode.StretchImage

                End If
            End If
        Catch ex As Exception

        End Try


        ' Two-step size lookup: dgv cell 0 goes to Pesqui, whose "grade" field goes to
        ' ListarGrade, whose tam01 to tam10 fill the ten labels. With several rows the last one
        ' wins, since each pass overwrites. Unlike Load and dgv_Click, the labels are not reset to
        ' "*" first, so a failed lookup leaves the previous product's sizes.
        Dim wGrade As String = ""
        Dim nRegAlt As SqlClient.SqlDataReader = Nothing
        Dim lRegs As SqlClient.SqlDataReader = Nothing
        Try
            Dim NFamilia As New ClnProduto()
            nRegAlt = NFamilia.Pesqui(dgv.CurrentRow.Cells(0).Value)
            If nRegAlt.Read = True Then
                wGrade = nRegAlt.Item("grade")
            End If
            nRegAlt.Close()

            ' The first reader is closed before the second query is opened. The Finally closes
            ' both again, which has no further effect on a reader that is already closed.
            lRegs = NFamilia.ListarGrade(wGrade)
            While lRegs.Read()
                Label27.Text = lRegs.Item("tam01")
                Label26.Text = lRegs.Item("tam02")
                Label25.Text = lRegs.Item("tam03")
                Label24.Text = lRegs.Item("tam04")
                Label23.Text = lRegs.Item("tam05")
                Label22.Text = lRegs.Item("tam06")
                Label21.Text = lRegs.Item("tam07")
                Label20.Text = lRegs.Item("tam08")
                Label17.Text = lRegs.Item("tam09")
                Label18.Text = lRegs.Item("tam10")

            End While
            lRegs.Close()


        Catch ex As Exception

        Finally
            If nRegAlt IsNot Nothing Then nRegAlt.Close()
            If lRegs IsNot Nothing Then lRegs.Close()
        End Try

        Try
            ' Product name comes from cell 2 of dgv. Its own Try keeps a missing row from stopping
            ' the handler.
            lblNomeProduto.Text = dgv.CurrentRow.Cells(2).Value
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The order matters. dgv must be loaded before CarregaGrid2, CarregaGrid3, the photo and the
    ''' size lookup, because all of them read dgv.CurrentRow. Label7, set here, is reused as the
    ''' stock figure in both report footers.
    ''' </summary>
    Private Sub DetMapVendas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must be set before CarregaGrid, which reads it into Maximo. MaxLength 5 caps it at
        ' 99999.
        txtQtdMaxima.Text = "10000"
        Try

            Label4.Text = MapaVendas.dtpIni.Text + " a " + MapaVendas.dtpFin.Text
            Label5.Text = MapaVendas.cmbEmpresa.Text
            ' Header figures come from fixed cells of MapaVendas.dgv1's current row: cell 1 into
            ' Label6, cell 7 into Label7 and cell 2 into Label9.
            Label6.Text = MapaVendas.dgv1.CurrentRow.Cells(1).Value()
            Label7.Text = MapaVendas.dgv1.CurrentRow.Cells(7).Value()
            Label9.Text = MapaVendas.dgv1.CurrentRow.Cells(2).Value()
            ' "###,##0" adds group separators and rounds away the decimals, so 12345.6 becomes
            ' "12,346" in a culture that uses commas.
            Label7.Text = Format(Convert.ToDouble(Label7.Text), "###,##0")
            Label9.Text = Format(Convert.ToDouble(Label9.Text), "###,##0")
        Catch ex As Exception
        End Try
        CarregaGrid()
        ' Column totals over dgv: Label14 from cell 3, Label15 from cell 4, Label16 from cell 7
        ' and Label28 from cell 8. The same += text arithmetic as the dgvELojas loops applies.
        wdados = 0
        Label14.Text = 0
        Label15.Text = 0
        Label16.Text = 0
        Label28.Text = 0
        While wdados <= dgv.RowCount - 1
            Try
                Label14.Text += dgv.Rows(wdados).Cells(3).Value
            Catch ex As Exception
            End Try
            Try
                Label15.Text += dgv.Rows(wdados).Cells(4).Value
            Catch ex As Exception
            End Try
            Try
                Label16.Text += dgv.Rows(wdados).Cells(7).Value
            Catch ex As Exception
            End Try
            Try
                Label28.Text += dgv.Rows(wdados).Cells(8).Value
            Catch ex As Exception
            End Try

            wdados = wdados + 1
        End While
        Try
            ' Turns the column-8 sum into an average times 100; 0.2 and 0.3 over two rows give 0.5
            ' / 2 * 100 = 25. The Catch puts 0 when the text cannot be divided.
            Label28.Text = Label28.Text / dgv.RowCount * 100
        Catch ex As Exception
            Label28.Text = 0

        End Try
        ' Two-decimal display of the sums. Label16 is usually replaced below by the family margin
        ' and formatted again, so this sum remains only when that margin query returns no row.
        Label14.Text = Format(Convert.ToDouble(Label14.Text), "###,##0.00")
        Label15.Text = Format(Convert.ToDouble(Label15.Text), "###,##0.00")
        Label16.Text = Format(Convert.ToDouble(Label16.Text), "###,##0.00")

        ' dgvELojas is reloaded for the dgv row chosen by CarregaGrid, then summed with the same
        ' loop as Activated and dgv_Click.
        dgvELojas.Refresh()
        CarregaGrid2()

        wdados = 0
        lblEntradas.Text = 0
        lblSaldo.Text = 0
        lblVendas.Text = 0
        While wdados <= dgvELojas.RowCount - 1
            Try
                lblVendas.Text += dgvELojas.Rows(wdados).Cells(1).Value
            Catch ex As Exception
            End Try
            Try
                lblEntradas.Text += dgvELojas.Rows(wdados).Cells(4).Value
            Catch ex As Exception
            End Try
            Try
                lblSaldo.Text += dgvELojas.Rows(wdados).Cells(6).Value
            Catch ex As Exception
            End Try
            wdados = wdados + 1
        End While

        Try
            If (System.IO.File.Exists(Login.wLocalFPro + "\FotoPro\" & Trim(dgv.CurrentRow.Cells(1).Value) & ".jpg")) = True Then
                TrocaFoto(Login.wLocalFPro + "\FotoPro\" & Trim(dgv.CurrentRow.Cells(1).Value) & ".jpg")
                picFoto.SizeMode = PictureBoxSizeMode.StretchImage

            Else

                If (System.IO.File.Exists(Application.StartupPath + "\FotoPro\Produto.jpg")) = True Then
                    TrocaFoto(Application.StartupPath + "\FotoPro\Produto.jpg")
                    picFoto.SizeMode = PictureBoxSizeMode.StretchImage

                End If
            End If
        Catch ex As Exception

        End Try

        CarregaGrid3()

        Dim Consulta As New ClnVendas()
        With Consulta
            .Familia = MapaVendas.dgv1.CurrentRow.Cells(0).Value
        End With
        ' This margin section is not inside a Try. Here cmbEmpresa must have at least three
        ' characters, and a query or read failure ends Load at this point.
        Dim LeitMargemGeral As SqlClient.SqlDataReader

        ' A trimmed prefix that is empty selects the overall queries, MarGeral and MarGeralFam
        ' with "". Any other prefix selects the per-company variants MarGeralL and MarGeralLFam
        ' with that prefix.
        If Trim(MapaVendas.cmbEmpresa.Text.Substring(0, 3)) = "" Then
            LeitMargemGeral = Consulta.MarGeral("")
        Else
            LeitMargemGeral = Consulta.MarGeralL(Trim(MapaVendas.cmbEmpresa.Text.Substring(0, 3)))
        End If

        If LeitMargemGeral.Read = True Then
            Try
                lblMGeral.Text = LeitMargemGeral.Item("margem")
            Catch ex As Exception
                lblMGeral.Text = 0
            End Try
        End If
        ' The same variable is reused for the family margin query after the first reader is
        ' closed. Its "margem" replaces the column-7 sum in Label16.
        LeitMargemGeral.Close()
        If Trim(MapaVendas.cmbEmpresa.Text.Substring(0, 3)) = "" Then
            LeitMargemGeral = Consulta.MarGeralFam("")
        Else
            LeitMargemGeral = Consulta.MarGeralLFam(Trim(MapaVendas.cmbEmpresa.Text.Substring(0, 3)))
        End If

        If LeitMargemGeral.Read = True Then
            Try
                Label16.Text = LeitMargemGeral.Item("margem")
            Catch ex As Exception
                Label16.Text = 0

            End Try
        End If
        LeitMargemGeral.Close()
        lblMGeral.Text = Format(Convert.ToDouble(lblMGeral.Text), "###,##0.00")
        Label16.Text = Format(Convert.ToDouble(Label16.Text), "###,##0.00")
        Label28.Text = Format(Convert.ToDouble(Label28.Text), "###,##0.00")
        ' The size labels are set to "*" first, so a product with no grade, or a failed lookup,
        ' shows asterisks instead of leftover sizes.
        Dim wGrade As String = ""
        Label27.Text = "*"
        Label26.Text = "*"
        Label25.Text = "*"
        Label24.Text = "*"
        Label23.Text = "*"
        Label22.Text = "*"
        Label21.Text = "*"
        Label20.Text = "*"
        Label17.Text = "*"
        Label18.Text = "*"
        Dim nRegAlt As SqlClient.SqlDataReader = Nothing
        Dim lRegs As SqlClient.SqlDataReader = Nothing
        Try
            Dim NFamilia As New ClnProduto()
            ' Same two-step lookup as in Activated: dgv cell 0 gives the grade, then the grade
            ' gives the ten size names.
            nRegAlt = NFamilia.Pesqui(dgv.CurrentRow.Cells(0).Value)
            If nRegAlt.Read = True Then
                wGrade = nRegAlt.Item("grade")
            End If
            nRegAlt.Close()

            lRegs = NFamilia.ListarGrade(wGrade)
            While lRegs.Read()
                Label27.Text = lRegs.Item("tam01")
                Label26.Text = lRegs.Item("tam02")
                Label25.Text = lRegs.Item("tam03")
                Label24.Text = lRegs.Item("tam04")
                Label23.Text = lRegs.Item("tam05")
                Label22.Text = lRegs.Item("tam06")
                Label21.Text = lRegs.Item("tam07")
                Label20.Text = lRegs.Item("tam08")
                Label17.Text = lRegs.Item("tam09")
                Label18.Text = lRegs.Item("tam10")

            End While
            lRegs.Close()

        Catch ex As Exception

        Finally
            If nRegAlt IsNot Nothing Then nRegAlt.Close()
            If lRegs IsNot Nothing Then lRegs.Close()
        End Try

        ' The attribute list is loaded last, and only here, so its ticks persist while the user
        ' clicks through dgv rows.
        CarregaGrid4()
    End Sub

    ''' <summary>
    ''' Refreshes everything tied to the clicked dgv row: the name, dgv3, dgvELojas and their
    ''' totals, the photo and the sizes. It does not re-query dgv or the margin labels.
    ''' </summary>
    Private Sub dgv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.Click
        Dim wGrade As String = ""
        Try
            lblNomeProduto.Text = dgv.CurrentRow.Cells(2).Value
        Catch ex As Exception
        End Try


        ' dgv3 and dgvELojas read dgv.CurrentRow, which already points at the clicked row when
        ' this handler runs.
        CarregaGrid3()
        Call CarregaGrid2()
        wdados = 0
        lblEntradas.Text = 0
        lblSaldo.Text = 0
        lblVendas.Text = 0
        While wdados <= dgvELojas.RowCount - 1
            Try
                lblVendas.Text += dgvELojas.Rows(wdados).Cells(1).Value
            Catch ex As Exception
            End Try
            Try
                lblEntradas.Text += dgvELojas.Rows(wdados).Cells(4).Value
            Catch ex As Exception
            End Try
            Try
                lblSaldo.Text += dgvELojas.Rows(wdados).Cells(6).Value
            Catch ex As Exception
            End Try
            wdados = wdados + 1
        End While

        Try
            If (System.IO.File.Exists(Login.wLocalFPro + "\FotoPro\" & Trim(dgv.CurrentRow.Cells(1).Value) & ".jpg")) = True Then
                TrocaFoto(Login.wLocalFPro + "\FotoPro\" & Trim(dgv.CurrentRow.Cells(1).Value) & ".jpg")
                picFoto.SizeMode = PictureBoxSizeMode.StretchImage

            Else

                If (System.IO.File.Exists(Application.StartupPath + "\FotoPro\Produto.jpg")) = True Then
                    TrocaFoto(Application.StartupPath + "\FotoPro\Produto.jpg")
                    picFoto.SizeMode = PictureBoxSizeMode.StretchImage

                End If
            End If
        Catch ex As Exception

        End Try


        ' The asterisks are reset before the lookup, as in Load, so a row without a grade does not
        ' inherit the previous sizes.
        wGrade = ""
        Label27.Text = "*"
        Label26.Text = "*"
        Label25.Text = "*"
        Label24.Text = "*"
        Label23.Text = "*"
        Label22.Text = "*"
        Label21.Text = "*"
        Label20.Text = "*"
        Label17.Text = "*"
        Label18.Text = "*"

        ' As in Activated and Load, this lookup is wrapped in Try, so a click with no current
        ' row, or a null "grade", is skipped here.
        Dim nRegAlt As SqlClient.SqlDataReader = Nothing
        Dim lRegs As SqlClient.SqlDataReader = Nothing
        Try
            Dim NFamilia As New ClnProduto()
            nRegAlt = NFamilia.Pesqui(dgv.CurrentRow.Cells(0).Value)
            If nRegAlt.Read = True Then
                wGrade = nRegAlt.Item("grade")
            End If

            lRegs = NFamilia.ListarGrade(wGrade)
            While lRegs.Read()
                Label27.Text = lRegs.Item("tam01")
                Label26.Text = lRegs.Item("tam02")
                Label25.Text = lRegs.Item("tam03")
                Label24.Text = lRegs.Item("tam04")
                Label23.Text = lRegs.Item("tam05")
                Label22.Text = lRegs.Item("tam06")
                Label21.Text = lRegs.Item("tam07")
                Label20.Text = lRegs.Item("tam08")
                Label17.Text = lRegs.Item("tam09")
                Label18.Text = lRegs.Item("tam10")

            End While
        Catch ex As Exception
        Finally
            If nRegAlt IsNot Nothing Then nRegAlt.Close()
            If lRegs IsNot Nothing Then lRegs.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Re-runs the dgv query, which picks up a changed txtQtdMaxima, and then reloads dgvELojas for
    ''' the new current row. The total labels, dgv3 and the photo are not recomputed here.
    ''' </summary>
    Private Sub btnAtualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualizar.Click
        CarregaGrid()
        Call CarregaGrid2()
    End Sub

    ''' <summary>
    ''' Asks for a sale-value filter and prints or previews the filtered report. InputBox returns an
    ''' empty string both on a blank entry and on Cancel, and both become "0", which prints every
    ''' row.
    ''' </summary>
    Private Sub btnImpre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImpre.Click
        Dim Ms As String
        Dim msg As String = "A Relação será gerada apenas para produtos com preço de vendas no valor de:"
        Dim Title As String = "Informe um valor para o filtro o Tecle ENTER para todos"
        Dim Value As String = 0
        Dim Response As String
        ' The last two arguments place the input box at 30, 500 on screen. The default shown is
        ' the "0" held in Value.
        Response = InputBox(msg, Title, Value, 30, 500)
        If Trim(Response) = "" Then
            Response = "0"
        End If
        wvalor = Response
        wdados = 0
        paginaAtual = 1
        ' Ms stores the DialogResult as text, and comparing it with vbYes converts it back to a
        ' number. Yes therefore prints straight to the default printer, while No opens the
        ' preview.
        Ms = MessageBox.Show("Deseja Imprimir Direto? ", "Tela ou Impressora", MessageBoxButtons.YesNo)
        If Ms = vbYes Then
            wdados = 0
            paginaAtual = 1
            ' A fresh document per request. Its PrintPage handler reads wdados and paginaAtual,
            ' which BeginPrint resets again when printing actually starts.
            m_PrintDocument = New PrintDocument()
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            m_PrintDocument.Print()

        Else

            wdados = 0
            paginaAtual = 1
            m_PrintDocument = New PrintDocument()
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Handles BeginPrint for both documents. It rewinds the row cursor and page number at the
    ''' start of every print run, so printing from the preview dialog after previewing starts again
    ''' at the first row.
    ''' </summary>
    Private Sub m_PrintDocument_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles m_PrintDocument.BeginPrint, m_PrintDocument1.BeginPrint
        wdados = 0
        paginaAtual = 1
    End Sub
    ''' <summary>
    ''' Draws one page of the filtered report. Each call draws the header, then consumes dgv rows
    ''' from wdados until the page budget or the rows run out, then draws the footer and decides
    ''' whether another page follows.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        Dim LineCnt As Single = 0
        Dim LeftMargin, RightMargin, YPosition As Single
        Dim EndMargin As Single
        Dim CurentY As Single = 0
        Dim MaxPerPage As Single = 0
        Dim PrintCount As Integer = 0

        Dim CarLine As Integer = 0
        LeftMargin = e.MarginBounds.Left
        YPosition = e.MarginBounds.Top + 10
        RightMargin = e.MarginBounds.Right - 10
        EndMargin = e.MarginBounds.Bottom - 10
        Dim ObjPen As New Pen(Color.Black, 1)
        'configurando as fontes
        Dim ObjLetrinha As  _
        New Font("Arial", 9, FontStyle.Bold) 'letrinha comum
        Dim titulo As  _
        New Font("Verdana", 15, FontStyle.Bold) 'titulo do relatório
        Dim subtitulo As  _
        New Font("Arial", 12, FontStyle.Bold) 'titulo do relatório
        Dim Fonte As New Font("Arial", 8) 'fonte que apresentara os dados
        Dim Fontedt As New Font("Arial", 8)
        Dim CodBarra As String
        Dim Descricao As String
        Dim Venda As String

        Dim lLinha As Integer = 0
        Dim wTotPecas As Integer = 0

        'imprimindo o cabeçalho

        Dim ContaPg As Integer = 0
        Dim QtdReg As Integer = 0


        CarLine = 0
        PrintCount = 0

        e.Graphics.DrawString(Label1.Text, subtitulo, Brushes.Black, LeftMargin + 200, 35, New StringFormat)
        e.Graphics.DrawString("Usuario.:", Fontedt, Brushes.Blue, LeftMargin + 510, 25, New StringFormat)
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, Fontedt, Brushes.Blue, LeftMargin + 570, 25, New StringFormat)

        e.Graphics.DrawString(Label5.Text.ToUpper, ObjLetrinha, Brushes.Brown, LeftMargin + 0, 85, New StringFormat)
        e.Graphics.DrawString(Label6.Text, ObjLetrinha, Brushes.Blue, LeftMargin + 470, 85, New StringFormat)
        ' The filter value is printed in the header only when it is non-numeric or a number other
        ' than zero. The "print all" case therefore shows no value.
        If Not IsNumeric(wvalor) OrElse wvalor <> 0 Then
            e.Graphics.DrawString(wvalor, ObjLetrinha, Brushes.Blue, LeftMargin + 240, 75, New StringFormat)
        End If
        CurentY = 110
        ' Line budget: margin height divided by the font's line height, minus 9. Each printed row
        ' uses two counts, one for its text and one for the rule under it. A height of 1000 and
        ' line height of 12.5 give 80 - 9 = 71, so at most 36 rows fit.
        MaxPerPage = e.MarginBounds.Height / Fontedt.GetHeight(e.Graphics) - 9
        While PrintCount < MaxPerPage And wdados <= dgv.RowCount - 1

            ' wvalor is String and is compared with the number 0, so VB converts it to a number.
            ' IsNumeric is checked first, so non-numeric text is not converted and is matched
            ' as text below.
            If IsNumeric(wvalor) AndAlso wvalor = 0 Then
                ContaPg = ContaPg + 1
                ' Cells 0, 1 and 2 are drawn at offsets 10, 100 and 180, and cell 9 at 620. Cell 9
                ' is also added to the page's piece total, so it must hold a number.
                CodBarra = dgv.Rows(wdados).Cells(0).Value
                Descricao = dgv.Rows(wdados).Cells(1).Value
                Venda = dgv.Rows(wdados).Cells(2).Value

                ' Rows sit on the even line slots below YPosition, and the separator rule is drawn
                ' one slot lower. CurentY = 110 set before the loop is replaced here.
                CurentY = YPosition + (PrintCount * Fontedt.GetHeight(e.Graphics))
                e.Graphics.DrawString(CodBarra, Fonte, Brushes.Black, LeftMargin + 10, CurentY, New StringFormat) 'codbarra
                e.Graphics.DrawString(Descricao, Fonte, Brushes.Black, LeftMargin + 100, CurentY, New StringFormat)
                e.Graphics.DrawString(Venda, Fonte, Brushes.Black, LeftMargin + 180, CurentY, New StringFormat)
                e.Graphics.DrawString(dgv.Rows(wdados).Cells(9).Value, Fonte, Brushes.Black, LeftMargin + 620, CurentY, New StringFormat)
                ' wTotPecas is local, so the footer total covers only the rows printed on this
                ' page, not the whole report.
                wTotPecas = wTotPecas + dgv.Rows(wdados).Cells(9).Value
                PrintCount = PrintCount + 1
                CurentY = YPosition + (PrintCount * Fonte.GetHeight(e.Graphics))
                e.Graphics.DrawLine(ObjPen, LeftMargin, CurentY, RightMargin, CurentY)
                PrintCount = PrintCount + 1
            Else

                ' The match is on the numeric value when both sides are numbers, otherwise on the
                ' CStr form of column 6. Rows that don't match still advance wdados but use no PrintCount, so a
                ' single page can scan many rows.
                If CStr(dgv.Rows(wdados).Cells(6).Value) = wvalor OrElse (IsNumeric(wvalor) AndAlso IsNumeric(dgv.Rows(wdados).Cells(6).Value) AndAlso CDec(dgv.Rows(wdados).Cells(6).Value) = CDec(wvalor)) Then
                    ContaPg = ContaPg + 1
                    CodBarra = dgv.Rows(wdados).Cells(0).Value
                    Descricao = dgv.Rows(wdados).Cells(1).Value
                    Venda = dgv.Rows(wdados).Cells(2).Value

                    CurentY = YPosition + (PrintCount * Fontedt.GetHeight(e.Graphics))
                    e.Graphics.DrawString(CodBarra, Fonte, Brushes.Black, LeftMargin + 10, CurentY, New StringFormat) 'codbarra
                    e.Graphics.DrawString(Descricao, Fonte, Brushes.Black, LeftMargin + 100, CurentY, New StringFormat)
                    e.Graphics.DrawString(Venda, Fonte, Brushes.Black, LeftMargin + 180, CurentY, New StringFormat)
                    e.Graphics.DrawString(dgv.Rows(wdados).Cells(9).Value, Fonte, Brushes.Black, LeftMargin + 620, CurentY, New StringFormat)
                    wTotPecas = wTotPecas + dgv.Rows(wdados).Cells(9).Value
                    PrintCount = PrintCount + 1
                    CurentY = YPosition + (PrintCount * Fonte.GetHeight(e.Graphics))
                    e.Graphics.DrawLine(ObjPen, LeftMargin, CurentY, RightMargin, CurentY)
                    PrintCount = PrintCount + 1
                End If
            End If


            wdados = wdados + 1
        End While

        ' The resource logo is drawn after the rows at a fixed 30, 20 with a 160 by 60 size,
        ' outside the margin-based layout.
        e.Graphics.DrawImage(My.Resources.SU_Logo, 30, 20, 160, 60)

        e.Graphics.DrawLine(ObjPen, LeftMargin, EndMargin, RightMargin, EndMargin)
        ' The footer sits on the bottom margin and shows this page's piece total against the stock
        ' figure from Label7.
        e.Graphics.DrawString("Exemplo Sistemas Ltda. -  Total de Peças: " & Str(wTotPecas) & " de um estoque de: " & Label7.Text, Fonte, Brushes.Black, LeftMargin, EndMargin, New StringFormat)
        PrintCount = PrintCount + Fontedt.GetHeight(e.Graphics)
        PrintCount = PrintCount + 1
        e.Graphics.DrawString("Pg : " & paginaAtual, Fonte, Brushes.Black, RightMargin - 50, EndMargin, New StringFormat)
        paginaAtual += 1
        ' Whether another page follows depends only on whether unread dgv rows remain. wdados
        ' keeps its value, so the next call resumes at that row.
        If wdados >= dgv.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
    End Sub

    ''' <summary>
    ''' Same print-or-preview choice as btnImpre_Click but without a filter, using m_PrintDocument1.
    ''' </summary>
    Private Sub btnIGeral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIGeral.Click
        Dim Ms As String
        wdados = 0
        paginaAtual = 1
        Ms = MessageBox.Show("Deseja Imprimir Direto? ", "Tela ou Impressora", MessageBoxButtons.YesNo)
        If Ms = vbYes Then
            wdados = 0
            paginaAtual = 1
            m_PrintDocument1 = New PrintDocument()
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument1.PrinterSettings.DefaultPageSettings.Landscape = False
            m_PrintDocument1.Print()

        Else

            wdados = 0
            paginaAtual = 1
            m_PrintDocument1 = New PrintDocument()
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument1.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument1
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Draws one page of the unfiltered report. It prints every dgv row from wdados onward, with
    ''' the same line budget, cursor handling and page decision as the filtered report, plus the
    ''' period from Label4 in the header.
    ''' </summary>
    Private Sub m_PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument1.PrintPage
        Dim LineCnt As Single = 0
        Dim LeftMargin, RightMargin, YPosition As Single
        Dim EndMargin As Single
        Dim CurentY As Single = 0
        Dim MaxPerPage As Single = 0
        Dim PrintCount As Integer = 0

        Dim CarLine As Integer = 0
        LeftMargin = e.MarginBounds.Left
        YPosition = e.MarginBounds.Top + 10
        RightMargin = e.MarginBounds.Right - 10
        EndMargin = e.MarginBounds.Bottom - 10
        Dim ObjPen As New Pen(Color.Black, 1)
        'configurando as fontes
        Dim ObjLetrinha As  _
        New Font("Arial", 9, FontStyle.Bold) 'letrinha comum
        Dim titulo As  _
        New Font("Verdana", 14, FontStyle.Bold) 'titulo do relatório
        Dim subtitulo As  _
        New Font("Arial", 12, FontStyle.Bold) 'titulo do relatório
        Dim Fonte As New Font("Arial", 8) 'fonte que apresentara os dados
        Dim Fontedt As New Font("Arial", 8)
        Dim CodBarra As String
        Dim Descricao As String
        Dim Venda As String
        Dim Ctrl1 As String
        Dim Ctrl2 As String
        Dim lLinha As Integer = 0
        Dim wTotPecas As Integer = 0

        'imprimindo o cabeçalho

        Dim ContaPg As Integer = 0
        Dim QtdReg As Integer = 0


        CarLine = 0
        PrintCount = 0

        e.Graphics.DrawString("Relatorio de Produtos por Família", titulo, Brushes.Black, LeftMargin + 80, 35, New StringFormat)
        e.Graphics.DrawString("Usuario.:", Fontedt, Brushes.Blue, LeftMargin + 510, 25, New StringFormat)
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, Fontedt, Brushes.Blue, LeftMargin + 570, 25, New StringFormat)
        e.Graphics.DrawString("Periodo:", Fontedt, Brushes.Blue, LeftMargin + 510, 50, New StringFormat)
        e.Graphics.DrawString(Label4.Text, Fontedt, Brushes.Blue, LeftMargin + 570, 50, New StringFormat)
        e.Graphics.DrawString(Label5.Text.ToUpper, ObjLetrinha, Brushes.Brown, LeftMargin + 0, 75, New StringFormat)
        e.Graphics.DrawString(Label6.Text, ObjLetrinha, Brushes.Blue, LeftMargin + 470, 75, New StringFormat)

        CurentY = 110
        MaxPerPage = e.MarginBounds.Height / Fontedt.GetHeight(e.Graphics) - 9
        While PrintCount < MaxPerPage And wdados <= dgv.RowCount - 1

            ContaPg = ContaPg + 1
            CodBarra = dgv.Rows(wdados).Cells(0).Value
            Descricao = dgv.Rows(wdados).Cells(1).Value
            Venda = dgv.Rows(wdados).Cells(2).Value
            ' Cells 9 and 10 are printed together after "Est./Vend. ->", so values 12 and 3 appear
            ' as "12 / 3". Cell 9 is also summed into the page's piece total.
            Ctrl1 = dgv.Rows(wdados).Cells(9).Value
            Ctrl2 = dgv.Rows(wdados).Cells(10).Value
            ' Cell 2's text is cut to its first 40 characters, so a 45-character value prints only
            ' its first 40.
            If Venda.Length > 40 Then
                Venda = Venda.Substring(0, 40)
            End If

            CurentY = YPosition + (PrintCount * Fontedt.GetHeight(e.Graphics))
            e.Graphics.DrawString(CodBarra, Fonte, Brushes.Black, LeftMargin, CurentY, New StringFormat) 'codbarra
            e.Graphics.DrawString(Descricao, Fonte, Brushes.Black, LeftMargin + 70, CurentY, New StringFormat)
            e.Graphics.DrawString(Venda, Fonte, Brushes.Black, LeftMargin + 140, CurentY, New StringFormat)
            e.Graphics.DrawString("Est./Vend. -> ", Fonte, Brushes.Black, LeftMargin + 440, CurentY, New StringFormat)
            e.Graphics.DrawString(Ctrl1 + " / " + Ctrl2, Fonte, Brushes.Black, LeftMargin + 515, CurentY, New StringFormat)
            e.Graphics.DrawString(dgv.Rows(wdados).Cells(6).Value, Fonte, Brushes.Black, LeftMargin + 580, CurentY, New StringFormat)

            wTotPecas = wTotPecas + dgv.Rows(wdados).Cells(9).Value
            PrintCount = PrintCount + 1
            CurentY = YPosition + (PrintCount * Fonte.GetHeight(e.Graphics))
            e.Graphics.DrawLine(ObjPen, LeftMargin, CurentY, RightMargin, CurentY)
            PrintCount = PrintCount + 1

            wdados = wdados + 1
        End While

        ' The logo here is read from a file in the application folder and drawn only when that
        ' file exists. Using disposes it right after drawing, which releases the file.
        If System.IO.File.Exists(Application.StartupPath + "\fotos\logo.jpg") = True Then
            Using logo As Image = Image.FromFile(Application.StartupPath + "\fotos\logo.jpg")
                e.Graphics.DrawImage(logo, 30, 20)
            End Using

        End If


        e.Graphics.DrawLine(ObjPen, LeftMargin, EndMargin, RightMargin, EndMargin)
        e.Graphics.DrawString("Exemplo Sistemas Ltda. -  Total de Peças: " & Str(wTotPecas) & " de um estoque de: " & Label7.Text, Fonte, Brushes.Black, LeftMargin, EndMargin, New StringFormat)
        PrintCount = PrintCount + Fontedt.GetHeight(e.Graphics)
        PrintCount = PrintCount + 1
        e.Graphics.DrawString("Pg : " & paginaAtual, Fonte, Brushes.Black, RightMargin - 50, EndMargin, New StringFormat)
        paginaAtual += 1
        If wdados >= dgv.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
    End Sub

    ''' <summary>
    ''' Flips the tick in cell 0 of the current row. Any value other than True, including an empty
    ''' cell, becomes True.
    ''' </summary>
    Private Sub dgvFiltro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvFiltro.Click
        If dgvFiltro.CurrentRow.Cells(0).Value = True Then
            dgvFiltro.CurrentRow.Cells(0).Value = False

        Else
            dgvFiltro.CurrentRow.Cells(0).Value = True

        End If
    End Sub

    ''' <summary>
    ''' Builds wStringAtrib from the attribute ticks. The fragment always carries the join
    ''' conditions. Each unticked row adds an exclusion; ticks (True,1), (False,2) and (False,5)
    ''' give "... and ( AtribPro.SeqAtributo &lt;&gt; 2 and AtribPro.SeqAtributo &lt;&gt; 5 )". With
    ''' every row ticked, only the join conditions remain.
    ''' </summary>
    Private Sub btnApresentarResultado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApresentarResultado.Click
        wStringAtrib = " and AtribPro.SeqAtributo = AtribFam.sequencia and  atribpro.Barras =  Produtos.codbarras "
        wdados = 0
        Dim wcontrol As Integer = 0
        Dim wcontrof As Integer = 0
        ' The first pass only detects whether any row is unticked. wcontrol then decides whether
        ' the fragment opens with " and (" and closes with " )".
        While wdados <= dgvFiltro.RowCount - 1
            If dgvFiltro.Rows(wdados).Cells(0).Value = False Then
                wcontrol = 1
            End If
            wdados = wdados + 1
        End While

        If wcontrol > 0 Then
            wStringAtrib = " and AtribPro.SeqAtributo = AtribFam.sequencia and  atribpro.Barras =  Produtos.codbarras and ("
        End If

        ' The second pass appends the exclusions. wcontrof leaves out " and" before the first one,
        ' so the text right after the opening parenthesis is valid SQL.
        wdados = 0
        While wdados <= dgvFiltro.RowCount - 1

            If dgvFiltro.Rows(wdados).Cells(0).Value = False Then
                If wcontrol > 0 Then
                    If wcontrof = 0 Then
                        ' CLng turns the sequence into a whole number before it is joined into the
                        ' SQL text. A value that cannot convert throws out of this handler before
                        ' the grid is queried.
                        wStringAtrib = wStringAtrib + " AtribPro.SeqAtributo <> " & CLng(dgvFiltro.Rows(wdados).Cells(1).Value)
                        wcontrof = 1
                    Else
                        wStringAtrib = wStringAtrib + " and AtribPro.SeqAtributo <> " & CLng(dgvFiltro.Rows(wdados).Cells(1).Value)
                    End If
                Else
                    wStringAtrib = wStringAtrib + " and AtribPro.SeqAtributo = " & CLng(dgvFiltro.Rows(wdados).Cells(1).Value)
                End If
            End If
            wdados = wdados + 1
        End While
        If wcontrol > 0 Then
            wStringAtrib = wStringAtrib + " )"
        End If


        ' The fragment reaches the query through CarregaGrid5's ComaSql. DgvAtributos is then
        ' summed by position.
        CarregaGrid5()

        wdados = 0
        lblEst.Text = 0
        lblVen.Text = 0

        ' lblVen sums cell 8 and lblEst sums cell 7 of DgvAtributos, with the same per-cell Try
        ' and text arithmetic as the other totals.
        While wdados <= DgvAtributos.RowCount - 1
            Try
                lblVen.Text += DgvAtributos.Rows(wdados).Cells(8).Value
            Catch ex As Exception
            End Try
            Try
                lblEst.Text += DgvAtributos.Rows(wdados).Cells(7).Value
            Catch ex As Exception
            End Try
            wdados = wdados + 1
        End While

    End Sub

    Private Sub btnExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportar.Click

    End Sub
End Class
