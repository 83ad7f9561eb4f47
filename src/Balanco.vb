' Runs a stock count for one business unit. It reads barcode lines from Balanco\Balanco.txt under
' the application folder, compares them with the unit's recorded stock, shows the results in
' several grids and prints reports. Each file line carries an 8-character code, a 2-character size
' at position 8 and a 2-character colour at position 10. At load the file goes into dgvNCol;
' choosing a unit in cmbOrigem counts those lines into dgvNovoEstoque in memory and rolls them up
' into dgv and dgvDif, while btnColetar writes each line to the database through ClnBalanco and
' then totals the reloaded grids. btnConfirma zeroes the unit's stock, writes the counted
' quantities back through ClnProduto and adds a history record, and the print handlers share the
' wDados cursor, paginaAtual and the wTot/wTotp/wTotCus totals across pages.
Imports System.Drawing.Printing
Imports System.IO

Public Class Balanco

    ''' <summary>
    ''' Shared row cursor. btnConfirma and btnColetar use it to walk grids, and the print handlers
    ''' keep it between PrintPage calls so each page resumes at the first row not yet printed.
    ''' Anything that starts a new walk or print run must set it back to 0 first.
    ''' </summary>
    Private wDados As Integer = 0
    ''' <summary>
    ''' Page number drawn in each footer; set to 1 before a run and raised by one at the end of
    ''' every PrintPage.
    ''' </summary>
    Private paginaAtual As Integer = 1
    ''' <summary>
    ''' Load declares a local variable with the same name, so the line count taken there never
    ''' reaches this field.
    ''' </summary>
    Private wLinhas As Integer = 0
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach to whatever instance is assigned.
    ''' The print buttons assign a fresh PrintDocument each time, and the handlers follow the new
    ''' instance.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument
    Private WithEvents m_PrintDocument2 As PrintDocument
    Private WithEvents m_PrintDocument3 As PrintDocument

    ''' <summary>
    ''' Running totals held as Strings and added to through Visual Basic's implicit numeric
    ''' conversion. wTot is the sale-price value of counted minus stock, wTotp the quantity
    ''' difference and wTotCus the cost value. They carry across the pages of a print run, so they
    ''' are zeroed before each run.
    ''' </summary>
    Dim wTot As String = 0
    Dim wTotp As String = 0
    Dim wTotCus As String = 0
    ''' <summary>
    ''' Number of file lines counted at load, copied from lblBalanco; btnColetar uses it as the
    ''' upper bound of its read loop.
    ''' </summary>
    Dim wTotaLer As String = 0

    ''' <summary>
    ''' Binds dgv, the per-family summary, to ClnBalanco.Lista for the unit code, which is the
    ''' trimmed first three characters of cmbOrigem. For an entry such as "001   Shop" the code is
    ''' "001"; the "    Geral" entry trims to an empty string. Any exception, including a combo text
    ''' shorter than three characters, is caught and ignored without a message, so the styling
    ''' simply stops at that point.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim Dao As New ClnBalanco

            dgv.DataSource = Dao.Lista(Trim(cmbOrigem.Text.Substring(0, 3))).Tables(0)

            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver

            dgv.Columns("codigo").Width = 30
            dgv.Columns("descricao").Width = 100
            dgv.Columns("estoque").Width = 90
            dgv.Columns("lido").Width = 90
            ' Columns are styled by position as well as by name. The rest of the form reads
            ' position 2 as stock and position 3 as the counted quantity, so the query's column
            ' order must keep that layout.
            dgv.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Binds dgv2 to Lista2 with an empty argument and centres all twelve columns: barras, cor and
    ''' the ten per-size columns qtd01b to qtd10b. Errors are ignored in the same way as in
    ''' CarregaGrid.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try
            Dim Dao As New ClnBalanco

            dgv2.DataSource = Dao.Lista2("").Tables(0)
            dgv2.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv2.Columns("barras").Width = 60
            dgv2.Columns("cor").Width = 40
            dgv2.Columns("qtd01b").Width = 45
            dgv2.Columns("qtd02b").Width = 45
            dgv2.Columns("qtd03b").Width = 45
            dgv2.Columns("qtd04b").Width = 45
            dgv2.Columns("qtd05b").Width = 45
            dgv2.Columns("qtd06b").Width = 45
            dgv2.Columns("qtd07b").Width = 45
            dgv2.Columns("qtd08b").Width = 45
            dgv2.Columns("qtd09b").Width = 45
            dgv2.Columns("qtd10b").Width = 45
            dgv2.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Binds dgv3 to Lista3. btnColetar and the m_PrintDocument2 layout read this grid by position.
    ''' Position 0 is the barcode passed to ClnProduto.Pesqui, rows whose position 3 is 0 are
    ''' skipped, and position 2 minus position 1 is the quantity difference that gets priced at sale
    ''' and cost.
    ''' </summary>
    Private Sub CarregaGrid3()
        Try
            Dim Dao As New ClnBalanco

            dgv3.DataSource = Dao.Lista3("").Tables(0)
            dgv3.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv3.Columns("barras").Width = 60
            dgv3.Columns("cor").Width = 40
            dgv3.Columns("Estoque").Width = 40
            dgv3.Columns("Balanco").Width = 40
            dgv3.Columns("Diferenca").Width = 40
            dgv3.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Binds dgv4 to Lista4 with the barcode, the description and ten per-size columns, all
    ''' centred.
    ''' </summary>
    Private Sub CarregaGrid4()
        Try
            Dim Dao As New ClnBalanco

            dgv4.DataSource = Dao.Lista4("").Tables(0)
            dgv4.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv4.Columns("barras").Width = 60
            dgv4.Columns("Descricao").Width = 40
            dgv4.Columns("qtd01b").Width = 45
            dgv4.Columns("qtd02b").Width = 45
            dgv4.Columns("qtd03b").Width = 45
            dgv4.Columns("qtd04b").Width = 45
            dgv4.Columns("qtd05b").Width = 45
            dgv4.Columns("qtd06b").Width = 45
            dgv4.Columns("qtd07b").Width = 45
            dgv4.Columns("qtd08b").Width = 45
            dgv4.Columns("qtd09b").Width = 45
            dgv4.Columns("qtd10b").Width = 45
            dgv4.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv4.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv4.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv4.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv4.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv4.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv4.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv4.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv4.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv4.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv4.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv4.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Binds dgvNovoEstoque, the per-product working grid, to LstNovoEstoque for the selected unit.
    ''' Other methods address it by position, not name: 0 barcode, 1 colour written back on confirm,
    ''' 2 colour matched against file lines, 3 key matched against dgv position 0, 4 to 13 stock per
    ''' size, 14 to 23 counted per size, 25 cost, 26 sale price and 27 the reference written on
    ''' confirm. Changing the query's column order would break every one of those sums.
    ''' </summary>
    Private Sub CarregaGrid5()
        Try
            Dim Dao As New ClnBalanco

            dgvNovoEstoque.DataSource = Dao.LstNovoEstoque(Trim(cmbOrigem.Text.Substring(0, 3))).Tables(0)
            dgvNovoEstoque.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgvNovoEstoque.Columns("Barras").Width = 60
            dgvNovoEstoque.Columns("descricao").Width = 100
            dgvNovoEstoque.Columns("cor").Width = 40
            dgvNovoEstoque.Columns("DigCor").Width = 40
            dgvNovoEstoque.Columns("Grupo").Width = 40
            dgvNovoEstoque.Columns("Qtd01").Width = 40
            dgvNovoEstoque.Columns("Qtd02").Width = 40
            dgvNovoEstoque.Columns("Qtd03").Width = 40
            dgvNovoEstoque.Columns("Qtd04").Width = 40
            dgvNovoEstoque.Columns("Qtd05").Width = 40
            dgvNovoEstoque.Columns("Qtd06").Width = 40
            dgvNovoEstoque.Columns("Qtd07").Width = 40
            dgvNovoEstoque.Columns("Qtd08").Width = 40
            dgvNovoEstoque.Columns("Qtd09").Width = 40
            dgvNovoEstoque.Columns("Qtd10").Width = 40
            dgvNovoEstoque.Columns("B01").Width = 30
            dgvNovoEstoque.Columns("B02").Width = 30
            dgvNovoEstoque.Columns("B03").Width = 30
            dgvNovoEstoque.Columns("B04").Width = 30
            dgvNovoEstoque.Columns("B05").Width = 30
            dgvNovoEstoque.Columns("B06").Width = 30
            dgvNovoEstoque.Columns("B07").Width = 30
            dgvNovoEstoque.Columns("B08").Width = 30
            dgvNovoEstoque.Columns("B09").Width = 30
            dgvNovoEstoque.Columns("B10").Width = 30
            ' The currency format only changes what is displayed; the arithmetic elsewhere reads
            ' the underlying cell values.
            dgvNovoEstoque.Columns("custo").DefaultCellStyle.Format = "C2"
            dgvNovoEstoque.Columns("custo").Width = 70
            dgvNovoEstoque.Columns("venda").DefaultCellStyle.Format = "C2"
            dgvNovoEstoque.Columns("venda").Width = 80

            dgvNovoEstoque.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvNovoEstoque.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgvNovoEstoque.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvNovoEstoque.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvNovoEstoque.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvNovoEstoque.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvNovoEstoque.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvNovoEstoque.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvNovoEstoque.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvNovoEstoque.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvNovoEstoque.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvNovoEstoque.Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvNovoEstoque.Columns(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvNovoEstoque.Columns(25).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgvNovoEstoque.Columns(26).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Binds dgvDif, the per-barcode difference grid, for the selected unit. The selection handler
    ''' adds stock into position 1 and counted quantity into position 2. The detailed print layout
    ''' reads position 3 as the description, 5 as cost and 6 as sale price.
    ''' </summary>
    Private Sub CarregaGrid6()
        Try
            Dim Dao As New ClnBalanco
            dgvDif.DataSource = Dao.LstDifEstoque(Trim(cmbOrigem.Text.Substring(0, 3))).Tables(0)
            dgvDif.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgvDif.Columns("Barras").Width = 60
            dgvDif.Columns("descricao").Width = 300
            dgvDif.Columns("Est").Width = 40
            dgvDif.Columns("Bal").Width = 40
            dgvDif.Columns("custo").DefaultCellStyle.Format = "C2"
            dgvDif.Columns("custo").Width = 70
            dgvDif.Columns("venda").DefaultCellStyle.Format = "C2"
            dgvDif.Columns("venda").Width = 80
            dgvDif.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvDif.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvDif.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvDif.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvDif.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgvDif.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the unit list and loads the grids. It then reads the collection file into dgvNCol so
    ''' that later unit selections can count it. Last, it sets the grid selection mode from the
    ''' user's access level.
    ''' </summary>
    Private Sub Balanco_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Dim Dao As New ClnFiliais

        Dim r As SqlClient.SqlDataReader = Dao.ListarFiliais("")

        ' This first entry has blanks where a unit code would be, so the code cut from it trims to
        ' empty. btnConfirma and btnColetar do nothing for it except show their own response.
        cmbOrigem.Items.Add("    Geral")

        While r.Read()
            ' Only branches whose estatus is "A" are listed. Each entry is cod_fil, three spaces
            ' and nomefantasia. The rest of the form relies on that layout when it cuts the first
            ' three characters as the unit code.
            If r("estatus") = "A" Then
                cmbOrigem.Items.Add(r("cod_fil") & "   " & r("nomefantasia"))

            End If

        End While

        ' Setting the index raises SelectedIndexChanged before CarregaGrid runs and before the file is
        ' read. The matching below therefore runs over an empty dgvNCol and dgv, so nothing is
        ' counted at load. Counts appear once a unit is picked after loading.
        cmbOrigem.SelectedIndex = 0

        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        CarregaGrid5()

        '' Carrega Arquivo a ser processado..

        Dim dao1 As New ClnProduto
        ' In-memory table of collected lines (barcode, colour, size) that becomes the source of
        ' dgvNCol. The column order matters because the selection handler reads cells 0, 1 and 2.
        Dim tb As DataTable = New DataTable()


        ' Counts every line longer than 8 characters, including ones whose parsing fails below, so
        ' the total can exceed the number of rows added to tb.
        Dim wLinhas As Integer = 0

        tb.Columns.Add("Barras")
        tb.Columns.Add("Cor")
        tb.Columns.Add("Tam")


        ' This reader uses StreamReader's UTF-8 default, while btnColetar opens the same file with
        ' Encoding.Default, so bytes outside ASCII can decode differently in the two places.
        Dim sr As New StreamReader(Application.StartupPath & "\Balanco\Balanco.txt")
        Dim wCor As String
        Dim wlanc As String
        Dim WORD2 As String
        Dim wTam As String

        ' Remembers the code from the previous line so that the auxiliary-barcode lookup runs only
        ' when the code changes.
        Dim wUltimo As String = ""

        While sr.Peek() <> -1
            WORD2 = sr.ReadLine()
            ' Lines of 8 characters or fewer are neither added nor counted.
            If WORD2.Length > 8 Then
                wlanc = WORD2.Substring(0, 8)

                Try
                    ' The lookup uses the whole line, not just its first 8 characters. When it
                    ' finds a row, the code is replaced by that row's barras and both colour and
                    ' size are forced to "01"; otherwise they are cut from positions 10 and 8.
                    If wUltimo <> wlanc Then
                        Dim Dr As SqlClient.SqlDataReader = dao1.PesqAuxBarras(WORD2)

                        If Dr.Read Then
                            Try
                                wlanc = Trim(Dr("barras"))
                            Catch ex2 As Exception

                            End Try
                            wCor = "01"
                            wTam = "01"
                        Else
                            wCor = WORD2.Substring(10, 2)
                            wTam = WORD2.Substring(8, 2)
                        End If
                        ' wUltimo takes the replaced code when the lookup succeeded, so the next
                        ' line's raw prefix matches it only if that barras equals the prefix.
                        ' Consecutive lines with the same prefix skip the lookup when it failed
                        ' for the first one.
                        wUltimo = wlanc
                    Else
                        ' Same code as the previous line, so colour and size come straight from
                        ' the line. A line of 9 to 11 characters throws here; the catch drops that
                        ' row, but the counter below still goes up.
                        wCor = WORD2.Substring(10, 2)
                        wTam = WORD2.Substring(8, 2)
                    End If

                    tb.Rows.Add(wlanc, wCor, wTam)
                Catch ex As Exception

                End Try
                wLinhas = wLinhas + 1

            End If

            ' Shows progress on the main form's status bar after every line, including lines that
            ' were skipped.
            Principal.ToolStripStatusLabel5.Text = wLinhas

        End While
        sr.Close()
        dgvNCol.DataSource = tb

        ' lblBalanco shows the count only until btnColetar or the selection handler overwrites it.
        ' wTotaLer therefore keeps its own copy for btnColetar's loop bound.
        lblBalanco.Text = wLinhas
        Label6.Text = "Arquivo Lido."
        lblBalanco.Refresh()


        wTotaLer = lblBalanco.Text
        '' Carrega Modo de Seleção

        If Val(Login.wAcesso) < 9 Then
            ' Below access level 9, dgv and dgv3 switch to full-row selection and their ReadOnly
            ' setting is left as designed. From level 9 up, single cells can be selected and
            ' edited in both grids. Val turns a non-numeric level into 0.
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgv3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Else
            dgv.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv.ReadOnly = False
            dgv3.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv3.ReadOnly = False
        End If

    End Sub

    ''' <summary>
    ''' Writes the counted quantities in dgvNovoEstoque back as the unit's new stock, then records a
    ''' history entry. It works from the in-memory counts built by the selection handler, so those
    ''' counts exist only after a unit has been selected with the file loaded.
    ''' </summary>
    Private Sub btnConfirma_Click(sender As System.Object, e As System.EventArgs) Handles btnConfirma.Click

        ' For the empty code of the "    Geral" entry the whole method does nothing and shows no
        ' message.
        If Trim(cmbOrigem.Text.Substring(0, 3)) <> "" Then

            Dim w As Integer = MessageBox.Show("Confirma Atualização de Balanco?: ", "* * Balanço * *", MessageBoxButtons.YesNo)
            If w = DialogResult.Yes Then

                ' The button is disabled before any writing so that the update cannot be started
                ' twice; nothing here enables it again.
                btnConfirma.Enabled = False

                Dim DaoP As New ClnProduto
                ' Stock for the whole unit is zeroed first, and afterwards only rows with a
                ' positive counted total are written. A product counted 0 therefore ends at zero
                ' stock without a write of its own.
                DaoP.ZeraEstoque(Trim(cmbOrigem.Text.Substring(0, 3)))

                wDados = 0

                Dim cBarras As String = ""

                While wDados <= dgvNovoEstoque.RowCount - 1
                    ' Sums the counted sizes in positions 14 to 23. Example: 2 in size 01 and 1 in
                    ' size 03 give 3, so the row is written; a row of all zeros is skipped.
                    If (dgvNovoEstoque.Rows(wDados).Cells(14).Value + dgvNovoEstoque.Rows(wDados).Cells(15).Value + dgvNovoEstoque.Rows(wDados).Cells(16).Value + dgvNovoEstoque.Rows(wDados).Cells(17).Value + dgvNovoEstoque.Rows(wDados).Cells(18).Value + dgvNovoEstoque.Rows(wDados).Cells(19).Value + dgvNovoEstoque.Rows(wDados).Cells(20).Value + dgvNovoEstoque.Rows(wDados).Cells(21).Value + dgvNovoEstoque.Rows(wDados).Cells(22).Value + dgvNovoEstoque.Rows(wDados).Cells(23).Value) > 0 Then
                        cBarras = Trim(dgvNovoEstoque.Rows(wDados).Cells(27).Value)

                        With DaoP

                            ' Destination, source and branch all take the same unit code.
                            DaoP.Desti = Trim(cmbOrigem.Text.Substring(0, 3))
                            DaoP.FilialE = Trim(cmbOrigem.Text.Substring(0, 3))
                            DaoP.Filial = Trim(cmbOrigem.Text.Substring(0, 3))
                            DaoP.CodigoBar = Trim(dgvNovoEstoque.Rows(wDados).Cells(0).Value)
                            DaoP.Cor = Trim(dgvNovoEstoque.Rows(wDados).Cells(1).Value)
                            DaoP.Data = dtpData.Text
                            DaoP.Qtd01 = Trim(dgvNovoEstoque.Rows(wDados).Cells(14).Value)
                            DaoP.Qtd02 = Trim(dgvNovoEstoque.Rows(wDados).Cells(15).Value)
                            DaoP.Qtd03 = Trim(dgvNovoEstoque.Rows(wDados).Cells(16).Value)
                            DaoP.Qtd04 = Trim(dgvNovoEstoque.Rows(wDados).Cells(17).Value)
                            DaoP.Qtd05 = Trim(dgvNovoEstoque.Rows(wDados).Cells(18).Value)
                            DaoP.Qtd06 = Trim(dgvNovoEstoque.Rows(wDados).Cells(19).Value)
                            DaoP.Qtd07 = Trim(dgvNovoEstoque.Rows(wDados).Cells(20).Value)
                            DaoP.Qtd08 = Trim(dgvNovoEstoque.Rows(wDados).Cells(21).Value)
                            DaoP.Qtd09 = Trim(dgvNovoEstoque.Rows(wDados).Cells(22).Value)
                            DaoP.Qtd10 = Trim(dgvNovoEstoque.Rows(wDados).Cells(23).Value)
                            DaoP.Usuario = Login.UsernameTextBox.Text
                            DaoP.estatus = "A"
                            DaoP.Entrega = "/"
                            ' Cost is sent as 0, and both reference fields take the value in
                            ' position 27.
                            DaoP.Custo = 0
                            DaoP.referencia = cBarras
                            DaoP.RefFor = cBarras
                        End With

                        ' If PesqProd2 finds the barcode, the existing record is updated with
                        ' AtuaBalanco. Otherwise GraProUni creates one, but only when Pesqui finds
                        ' the product. A barcode found by neither is skipped without notice.
                        Dim w2 As SqlClient.SqlDataReader = DaoP.PesqProd2(Trim(dgvNovoEstoque.Rows(wDados).Cells(0).Value))
                        If w2.Read Then
                            DaoP.AtuaBalanco()
                        Else
                            Dim w3 As SqlClient.SqlDataReader = DaoP.Pesqui(Trim(dgvNovoEstoque.Rows(wDados).Cells(0).Value))

                            If w3.Read Then
                                DaoP.GraProUni()
                            End If

                        End If
                        ' dgv2 is reloaded after every written row, so its query runs once for
                        ' each product written.
                        CarregaGrid2()
                    End If

                    wDados = wDados + 1
                End While
                ' Turns labels formatted as "1.234,56" into "1234.56" by removing the thousands
                ' dots first and then turning the decimal comma into a dot. In the reverse order
                ' the comma would become a dot that the removal step then deletes, multiplying the
                ' value by 100.
                lblVendas.Text = Replace(lblVendas.Text, ".", "")
                lblCusto.Text = Replace(lblCusto.Text, ".", "")
                lblVendas.Text = Replace(lblVendas.Text, ",", ".")
                lblCusto.Text = Replace(lblCusto.Text, ",", ".")

                ' Writes one history row with the totals shown on screen: stock, counted, sale
                ' value and cost value, with Situacao "D", Sequencia 0 and Diferenca 0.
                Dim BalH As New ClnBalanco
                With BalH

                    .Data = dtpData.Text

                    .Sequencia = 0
                    .Estoque = lblEstoque.Text
                    .Lido = lblBalanco.Text
                    .Usuario = Login.UsernameTextBox.Text
                    .Confirmado = Login.UsernameTextBox.Text
                    .Observacao = ""
                    .Responsavel = ""
                    .Realizado = ""
                    .Situacao = "D"
                    .Diferenca = 0
                    .Unidade = Trim(cmbOrigem.Text.Substring(0, 3))
                    .Venda = lblVendas.Text
                    .Custo = lblCusto.Text
                End With
                BalH.GravarHistBal()

                MessageBox.Show("Estoque realizada..", "Atualização", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Declining the prompt shows a cancel message and changes nothing.
                MessageBox.Show("Entrada não realizada..", "CANCELAMENTO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Processes the collection file against the database. It resets the unit's count tables
    ''' through ClnBalanco, writes a one-unit count per line for the product and size, and lists
    ''' unknown codes in txtCodIgnorado. It then reloads the grids and computes the totals and the
    ''' value of the differences.
    ''' </summary>
    Private Sub btnColetar_Click(sender As Object, e As EventArgs) Handles btnColetar.Click
        If Trim(cmbOrigem.Text.Substring(0, 3)).Length > 0 Then

            txtCodIgnorado.Clear()
            txtCodIgnorado.Text = ""

            lblBalanco.Text = 0

            Dim Dao1 As New ClnBalanco

            With Dao1
                ' The unit set here is used by Zerar and Carregar, which run once, in that order,
                ' before any line is written.
                .Unidade = Trim(cmbOrigem.Text.Substring(0, 3))
            End With

            '' Zerar Balanço..
            Dao1.Zerar()
            Dao1.Carregar()

            ' Reads with Encoding.Default. Each pass of the loop below reads one physical line up
            ' to wTotaLer, which is the count of lines over 8 characters taken at load. The two
            ' line up only when every line in the file passed that test.
            Dim sr As New StreamReader(Application.StartupPath & "\Balanco\Balanco.txt", System.Text.Encoding.Default)
            Dim wlanc As String = ""
            Dim wCor As String = ""
            Dim wTam As String = ""
            Dim WORD2 As String

            ' Quantities are Strings holding "0" or "1"; on every path exactly one size slot ends
            ' at 1 for each line.
            Dim wQtd01 As String
            Dim wQtd02 As String
            Dim wQtd03 As String
            Dim wQtd04 As String
            Dim wQtd05 As String
            Dim wQtd06 As String
            Dim wQtd07 As String
            Dim wQtd08 As String
            Dim wQtd09 As String
            Dim wQtd10 As String

            Dim dao As New ClnProduto

            For xConta As Integer = 1 To CInt(wTotaLer)

                WORD2 = sr.ReadLine()
                ' Lines of 11 characters or fewer are still shown in the progress label, but
                ' nothing is written for them.
                If WORD2.Length > 11 Then
                    ' Code, colour and size are trimmed and uppercased before use.
                    wlanc = Trim(WORD2.Substring(0, 8).ToUpper)
                    wCor = Trim(WORD2.Substring(10, 2).ToUpper)
                    wTam = Trim(WORD2.Substring(8, 2).ToUpper)

                    '' nulo
                    wQtd01 = 0
                    wQtd02 = 0
                    wQtd03 = 0
                    wQtd04 = 0
                    wQtd05 = 0
                    wQtd06 = 0
                    wQtd07 = 0
                    wQtd08 = 0
                    wQtd09 = 0
                    wQtd10 = 0

                    ' When the auxiliary lookup on the whole line finds a row, the code is
                    ' replaced and the count goes to size 01. wTam keeps the parsed size, which is
                    ' what the ignored-codes list shows.
                    Dim Dr As SqlClient.SqlDataReader = dao.PesqAuxBarras(WORD2)

                    If Dr.Read Then
                        Try
                            wlanc = Trim(Dr("barras"))

                        Catch ex As Exception

                        End Try

                        wQtd01 = 1
                    Else

                        ' A size from 01 to 10 sets the matching slot. Example: a line whose
                        ' characters 8 and 9 are "07" sets wQtd07 to 1.
                        If Trim(WORD2.Substring(8, 2)).ToUpper = "01" Then wQtd01 = 1
                        If Trim(WORD2.Substring(8, 2)).ToUpper = "02" Then wQtd02 = 1
                        If Trim(WORD2.Substring(8, 2)).ToUpper = "03" Then wQtd03 = 1
                        If Trim(WORD2.Substring(8, 2)).ToUpper = "04" Then wQtd04 = 1
                        If Trim(WORD2.Substring(8, 2)).ToUpper = "05" Then wQtd05 = 1
                        If Trim(WORD2.Substring(8, 2)).ToUpper = "06" Then wQtd06 = 1
                        If Trim(WORD2.Substring(8, 2)).ToUpper = "07" Then wQtd07 = 1
                        If Trim(WORD2.Substring(8, 2)).ToUpper = "08" Then wQtd08 = 1
                        If Trim(WORD2.Substring(8, 2)).ToUpper = "09" Then wQtd09 = 1
                        If Trim(WORD2.Substring(8, 2)).ToUpper = "10" Then wQtd10 = 1
                        ' Any other size text is counted as size 01, and wTam is rewritten to
                        ' "01".
                        If Trim(WORD2.Substring(8, 2)).ToUpper <> "01" And
                           Trim(WORD2.Substring(8, 2)).ToUpper <> "02" And
                           Trim(WORD2.Substring(8, 2)).ToUpper <> "03" And
                           Trim(WORD2.Substring(8, 2)).ToUpper <> "04" And
                           Trim(WORD2.Substring(8, 2)).ToUpper <> "05" And
                           Trim(WORD2.Substring(8, 2)).ToUpper <> "06" And
                           Trim(WORD2.Substring(8, 2)).ToUpper <> "07" And
                           Trim(WORD2.Substring(8, 2)).ToUpper <> "08" And
                           Trim(WORD2.Substring(8, 2)).ToUpper <> "09" And
                           Trim(WORD2.Substring(8, 2)).ToUpper <> "10" Then

                            wQtd01 = 1
                            wTam = "01"

                        End If
                    End If

                    ' The same Dao1 fields are overwritten for every line. Cor and referencia are
                    ' set only when PesqProd finds the product, and that is also the only case in
                    ' which anything is written.
                    With Dao1
                        .codigoBar = wlanc
                        .DigCor = wCor
                        .Unidade = Trim(cmbOrigem.Text.Substring(0, 3))
                        .Qtd01 = wQtd01
                        .Qtd02 = wQtd02
                        .Qtd03 = wQtd03
                        .Qtd04 = wQtd04
                        .Qtd05 = wQtd05
                        .Qtd06 = wQtd06
                        .Qtd07 = wQtd07
                        .Qtd08 = wQtd08
                        .Qtd09 = wQtd09
                        .Qtd10 = wQtd10

                    End With

                    ' PesqProd decides whether the code is a known product. Unknown codes are
                    ' appended to txtCodIgnorado as code, size and colour, and nothing is written
                    ' for them.
                    Dim Dr1 As SqlClient.SqlDataReader = Dao1.PesqProd(wlanc)

                    If Dr1.Read Then
                        With Dao1
                            .Cor = Dr1("cor")
                            .referencia = Dr1("reffor")
                        End With

                        ' PesqProd2 chooses between updating an existing count row with
                        ' AtualizarBal and creating one with GravarBal.
                        Dim Dr2 As SqlClient.SqlDataReader = Dao1.PesqProd2(wlanc)

                        If Dr2.Read Then
                            Dao1.AtualizarBal()
                            ' The eleven-pass loop only repaints the status label and dgv.
                            For wProc = 0 To 10
                                Label6.Refresh()
                                Label6.Text = "Atualizando..."
                                dgv.Refresh()

                            Next
                        Else

                            Dao1.GravarBal()
                            For wProc = 0 To 10
                                Label6.Refresh()
                                Label6.Text = "Gravando..."
                                dgv.Refresh()

                            Next
                        End If
                        ' Forces a full garbage collection after every written line, then reloads
                        ' dgv so that it shows the database state after each write.
                        System.GC.Collect()
                        System.GC.WaitForPendingFinalizers()
                        System.GC.Collect()
                        CarregaGrid()
                        Label6.Text = "Coletando..."

                    Else
                        txtCodIgnorado.Text = txtCodIgnorado.Text & wlanc & wTam & wCor & vbNewLine

                    End If

                End If

                ''Barra Progresso
                lblBalanco.Text = xConta

                ' During the loop lblBalanco serves as a progress counter; it is recomputed as the
                ' counted total after the loop.
                lblBalanco.Refresh()

                Console.WriteLine(WORD2)
                ' A line starting with "FIM" ends the loop. xConta is set to 16000, and the For
                ' step makes it 16001, which exits when wTotaLer is 16000 or less. With a larger
                ' bound the loop carries on.
                If WORD2.Length >= 3 Then
                    If WORD2.Substring(0, 3).ToUpper = "FIM" Then
                        xConta = 16000
                    End If

                End If
            Next

            ' Only repaints the status label, eleven times, before the grids reload.
            For cont1 = 0 To 10
                Label6.Refresh()
                Label6.Text = "Histórico..."
                dgv.Refresh()
            Next

            ' Reloads the four grids from the database so that the totals below reflect what was
            ' just written.
            CarregaGrid()
            CarregaGrid2()
            CarregaGrid3()
            CarregaGrid4()

            wDados = 0
            lblEstoque.Text = 0
            lblBalanco.Text = 0
            ' Sums dgv positions 2 (stock) and 3 (counted) into the labels. A cell that isn't
            ' numeric makes CDbl throw and is left out of that total.
            While wDados <= dgv.RowCount - 1

                Try
                    lblEstoque.Text = CDbl(lblEstoque.Text) + CDbl(CStr(dgv.Rows(wDados).Cells(2).Value))
                Catch Exp As Exception
                End Try

                Try
                    lblBalanco.Text = CDbl(lblBalanco.Text) + CDbl(CStr(dgv.Rows(wDados).Cells(3).Value))
                Catch exs As Exception
                End Try
                wDados = wDados + 1
            End While

            ' The two label Strings are converted to numbers for the subtraction; for example,
            ' counted 120 and stock 100 give 20.
            lblDif.Text = lblBalanco.Text - lblEstoque.Text

            wTot = 0
            wTotp = 0
            wTotCus = 0

            wDados = 0
            ' Values each dgv3 row with a non-zero position 3 at the product's sale price and cost
            ' from Pesqui; products that Pesqui can't find add nothing. Example: position 1 = 5,
            ' position 2 = 3, sale 10 and cost 6 add -20 to wTot and -12 to wTotCus.
            While wDados <= dgv3.RowCount - 1

                If dgv3.Rows(wDados).Cells(3).Value <> 0 Then

                    Dim DescriP As String = "Produto não Localizado"
                    Dim CustoP As String = 0.0
                    Dim VendaP As String = 0.0
                    Dim DaoP As New ClnProduto
                    Dim DRP As SqlClient.SqlDataReader = DaoP.Pesqui(dgv3.Rows(wDados).Cells(0).Value)

                    If DRP.Read Then
                        DescriP = DRP("descricao")
                        VendaP = DRP("venda")
                        CustoP = DRP("custo")

                        wTotp = wTotp + (dgv3.Rows(wDados).Cells(2).Value - dgv3.Rows(wDados).Cells(1).Value)

                        wTot = wTot + ((dgv3.Rows(wDados).Cells(2).Value - dgv3.Rows(wDados).Cells(1).Value) * VendaP)
                        wTotCus = wTotCus + ((dgv3.Rows(wDados).Cells(2).Value - dgv3.Rows(wDados).Cells(1).Value) * CustoP)
                        ' The format uses the current culture's separators. btnConfirma later
                        ' strips dots and swaps commas on these labels before saving them.
                        lblVendas.Text = Format(CDbl(wTot), "#,###,##0.00")
                        lblCusto.Text = Format(CDbl(wTotCus), "#,###,##0.00")
                        lblVendas.Refresh()
                        lblCusto.Refresh()

                    End If

                End If

                ' Shows progress as wDados divided by the last row index; with 5 rows, row 2 shows
                ' 2/4 × 100 = 50.00%. A full garbage collection also runs eleven times for each
                ' dgv3 row.
                For wProc = 0 To 10
                    Label6.Refresh()
                    Label6.Text = "Histórico..." & Format(((wDados / (dgv3.RowCount - 1)) * 100), "##,##0.00") & "%"
                    dgv.Refresh()
                    System.GC.Collect()
                    System.GC.WaitForPendingFinalizers()
                    System.GC.Collect()

                Next

                wDados = wDados + 1
            End While

            ' The reader stays open until this point, after all the totals have been computed.
            sr.Close()

            MessageBox.Show("Processo Concluido..")

            btnSair.Focus()

        Else
            MessageBox.Show("Deve ser informado uma Unidade..", "* * ATENÇÃO * *")
        End If
    End Sub

    ''' <summary>
    ''' Yes prints straight to the printer in the default settings; No opens the preview instead.
    ''' Either way a new PrintDocument replaces the previous one, and the WithEvents handlers bind
    ''' to it.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimir.Click
        wTot = 0
        wTotp = 0
        Dim w As Integer = MessageBox.Show("Deseja Realizar a Impressão? ", "Emissão de Resumo de Balanço", MessageBoxButtons.YesNo)
        If w = DialogResult.Yes Then

            wDados = 0

            paginaAtual = 1
            m_PrintDocument = New PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False

            m_PrintDocument.Print()

        Else

            wDados = 0

            paginaAtual = 1
            m_PrintDocument = New PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument

            PrintPreviewDialog1.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Runs at the start of every print run, including when the preview dialog prints what it
    ''' showed. Without this reset the cursor would already be past the last row after the preview,
    ''' and the printed copy would contain no rows.
    ''' </summary>
    Private Sub m_PrintDocument_BeginPrint(sender As Object, e As PrintEventArgs) Handles m_PrintDocument.BeginPrint
        wDados = 0
        paginaAtual = 1
        wTot = 0
        wTotp = 0
    End Sub

    ''' <summary>
    ''' Draws one page of the per-family summary from dgv: the header, as many rows as fit, a TOTAL
    ''' line, the frame, the declaration text, the logo and the footer. wDados keeps its value
    ''' between calls, so the next page starts where this one stopped.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage

        Dim pnlLinha As Pen ' Cria as Linhas para contruir a Tabela

        Dim fntFonte1 As Font ''Dados
        Dim fntFonte2 As Font ''Dados
        Dim fntime2 As Font
        Dim fntTitulo As Font ''Titulo da Empresa
        Dim fntDados As Font

        Dim linhasMaximas As Single = 0

        Dim linhasProcessadas As Integer = 0

        Dim topoLinha As Single = 0

        Dim esquerdaMargem As Single = e.MarginBounds.Left

        Dim topoMargem As Single = e.MarginBounds.Top + 20

        Dim direitaMargem As Single = e.MarginBounds.Right - 10

        Dim baixoMargem As Single = e.MarginBounds.Bottom - 10


        ''*** Define quantidade de linhas máximas na página
        pnlLinha = New Pen(Color.Black, 1)
        ' Fonts and the pen are created anew for every page.
        fntFonte1 = New Font("Arial", 9, FontStyle.Bold)
        fntime2 = New Font("Verdana", 15, FontStyle.Bold)
        fntTitulo = New Font("Arial", 12, FontStyle.Bold)
        fntFonte2 = New Font("Arial", 8)
        fntDados = New Font("Arial", 8)
        linhasProcessadas = 0

        Dim IDaux As Integer = 0
        Dim wTotQtd As Integer = 0
        ' Both counters start at zero on each page, so the TOTAL line covers only the rows printed
        ' on that page. wTotLido accumulates column 3, the read quantity.
        Dim wTotLido As Integer = 0

        ' Header items use fixed y positions from 25 to 120 in page units, while rows are placed
        ' from the top margin plus 20.
        e.Graphics.DrawString("* RELATÓRIO DE BALANCO *", fntTitulo, System.Drawing.Brushes.Black, esquerdaMargem + 100, 30, New StringFormat)
        e.Graphics.DrawString("Usuario.:", fntFonte2, System.Drawing.Brushes.Blue, esquerdaMargem + 460, 25, New StringFormat)
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, fntFonte2, System.Drawing.Brushes.Blue, esquerdaMargem + 520, 25, New StringFormat)

        e.Graphics.DrawString("Impressão:", fntFonte2, System.Drawing.Brushes.Brown, esquerdaMargem + 460, 45, New StringFormat)
        e.Graphics.DrawString(Now(), fntFonte2, System.Drawing.Brushes.Brown, esquerdaMargem + 520, 45, New StringFormat)

        e.Graphics.DrawLine(pnlLinha, esquerdaMargem, 100, direitaMargem, 100)
        e.Graphics.DrawString(dtpData.Text, fntFonte1, Brushes.Black, esquerdaMargem, 75, New StringFormat)
        e.Graphics.DrawString(cmbOrigem.Text, fntFonte1, Brushes.Black, esquerdaMargem + 100, 75, New StringFormat)

        e.Graphics.DrawString("FAMILIA", fntFonte1, Brushes.Black, esquerdaMargem + 30, 105, New StringFormat)
        e.Graphics.DrawString("ESTOQUE", fntFonte1, Brushes.Black, esquerdaMargem + 260, 105, New StringFormat)
        e.Graphics.DrawString("BALANÇO", fntFonte1, Brushes.Black, esquerdaMargem + 380, 105, New StringFormat)
        e.Graphics.DrawString("DIFERENÇA", fntFonte1, Brushes.Black, esquerdaMargem + 500, 105, New StringFormat)
        e.Graphics.DrawLine(pnlLinha, esquerdaMargem, 120, direitaMargem, 120)
        topoLinha = 100

        ' Rows that fit are the margin height divided by the line height, less 4. With a margin
        ' box 900 units high and a line of about 13 units that is about 65. Each grid row uses two
        ' steps, one for the text and one for the separator, so a page holds about 32 rows.
        linhasMaximas = e.MarginBounds.Height / fntDados.GetHeight(e.Graphics) - 4

        ' Starts at 1 so that the first row sits one line below the top-margin offset.
        linhasProcessadas = linhasProcessadas + 1

        While linhasProcessadas < linhasMaximas And wDados <= dgv.RowCount - 1

            IDaux = 0
            topoLinha = topoMargem + linhasProcessadas * fntDados.GetHeight(e.Graphics)

            e.Graphics.DrawString(dgv.Rows(wDados).Cells(0).Value, fntFonte2, Brushes.Black, esquerdaMargem + 10, topoLinha, New StringFormat) ''codigo
            e.Graphics.DrawString(dgv.Rows(wDados).Cells(1).Value, fntFonte2, Brushes.Black, esquerdaMargem + 30, topoLinha, New StringFormat) ''descricao
            ' If formatting or adding a cell throws, "*" is drawn in that column and the cell adds
            ' nothing to the page total.
            Try
                e.Graphics.DrawString(Format(dgv.Rows(wDados).Cells(2).Value, "#,###,##0"), fntFonte2, Brushes.Black, esquerdaMargem + 280, topoLinha, New StringFormat) ''Estoque
                wTotQtd = wTotQtd + dgv.Rows(wDados).Cells(2).Value
            Catch ex As Exception
                e.Graphics.DrawString("*", fntFonte2, Brushes.Black, esquerdaMargem + 280, topoLinha, New StringFormat) ''Estoque
            End Try
            Try
                e.Graphics.DrawString(Format(dgv.Rows(wDados).Cells(3).Value, "#,###,##0"), fntFonte2, Brushes.Black, esquerdaMargem + 400, topoLinha, New StringFormat) ''Lido
                wTotLido = wTotLido + dgv.Rows(wDados).Cells(3).Value
            Catch ex As Exception
                e.Graphics.DrawString("*", fntFonte2, Brushes.Black, esquerdaMargem + 400, topoLinha, New StringFormat) ''Lido
            End Try

            Try
                ' The difference is counted minus stock; for example, stock 10 and counted 7 print
                ' -3.
                e.Graphics.DrawString(Format((dgv.Rows(wDados).Cells(3).Value - dgv.Rows(wDados).Cells(2).Value), "#,###,##0"), fntFonte2, Brushes.Black, esquerdaMargem + 520, topoLinha, New StringFormat) ''Dif.
            Catch ex As Exception
                e.Graphics.DrawString("*", fntFonte2, Brushes.Black, esquerdaMargem + 520, topoLinha, New StringFormat) ''Dif.
            End Try
            linhasProcessadas = linhasProcessadas + 1
            ' A separator is drawn one line below each row and the counter advances again, so each
            ' row costs two line steps.
            topoLinha = topoMargem + linhasProcessadas * fntFonte2.GetHeight(e.Graphics)

            e.Graphics.DrawLine(pnlLinha, esquerdaMargem, topoLinha, direitaMargem, topoLinha)
            linhasProcessadas = linhasProcessadas + 1

            wDados = wDados + 1
        End While

        ' Drawn on every page, one line below the last separator.
        topoLinha = topoMargem + linhasProcessadas * fntFonte2.GetHeight(e.Graphics)
        e.Graphics.DrawString("TOTAL", fntFonte1, Brushes.Black, esquerdaMargem + 30, topoLinha, New StringFormat)
        e.Graphics.DrawString(wTotQtd, fntFonte1, Brushes.Black, esquerdaMargem + 280, topoLinha, New StringFormat)
        e.Graphics.DrawString(wTotLido, fntFonte1, Brushes.Black, esquerdaMargem + 400, topoLinha, New StringFormat)
        e.Graphics.DrawString(wTotLido - wTotQtd, fntFonte1, Brushes.Black, esquerdaMargem + 520, topoLinha, New StringFormat)

        linhasProcessadas = linhasProcessadas + 2
        topoLinha = topoMargem + linhasProcessadas * fntFonte2.GetHeight(e.Graphics)

        ''desenha o Box de Resumo..

        e.Graphics.DrawLine(pnlLinha, esquerdaMargem, topoLinha, direitaMargem, topoLinha) '' linha Inferior
        e.Graphics.DrawLine(pnlLinha, esquerdaMargem, 100, esquerdaMargem, topoLinha) '' linha esquerda
        e.Graphics.DrawLine(pnlLinha, direitaMargem, 100, direitaMargem, topoLinha) '' linha direita

        ' The vertical dividers use absolute x positions (350, 460 and 570) rather than offsets
        ' from the left margin, so they do not move with the margins.
        e.Graphics.DrawLine(pnlLinha, 350, 100, 350, topoLinha) '' linha divisoria 1

        e.Graphics.DrawLine(pnlLinha, 460, 100, 460, topoLinha) '' linha divisoria 2
        e.Graphics.DrawLine(pnlLinha, 570, 100, 570, topoLinha) '' linha divisoria 3

        linhasProcessadas = linhasProcessadas + 1

        topoLinha = topoMargem + linhasProcessadas * fntFonte2.GetHeight(e.Graphics)
        ' The declaration text is repeated on every page, below the frame.
        e.Graphics.DrawString(" Eu___________________________________ na função de _______________ acompanhei o processo de balanço", fntFonte2, Brushes.Black, esquerdaMargem + 10, topoLinha, New StringFormat)

        linhasProcessadas = linhasProcessadas + 1
        topoLinha = topoMargem + linhasProcessadas * fntFonte2.GetHeight(e.Graphics)
        e.Graphics.DrawString(" ou  inventário  realizado  nesta  unidade, na  data  acima  citado  e  os dados  apresentados  neste  relatório  são", fntFonte2, Brushes.Black, esquerdaMargem + 10, topoLinha, New StringFormat)

        linhasProcessadas = linhasProcessadas + 1
        topoLinha = topoMargem + linhasProcessadas * fntFonte2.GetHeight(e.Graphics)
        e.Graphics.DrawString("verdadeiros. Neste processo de balanço ou inventário, estiveram presentes as seguintes pessoas:", fntFonte2, Brushes.Black, esquerdaMargem + 10, topoLinha, New StringFormat)

        ' The logo is optional, and the Using block disposes the loaded image after drawing it.
        If File.Exists(Application.StartupPath & "\fotos\logo.jpg") Then
            Using logo As Image = Image.FromFile(Application.StartupPath & "\fotos\logo.jpg")
                e.Graphics.DrawImage(logo, 20, 10)
            End Using
        End If
        e.Graphics.DrawLine(pnlLinha, esquerdaMargem, baixoMargem, direitaMargem, baixoMargem)
        ' The footer text sits on the bottom margin line, with the page number at its right end.
        e.Graphics.DrawString("Peltebex Up Soluções em Informática Ltda. - suporte@empresa.example", fntFonte2, Brushes.Black, esquerdaMargem, baixoMargem, New StringFormat)
        linhasProcessadas = linhasProcessadas + fntDados.GetHeight(e.Graphics)
        linhasProcessadas = linhasProcessadas + 1
        e.Graphics.DrawString("Pg : " & paginaAtual, fntFonte2, Brushes.Black, direitaMargem - 50, baixoMargem, New StringFormat)

        paginaAtual = paginaAtual + 1

        ' Another page is requested while the cursor hasn't passed the last dgv row.
        If wDados >= dgv.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If

    End Sub

    ''' <summary>
    ''' Draws one page of the detailed difference list from dgv3, looking up each product's
    ''' description, sale price and cost through ClnProduto.Pesqui. Rows whose position 3 is 0 are
    ''' skipped without using page space. wTot, wTotp and wTotCus run across all pages, while wDifQ
    ''' and wDifV total this page only, for the footer.
    ''' </summary>
    Private Sub m_PrintDocument2_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument2.PrintPage

        Dim pnlLinha As Pen ' Cria as Linhas para contruir a Tabela

        Dim fntFonte1 As Font ''Dados
        Dim fntFonte2 As Font ''Dados
        Dim fntime2 As Font
        Dim fntTitulo As Font ''Titulo da Empresa
        Dim fntDados As Font

        Dim linhasMaximas As Single = 0

        Dim linhasProcessadas As Integer = 0

        Dim topoLinha As Single = 0

        Dim esquerdaMargem As Single = e.MarginBounds.Left

        Dim topoMargem As Single = e.MarginBounds.Top + 10

        Dim direitaMargem As Single = e.MarginBounds.Right - 10

        Dim baixoMargem As Single = e.MarginBounds.Bottom - 10

        ''*** Define quantidade de linhas máximas na página
        pnlLinha = New Pen(Color.Black, 1)
        fntFonte1 = New Font("Arial", 9, FontStyle.Bold)
        fntime2 = New Font("Verdana", 15, FontStyle.Bold)
        fntTitulo = New Font("Arial", 12, FontStyle.Bold)
        fntFonte2 = New Font("Arial", 8)
        fntDados = New Font("Arial", 8)
        linhasProcessadas = 0

        Dim IDaux As Integer = 0
        Dim wDifQ As Integer = 0
        Dim wDifV As String = 0

        e.Graphics.DrawString("Relatório de Balanço Detalhado", fntTitulo, System.Drawing.Brushes.Black, esquerdaMargem + 80, 35, New StringFormat)

        e.Graphics.DrawString("Usuario.:", fntFonte2, System.Drawing.Brushes.Blue, esquerdaMargem + 460, 25, New StringFormat)
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, fntFonte2, System.Drawing.Brushes.Blue, esquerdaMargem + 520, 25, New StringFormat)

        e.Graphics.DrawString("Impressão:", fntFonte2, System.Drawing.Brushes.Brown, esquerdaMargem + 460, 45, New StringFormat)
        e.Graphics.DrawString(Now(), fntFonte2, System.Drawing.Brushes.Brown, esquerdaMargem + 520, 45, New StringFormat)

        e.Graphics.DrawLine(pnlLinha, esquerdaMargem, 110, direitaMargem, 110)
        e.Graphics.DrawString(dtpData.Text, fntFonte2, Brushes.Black, esquerdaMargem, 75, New StringFormat)
        e.Graphics.DrawString(cmbOrigem.Text, fntFonte2, Brushes.Black, esquerdaMargem + 100, 75, New StringFormat)
        e.Graphics.DrawString("Barras", fntFonte2, Brushes.Black, esquerdaMargem + 10, 95, New StringFormat)
        e.Graphics.DrawString("Descrição do Produto", fntFonte2, Brushes.Black, esquerdaMargem + 70, 95, New StringFormat)
        e.Graphics.DrawString("Estoque", fntFonte2, Brushes.Black, esquerdaMargem + 340, 95, New StringFormat)
        e.Graphics.DrawString("Lido", fntFonte2, Brushes.Black, esquerdaMargem + 420, 95, New StringFormat)
        e.Graphics.DrawString("Dif.", fntFonte2, Brushes.Black, esquerdaMargem + 470, 95, New StringFormat)

        topoLinha = 130

        ' Same line limit as the summary page: margin height over line height, less 4, with two
        ' steps per printed row.
        linhasMaximas = e.MarginBounds.Height / fntFonte2.GetHeight(e.Graphics) - 4

        linhasProcessadas = linhasProcessadas + 1

        While linhasProcessadas < linhasMaximas And wDados <= dgv3.RowCount - 1
            If dgv3.Rows(wDados).Cells(3).Value <> 0 Then

                IDaux = 0
                topoLinha = topoMargem + linhasProcessadas * fntDados.GetHeight(e.Graphics)

                Dim DescriP As String = "Produto não Localizado"
                Dim CustoP As String = 0.0
                Dim VendaP As String = 0.0
                Dim DaoP As New ClnProduto
                ' A product that Pesqui can't find prints as "Produto não Localizado" with prices
                ' of 0, so its value difference is 0.
                Dim DRP As SqlClient.SqlDataReader = DaoP.Pesqui(dgv3.Rows(wDados).Cells(0).Value)

                If DRP.Read Then
                    DescriP = DRP("descricao")
                    VendaP = DRP("venda")
                    CustoP = DRP("custo")
                End If

                ' Descriptions are cut to 30 characters so they stay clear of the stock column.
                If DescriP.Length > 30 Then
                    DescriP = DescriP.Substring(0, 30)
                End If

                e.Graphics.DrawString(dgv3.Rows(wDados).Cells(0).Value, fntFonte2, Brushes.Black, esquerdaMargem + 10, topoLinha, New StringFormat)

                e.Graphics.DrawString(DescriP, fntFonte2, Brushes.Black, esquerdaMargem + 70, topoLinha, New StringFormat)
                e.Graphics.DrawString(dgv3.Rows(wDados).Cells(1).Value, fntFonte2, Brushes.Black, esquerdaMargem + 360, topoLinha, New StringFormat)
                e.Graphics.DrawString(dgv3.Rows(wDados).Cells(2).Value, fntFonte2, Brushes.Black, esquerdaMargem + 420, topoLinha, New StringFormat)

                ' Counted minus stock: position 2 minus position 1.
                e.Graphics.DrawString(dgv3.Rows(wDados).Cells(2).Value - dgv3.Rows(wDados).Cells(1).Value, fntFonte2, Brushes.Black, esquerdaMargem + 470, topoLinha, New StringFormat)

                ' The value difference at sale price, in currency format; for example, a
                ' difference of -2 at 15.00 prints as -30.00 in the local currency.
                e.Graphics.DrawString(FormatCurrency((((dgv3.Rows(wDados).Cells(2).Value - dgv3.Rows(wDados).Cells(1).Value) * VendaP)), 2), fntFonte2, Brushes.Black, esquerdaMargem + 530, topoLinha, New StringFormat) ''Diferença de Venda...

                wTotp = wTotp + (dgv3.Rows(wDados).Cells(2).Value - dgv3.Rows(wDados).Cells(1).Value)
                wTot = wTot + ((dgv3.Rows(wDados).Cells(2).Value - dgv3.Rows(wDados).Cells(1).Value) * VendaP)
                wTotCus = wTotCus + ((dgv3.Rows(wDados).Cells(2).Value - dgv3.Rows(wDados).Cells(1).Value) * CustoP)
                wDifQ = wDifQ + (dgv3.Rows(wDados).Cells(2).Value - dgv3.Rows(wDados).Cells(1).Value)
                wDifV = wDifV + ((dgv3.Rows(wDados).Cells(2).Value - dgv3.Rows(wDados).Cells(1).Value) * VendaP)
                linhasProcessadas = linhasProcessadas + 1
                topoLinha = topoMargem + linhasProcessadas * fntFonte2.GetHeight(e.Graphics)

                e.Graphics.DrawLine(pnlLinha, esquerdaMargem, topoLinha, direitaMargem, topoLinha)

                linhasProcessadas = linhasProcessadas + 1

            End If

            wDados = wDados + 1
        End While

        ''desenha o Box de Resumo..

        MessageBox.Show("Pressione qualquer teclar continuar a impressão", "Spool de Impressão")

        ' The message box just above stops every page until it is dismissed. The frame sides and
        ' the dividers at absolute x 430, 500, 560 and 600 then run from y 110 down to the last
        ' row.
        e.Graphics.DrawLine(pnlLinha, esquerdaMargem, 110, esquerdaMargem, topoLinha) '' linha esquerda
        e.Graphics.DrawLine(pnlLinha, direitaMargem, 110, direitaMargem, topoLinha) '' linha direita

        e.Graphics.DrawLine(pnlLinha, 430, 110, 430, topoLinha) '' linha divisoria 1
        e.Graphics.DrawLine(pnlLinha, 500, 110, 500, topoLinha) '' linha divisoria 2
        e.Graphics.DrawLine(pnlLinha, 560, 110, 560, topoLinha) '' linha divisoria 3
        e.Graphics.DrawLine(pnlLinha, 600, 110, 600, topoLinha) '' linha divisoria 4

        ' Grand totals appear on the page where the cursor reaches the last row index. cbCusto
        ' adds the cost value and sale minus cost; for example, wTot 200 and wTotCus 120 print a
        ' difference of 80.
        If wDados >= dgv3.RowCount - 1 Then

            e.Graphics.DrawString("Valor Venda: " & FormatCurrency(wTot, 2), fntFonte2, Brushes.Black, esquerdaMargem + 440, topoLinha, New StringFormat)
            If cbCusto.Checked = True Then
                e.Graphics.DrawString("Valor Custo: " & FormatCurrency(wTotCus, 2), fntFonte2, Brushes.Black, esquerdaMargem + 270, topoLinha, New StringFormat)
                e.Graphics.DrawString("Dif. $: " & FormatCurrency(wTot - wTotCus, 2), fntFonte2, Brushes.Black, esquerdaMargem + 10, topoLinha, New StringFormat)
            End If

        End If

        If File.Exists(Application.StartupPath & "\fotos\logo.jpg") Then e.Graphics.DrawImage(Image.FromFile(Application.StartupPath & "\fotos\logo.jpg"), 20, 10)
        e.Graphics.DrawLine(pnlLinha, esquerdaMargem, baixoMargem, direitaMargem, baixoMargem)
        ' The footer shows only this page's quantity and value differences.
        e.Graphics.DrawString("Peltebex Up Soluções em Informática Ltda. - Diferenças da Pagina: Qtd..: " & Format(wDifQ, "##,###") & "  Valor: " & Format(CDbl(wDifV), "#,###,###.00"), fntFonte2, Brushes.Black, esquerdaMargem, baixoMargem, New StringFormat)

        linhasProcessadas = linhasProcessadas + fntDados.GetHeight(e.Graphics)
        linhasProcessadas = linhasProcessadas + 1
        e.Graphics.DrawString("Pg : " & paginaAtual, fntFonte2, Brushes.Black, direitaMargem - 50, baixoMargem, New StringFormat)

        paginaAtual = paginaAtual + 1

        If wDados >= dgv3.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If

    End Sub

    ''' <summary>
    ''' Gives the same print-or-preview choice as btnImprimir, but for the detailed dgvDif report.
    ''' wTotCus is reset too because that report prints a cost total.
    ''' </summary>
    Private Sub btnImpDet_Click(sender As System.Object, e As System.EventArgs) Handles btnImpDet.Click
        wTot = 0
        wTotp = 0
        wTotCus = 0

        Dim w As Integer = MessageBox.Show("Deseja Realizar a Impressão? ", "Emissão de Relatório Detalhado", MessageBoxButtons.YesNo)
        If w = DialogResult.Yes Then

            wDados = 0

            paginaAtual = 1
            m_PrintDocument3 = New PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument3.PrinterSettings.DefaultPageSettings.Landscape = False
            m_PrintDocument3.Print()

        Else

            wDados = 0

            paginaAtual = 1
            m_PrintDocument3 = New PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument3.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument3

            PrintPreviewDialog1.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Resets the cursor, the page number and all three running totals at the start of each run, so
    ''' printing after a preview starts again at row 0 with zero totals.
    ''' </summary>
    Private Sub m_PrintDocument3_BeginPrint(sender As Object, e As PrintEventArgs) Handles m_PrintDocument3.BeginPrint
        wDados = 0
        paginaAtual = 1
        wTot = 0
        wTotp = 0
        wTotCus = 0
    End Sub

    ''' <summary>
    ''' Rebuilds dgvNCol straight from the file, keeping each line over 11 characters as code,
    ''' colour and size, without the auxiliary-barcode lookup used at load. The counts in
    ''' dgvNovoEstoque are only redone when the cmbOrigem selection changes afterwards.
    ''' </summary>
    Private Sub btnNovColeta_Click(sender As System.Object, e As System.EventArgs) Handles btnNovColeta.Click

        Dim tb As DataTable = New DataTable()
        Dim tb2 As DataTable = New DataTable()

        tb.Columns.Add("Barras")
        tb.Columns.Add("Cor")
        tb.Columns.Add("Tam")

        tb2.Columns.Add("Barras")


        Dim sr As New StreamReader(Application.StartupPath & "\Balanco\Balanco.txt")
        Dim wCor As String
        Dim WORD2 As String
        Dim wTam As String

        While sr.Peek() <> -1
            WORD2 = sr.ReadLine()
            ' Lines of 11 characters or less are ignored. Size is read from characters 8 to 9 and
            ' colour from 10 to 11.
            If WORD2.Length > 11 Then
                Dim wlanc As String = WORD2.Substring(0, 8)
                wCor = WORD2.Substring(10, 2)
                wTam = WORD2.Substring(8, 2)

                tb.Rows.Add(wlanc, wCor, wTam)

            End If
        End While
        sr.Close()
        dgvNCol.DataSource = tb

    End Sub

    ''' <summary>
    ''' Runs on every change of the selected unit. It reloads dgvNovoEstoque and dgvDif from the
    ''' database and counts each dgvNCol line into the matching product's size column. It then
    ''' totals stock and counted quantities per family into dgv and per barcode into dgvDif,
    ''' updating the summary labels. All of this happens in the grids only; nothing is written to
    ''' the database.
    ''' </summary>
    Private Sub cmbOrigem_TextChanged(sender As System.Object, e As System.EventArgs) Handles cmbOrigem.SelectedIndexChanged
        '' Carrega Grid..

        CarregaGrid5()
        ' Reloading discards any counts that an earlier run added into the grids, so counting
        ' starts from the values the queries return.
        CarregaGrid6()


        '' calculo da Diferença..

        Dim wLinCalc As Integer = 0
        Dim wColCalc As Integer = 0

        While wLinCalc <= dgvNCol.RowCount - 1

            wColCalc = 0
            Dim cont As Integer = 0

            '' coleta Estoque..
            While wColCalc <= dgvNovoEstoque.RowCount - 1

                ' A line matches on barcode (dgvNCol 0 against position 0) and colour (dgvNCol 1
                ' against position 2). Only the first matching product row is counted, and setting
                ' wColCalc past RowCount ends the scan.
                If CStr(dgvNCol.Rows(wLinCalc).Cells(0).Value) = CStr(dgvNovoEstoque.Rows(wColCalc).Cells(0).Value) And CStr(dgvNCol.Rows(wLinCalc).Cells(1).Value) = CStr(dgvNovoEstoque.Rows(wColCalc).Cells(2).Value) Then

                    ' Sizes "01" to "10" add 1 to positions 14 to 23; for example, size "03"
                    ' increments position 16. A matched line with any other size is counted
                    ' nowhere and is not listed as ignored either.
                    If CStr(dgvNCol.Rows(wLinCalc).Cells(2).Value) = "01" Then dgvNovoEstoque.Rows(wColCalc).Cells(14).Value = dgvNovoEstoque.Rows(wColCalc).Cells(14).Value + 1
                    If CStr(dgvNCol.Rows(wLinCalc).Cells(2).Value) = "02" Then dgvNovoEstoque.Rows(wColCalc).Cells(15).Value = dgvNovoEstoque.Rows(wColCalc).Cells(15).Value + 1
                    If CStr(dgvNCol.Rows(wLinCalc).Cells(2).Value) = "03" Then dgvNovoEstoque.Rows(wColCalc).Cells(16).Value = dgvNovoEstoque.Rows(wColCalc).Cells(16).Value + 1
                    If CStr(dgvNCol.Rows(wLinCalc).Cells(2).Value) = "04" Then dgvNovoEstoque.Rows(wColCalc).Cells(17).Value = dgvNovoEstoque.Rows(wColCalc).Cells(17).Value + 1
                    If CStr(dgvNCol.Rows(wLinCalc).Cells(2).Value) = "05" Then dgvNovoEstoque.Rows(wColCalc).Cells(18).Value = dgvNovoEstoque.Rows(wColCalc).Cells(18).Value + 1
                    If CStr(dgvNCol.Rows(wLinCalc).Cells(2).Value) = "06" Then dgvNovoEstoque.Rows(wColCalc).Cells(19).Value = dgvNovoEstoque.Rows(wColCalc).Cells(19).Value + 1
                    If CStr(dgvNCol.Rows(wLinCalc).Cells(2).Value) = "07" Then dgvNovoEstoque.Rows(wColCalc).Cells(20).Value = dgvNovoEstoque.Rows(wColCalc).Cells(20).Value + 1
                    If CStr(dgvNCol.Rows(wLinCalc).Cells(2).Value) = "08" Then dgvNovoEstoque.Rows(wColCalc).Cells(21).Value = dgvNovoEstoque.Rows(wColCalc).Cells(21).Value + 1
                    If CStr(dgvNCol.Rows(wLinCalc).Cells(2).Value) = "09" Then dgvNovoEstoque.Rows(wColCalc).Cells(22).Value = dgvNovoEstoque.Rows(wColCalc).Cells(22).Value + 1
                    If CStr(dgvNCol.Rows(wLinCalc).Cells(2).Value) = "10" Then dgvNovoEstoque.Rows(wColCalc).Cells(23).Value = dgvNovoEstoque.Rows(wColCalc).Cells(23).Value + 1
                    cont = 1
                    wColCalc = dgvNovoEstoque.RowCount + 1
                End If

                wColCalc = wColCalc + 1
            End While

            If cont = 0 Then
                ' Unmatched lines are appended as barcode, size and colour. The box is not cleared
                ' here, so each later selection appends its list again.
                txtCodIgnorado.Text = txtCodIgnorado.Text & CStr(dgvNCol.Rows(wLinCalc).Cells(0).Value) & CStr(dgvNCol.Rows(wLinCalc).Cells(2).Value) & CStr(dgvNCol.Rows(wLinCalc).Cells(1).Value) & vbNewLine

            End If

            wLinCalc = wLinCalc + 1
            ' Shows how many file lines have been processed so far.
            Label9.Text = "Coletados.." & wLinCalc
            Label9.Refresh()
        End While


        '' Calcular Total Balancado e Colun Totais...

        Dim wColsP As Integer = 0
        Dim wLinP As Integer = 0
        ' The labels restart at 0 because the additions below treat their text as numbers.
        lblEstoque.Text = 0
        lblBalanco.Text = 0
        lblDif.Text = 0
        lblCusto.Text = 0
        lblVendas.Text = 0

        For Each linha As DataGridViewRow In dgv.Rows
            ' Family totals in dgv are zeroed before accumulating, so each selection computes them
            ' from dgvNovoEstoque rather than taking them from the query.
            linha.Cells(2).Value = 0 : linha.Cells(3).Value = 0
        Next

        '' Coleta Dados NOVO BALANCO..
        While wLinP <= dgvNovoEstoque.RowCount - 1
            wColsP = 0
            While wColsP <= dgv.RowCount - 1
                ' Each product row adds to the first dgv row whose position 0 equals the product's
                ' position 3; stock is positions 4 to 13 and counted is 14 to 23. A product with
                ' no matching family row adds to no label.
                If CStr(dgvNovoEstoque.Rows(wLinP).Cells(3).Value) = CStr(dgv.Rows(wColsP).Cells(0).Value) Then
                    dgv.Rows(wColsP).Cells(2).Value = dgv.Rows(wColsP).Cells(2).Value + (dgvNovoEstoque.Rows(wLinP).Cells(4).Value + dgvNovoEstoque.Rows(wLinP).Cells(5).Value + dgvNovoEstoque.Rows(wLinP).Cells(6).Value + dgvNovoEstoque.Rows(wLinP).Cells(7).Value + dgvNovoEstoque.Rows(wLinP).Cells(8).Value + dgvNovoEstoque.Rows(wLinP).Cells(9).Value + dgvNovoEstoque.Rows(wLinP).Cells(10).Value + dgvNovoEstoque.Rows(wLinP).Cells(11).Value + dgvNovoEstoque.Rows(wLinP).Cells(12).Value + dgvNovoEstoque.Rows(wLinP).Cells(13).Value)
                    dgv.Rows(wColsP).Cells(3).Value = dgv.Rows(wColsP).Cells(3).Value + (dgvNovoEstoque.Rows(wLinP).Cells(14).Value + dgvNovoEstoque.Rows(wLinP).Cells(15).Value + dgvNovoEstoque.Rows(wLinP).Cells(16).Value + dgvNovoEstoque.Rows(wLinP).Cells(17).Value + dgvNovoEstoque.Rows(wLinP).Cells(18).Value + dgvNovoEstoque.Rows(wLinP).Cells(19).Value + dgvNovoEstoque.Rows(wLinP).Cells(20).Value + dgvNovoEstoque.Rows(wLinP).Cells(21).Value + dgvNovoEstoque.Rows(wLinP).Cells(22).Value + dgvNovoEstoque.Rows(wLinP).Cells(23).Value)

                    ' A String label plus a number is added numerically through Visual Basic's
                    ' conversion, so the label itself serves as the running total.
                    lblEstoque.Text = lblEstoque.Text + (dgvNovoEstoque.Rows(wLinP).Cells(4).Value + dgvNovoEstoque.Rows(wLinP).Cells(5).Value + dgvNovoEstoque.Rows(wLinP).Cells(6).Value + dgvNovoEstoque.Rows(wLinP).Cells(7).Value + dgvNovoEstoque.Rows(wLinP).Cells(8).Value + dgvNovoEstoque.Rows(wLinP).Cells(9).Value + dgvNovoEstoque.Rows(wLinP).Cells(10).Value + dgvNovoEstoque.Rows(wLinP).Cells(11).Value + dgvNovoEstoque.Rows(wLinP).Cells(12).Value + dgvNovoEstoque.Rows(wLinP).Cells(13).Value)
                    lblBalanco.Text = lblBalanco.Text + (dgvNovoEstoque.Rows(wLinP).Cells(14).Value + dgvNovoEstoque.Rows(wLinP).Cells(15).Value + dgvNovoEstoque.Rows(wLinP).Cells(16).Value + dgvNovoEstoque.Rows(wLinP).Cells(17).Value + dgvNovoEstoque.Rows(wLinP).Cells(18).Value + dgvNovoEstoque.Rows(wLinP).Cells(19).Value + dgvNovoEstoque.Rows(wLinP).Cells(20).Value + dgvNovoEstoque.Rows(wLinP).Cells(21).Value + dgvNovoEstoque.Rows(wLinP).Cells(22).Value + dgvNovoEstoque.Rows(wLinP).Cells(23).Value)

                    ' Sale value of the difference: (counted minus stock) × position 26. Example:
                    ' stock 5, counted 3 and sale price 10 give -20. The cost line uses position
                    ' 25 the same way.
                    lblVendas.Text = lblVendas.Text + (((dgvNovoEstoque.Rows(wLinP).Cells(14).Value + dgvNovoEstoque.Rows(wLinP).Cells(15).Value + dgvNovoEstoque.Rows(wLinP).Cells(16).Value + dgvNovoEstoque.Rows(wLinP).Cells(17).Value + dgvNovoEstoque.Rows(wLinP).Cells(18).Value + dgvNovoEstoque.Rows(wLinP).Cells(19).Value + dgvNovoEstoque.Rows(wLinP).Cells(20).Value + dgvNovoEstoque.Rows(wLinP).Cells(21).Value + dgvNovoEstoque.Rows(wLinP).Cells(22).Value + dgvNovoEstoque.Rows(wLinP).Cells(23).Value) - (dgvNovoEstoque.Rows(wLinP).Cells(4).Value + dgvNovoEstoque.Rows(wLinP).Cells(5).Value + dgvNovoEstoque.Rows(wLinP).Cells(6).Value + dgvNovoEstoque.Rows(wLinP).Cells(7).Value + dgvNovoEstoque.Rows(wLinP).Cells(8).Value + dgvNovoEstoque.Rows(wLinP).Cells(9).Value + dgvNovoEstoque.Rows(wLinP).Cells(10).Value + dgvNovoEstoque.Rows(wLinP).Cells(11).Value + dgvNovoEstoque.Rows(wLinP).Cells(12).Value + dgvNovoEstoque.Rows(wLinP).Cells(13).Value)) * dgvNovoEstoque.Rows(wLinP).Cells(26).Value)
                    lblCusto.Text = lblCusto.Text + (((dgvNovoEstoque.Rows(wLinP).Cells(14).Value + dgvNovoEstoque.Rows(wLinP).Cells(15).Value + dgvNovoEstoque.Rows(wLinP).Cells(16).Value + dgvNovoEstoque.Rows(wLinP).Cells(17).Value + dgvNovoEstoque.Rows(wLinP).Cells(18).Value + dgvNovoEstoque.Rows(wLinP).Cells(19).Value + dgvNovoEstoque.Rows(wLinP).Cells(20).Value + dgvNovoEstoque.Rows(wLinP).Cells(21).Value + dgvNovoEstoque.Rows(wLinP).Cells(22).Value + dgvNovoEstoque.Rows(wLinP).Cells(23).Value) - (dgvNovoEstoque.Rows(wLinP).Cells(4).Value + dgvNovoEstoque.Rows(wLinP).Cells(5).Value + dgvNovoEstoque.Rows(wLinP).Cells(6).Value + dgvNovoEstoque.Rows(wLinP).Cells(7).Value + dgvNovoEstoque.Rows(wLinP).Cells(8).Value + dgvNovoEstoque.Rows(wLinP).Cells(9).Value + dgvNovoEstoque.Rows(wLinP).Cells(10).Value + dgvNovoEstoque.Rows(wLinP).Cells(11).Value + dgvNovoEstoque.Rows(wLinP).Cells(12).Value + dgvNovoEstoque.Rows(wLinP).Cells(13).Value)) * dgvNovoEstoque.Rows(wLinP).Cells(25).Value)
                    ' Ends the inner scan after the first match.
                    wColsP = dgv.RowCount + 1
                End If
                wColsP = wColsP + 1
            End While
            ' Recomputed after every product row; the final value is counted minus stock over all
            ' the matched rows.
            lblDif.Text = lblBalanco.Text - lblEstoque.Text

            wLinP = wLinP + 1
            Label10.Text = "Barras Válidos..." & wLinP
            Label10.Refresh()

        End While

        '' para tabela Detalhada

        Label6.Text = "Gerando Relatório Detalhado.."
        Label6.Refresh()

        wLinP = 0
        wColsP = 0
        ' Adds each product row's stock and counted totals onto the dgvDif row with the same
        ' barcode, so several colour rows of one barcode add up. The sums go on top of what
        ' LstDifEstoque returned, because the grid was reloaded at the start of this handler
        ' rather than zeroed.
        While wLinP <= dgvNovoEstoque.RowCount - 1

            wColsP = 0

            While wColsP <= dgvDif.RowCount - 1
                If CStr(dgvNovoEstoque.Rows(wLinP).Cells(0).Value) = CStr(dgvDif.Rows(wColsP).Cells(0).Value) Then
                    dgvDif.Rows(wColsP).Cells(1).Value = dgvDif.Rows(wColsP).Cells(1).Value + (dgvNovoEstoque.Rows(wLinP).Cells(4).Value + dgvNovoEstoque.Rows(wLinP).Cells(5).Value + dgvNovoEstoque.Rows(wLinP).Cells(6).Value + dgvNovoEstoque.Rows(wLinP).Cells(7).Value + dgvNovoEstoque.Rows(wLinP).Cells(8).Value + dgvNovoEstoque.Rows(wLinP).Cells(9).Value + dgvNovoEstoque.Rows(wLinP).Cells(10).Value + dgvNovoEstoque.Rows(wLinP).Cells(11).Value + dgvNovoEstoque.Rows(wLinP).Cells(12).Value + dgvNovoEstoque.Rows(wLinP).Cells(13).Value)
                    dgvDif.Rows(wColsP).Cells(2).Value = dgvDif.Rows(wColsP).Cells(2).Value + (dgvNovoEstoque.Rows(wLinP).Cells(14).Value + dgvNovoEstoque.Rows(wLinP).Cells(15).Value + dgvNovoEstoque.Rows(wLinP).Cells(16).Value + dgvNovoEstoque.Rows(wLinP).Cells(17).Value + dgvNovoEstoque.Rows(wLinP).Cells(18).Value + dgvNovoEstoque.Rows(wLinP).Cells(19).Value + dgvNovoEstoque.Rows(wLinP).Cells(20).Value + dgvNovoEstoque.Rows(wLinP).Cells(21).Value + dgvNovoEstoque.Rows(wLinP).Cells(22).Value + dgvNovoEstoque.Rows(wLinP).Cells(23).Value)

                    wColsP = dgvDif.RowCount + 1
                End If
                wColsP = wColsP + 1
            End While

            wLinP = wLinP + 1
        End While


        Label6.Text = "Relatório Detalhado gerado.."
        Label6.Refresh()


    End Sub

    ''' <summary>
    ''' Draws one page of the detailed difference report from dgvDif, taking the description, cost
    ''' and sale price from the grid instead of querying each product. Only rows whose counted minus
    ''' stock is non-zero are printed. Layout, running totals and pagination otherwise match the
    ''' dgv3 report.
    ''' </summary>
    Private Sub m_PrintDocument3_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument3.PrintPage

        Dim pnlLinha As Pen ' Cria as Linhas para contruir a Tabela

        Dim fntFonte1 As Font ''Dados
        Dim fntFonte2 As Font ''Dados
        Dim fntime2 As Font
        Dim fntTitulo As Font ''Titulo da Empresa
        Dim fntDados As Font

        Dim linhasMaximas As Single = 0

        Dim linhasProcessadas As Integer = 0

        Dim topoLinha As Single = 0

        Dim esquerdaMargem As Single = e.MarginBounds.Left

        Dim topoMargem As Single = e.MarginBounds.Top + 10

        Dim direitaMargem As Single = e.MarginBounds.Right - 10

        Dim baixoMargem As Single = e.MarginBounds.Bottom - 10


        ''*** Define quantidade de linhas máximas na página
        pnlLinha = New Pen(Color.Black, 1)
        fntFonte1 = New Font("Arial", 9, FontStyle.Bold)
        fntime2 = New Font("Verdana", 15, FontStyle.Bold)
        fntTitulo = New Font("Arial", 12, FontStyle.Bold)
        fntFonte2 = New Font("Arial", 8)
        fntDados = New Font("Arial", 8)
        linhasProcessadas = 0

        Dim IDaux As Integer = 0
        Dim wDifQ As Integer = 0
        Dim wDifV As String = 0

        e.Graphics.DrawString("Relatório de Balanço Detalhado", fntTitulo, System.Drawing.Brushes.Black, esquerdaMargem + 80, 35, New StringFormat)

        e.Graphics.DrawString("Usuario.:", fntFonte2, System.Drawing.Brushes.Blue, esquerdaMargem + 460, 25, New StringFormat)
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, fntFonte2, System.Drawing.Brushes.Blue, esquerdaMargem + 520, 25, New StringFormat)

        e.Graphics.DrawString("Impressão:", fntFonte2, System.Drawing.Brushes.Brown, esquerdaMargem + 460, 45, New StringFormat)
        e.Graphics.DrawString(Now(), fntFonte2, System.Drawing.Brushes.Brown, esquerdaMargem + 520, 45, New StringFormat)

        e.Graphics.DrawLine(pnlLinha, esquerdaMargem, 110, direitaMargem, 110)
        e.Graphics.DrawString(dtpData.Text, fntFonte2, Brushes.Black, esquerdaMargem, 75, New StringFormat)
        e.Graphics.DrawString(cmbOrigem.Text, fntFonte2, Brushes.Black, esquerdaMargem + 100, 75, New StringFormat)
        e.Graphics.DrawString("Barras", fntFonte2, Brushes.Black, esquerdaMargem + 10, 95, New StringFormat)
        e.Graphics.DrawString("Descrição do Produto", fntFonte2, Brushes.Black, esquerdaMargem + 70, 95, New StringFormat)
        e.Graphics.DrawString("Estoque", fntFonte2, Brushes.Black, esquerdaMargem + 340, 95, New StringFormat)
        e.Graphics.DrawString("Lido", fntFonte2, Brushes.Black, esquerdaMargem + 420, 95, New StringFormat)
        e.Graphics.DrawString("Dif.", fntFonte2, Brushes.Black, esquerdaMargem + 470, 95, New StringFormat)

        topoLinha = 130

        linhasMaximas = e.MarginBounds.Height / fntFonte2.GetHeight(e.Graphics) - 4

        linhasProcessadas = linhasProcessadas + 1

        While linhasProcessadas < linhasMaximas And wDados <= dgvDif.RowCount - 1
            ' Position 2 minus position 1 is counted minus stock; a balanced row is skipped, but
            ' the cursor still advances past it.
            If dgvDif.Rows(wDados).Cells(2).Value - dgvDif.Rows(wDados).Cells(1).Value <> 0 Then

                IDaux = 0
                topoLinha = topoMargem + linhasProcessadas * fntDados.GetHeight(e.Graphics)

                Dim DescriP As String = Trim(dgvDif.Rows(wDados).Cells(3).Value)
                ' Cost and sale price are held as Strings and converted when they are multiplied.
                Dim CustoP As String = dgvDif.Rows(wDados).Cells(5).Value
                Dim VendaP As String = dgvDif.Rows(wDados).Cells(6).Value

                If DescriP.Length > 30 Then
                    DescriP = DescriP.Substring(0, 30)
                End If

                e.Graphics.DrawString(dgvDif.Rows(wDados).Cells(0).Value, fntFonte2, Brushes.Black, esquerdaMargem + 10, topoLinha, New StringFormat)
                e.Graphics.DrawString(DescriP, fntFonte2, Brushes.Black, esquerdaMargem + 70, topoLinha, New StringFormat)
                e.Graphics.DrawString(dgvDif.Rows(wDados).Cells(1).Value, fntFonte2, Brushes.Black, esquerdaMargem + 360, topoLinha, New StringFormat)
                e.Graphics.DrawString(dgvDif.Rows(wDados).Cells(2).Value, fntFonte2, Brushes.Black, esquerdaMargem + 420, topoLinha, New StringFormat)

                e.Graphics.DrawString(dgvDif.Rows(wDados).Cells(2).Value - dgvDif.Rows(wDados).Cells(1).Value, fntFonte2, Brushes.Black, esquerdaMargem + 470, topoLinha, New StringFormat)

                e.Graphics.DrawString(FormatCurrency((((dgvDif.Rows(wDados).Cells(2).Value - dgvDif.Rows(wDados).Cells(1).Value) * VendaP)), 2), fntFonte2, Brushes.Black, esquerdaMargem + 530, topoLinha, New StringFormat) ''Diferença de Venda...

                ' wTot, wTotp and wTotCus keep adding across pages, while wDifQ and wDifV restart
                ' on every page.
                wTotp = wTotp + (dgvDif.Rows(wDados).Cells(2).Value - dgvDif.Rows(wDados).Cells(1).Value)
                wTot = wTot + ((dgvDif.Rows(wDados).Cells(2).Value - dgvDif.Rows(wDados).Cells(1).Value) * VendaP)
                wTotCus = wTotCus + ((dgvDif.Rows(wDados).Cells(2).Value - dgvDif.Rows(wDados).Cells(1).Value) * CustoP)
                wDifQ = wDifQ + (dgvDif.Rows(wDados).Cells(2).Value - dgvDif.Rows(wDados).Cells(1).Value)
                wDifV = wDifV + ((dgvDif.Rows(wDados).Cells(2).Value - dgvDif.Rows(wDados).Cells(1).Value) * VendaP)
                linhasProcessadas = linhasProcessadas + 1
                topoLinha = topoMargem + linhasProcessadas * fntFonte2.GetHeight(e.Graphics)

                e.Graphics.DrawLine(pnlLinha, esquerdaMargem, topoLinha, direitaMargem, topoLinha)

                linhasProcessadas = linhasProcessadas + 1

            End If

            wDados = wDados + 1
        End While

        ''desenha o Box de Resumo..

        MessageBox.Show("Pressione qualquer teclar continuar a impressão", "Spool de Impressão")

        ' The frame sides and dividers stop at the last printed row's separator; on a page with no
        ' printed rows, topoLinha stays at 130.
        e.Graphics.DrawLine(pnlLinha, esquerdaMargem, 110, esquerdaMargem, topoLinha) '' linha esquerda
        e.Graphics.DrawLine(pnlLinha, direitaMargem, 110, direitaMargem, topoLinha) '' linha direita

        e.Graphics.DrawLine(pnlLinha, 430, 110, 430, topoLinha) '' linha divisoria 1
        e.Graphics.DrawLine(pnlLinha, 500, 110, 500, topoLinha) '' linha divisoria 2
        e.Graphics.DrawLine(pnlLinha, 560, 110, 560, topoLinha) '' linha divisoria 3
        e.Graphics.DrawLine(pnlLinha, 600, 110, 600, topoLinha) '' linha divisoria 4

        ' Grand totals print only on the page where the cursor reaches the end of the rows.
        If wDados >= dgvDif.RowCount Then

            e.Graphics.DrawString("Valor Venda: " & FormatCurrency(wTot, 2), fntFonte2, Brushes.Black, esquerdaMargem + 440, topoLinha, New StringFormat)
            If cbCusto.Checked = True Then
                e.Graphics.DrawString("Valor Custo: " & FormatCurrency(wTotCus, 2), fntFonte2, Brushes.Black, esquerdaMargem + 270, topoLinha, New StringFormat)
                e.Graphics.DrawString("Dif. $: " & FormatCurrency(wTot - wTotCus, 2), fntFonte2, Brushes.Black, esquerdaMargem + 10, topoLinha, New StringFormat)
            End If

        End If

        If File.Exists(Application.StartupPath & "\fotos\logo.jpg") Then
            Using logo As Image = Image.FromFile(Application.StartupPath & "\fotos\logo.jpg")
                e.Graphics.DrawImage(logo, 20, 10)
            End Using
        End If
        e.Graphics.DrawLine(pnlLinha, esquerdaMargem, baixoMargem, direitaMargem, baixoMargem)
        ' Footer with this page's differences; wDifV is a String, converted with CDbl for
        ' formatting.
        e.Graphics.DrawString("Peltebex Up Soluções em Informática Ltda. - Diferenças da Pagina: Qtd..: " & Format(wDifQ, "##,###") & "  Valor: " & Format(CDbl(wDifV), "#,###,###.00"), fntFonte2, Brushes.Black, esquerdaMargem, baixoMargem, New StringFormat)

        linhasProcessadas = linhasProcessadas + fntDados.GetHeight(e.Graphics)
        linhasProcessadas = linhasProcessadas + 1
        e.Graphics.DrawString("Pg : " & paginaAtual, fntFonte2, Brushes.Black, direitaMargem - 50, baixoMargem, New StringFormat)

        paginaAtual = paginaAtual + 1

        ' Stops once the cursor has passed every dgvDif row, which is the same condition that
        ' prints the grand totals above.
        If wDados >= dgvDif.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If

    End Sub

End Class
