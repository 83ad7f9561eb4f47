' Runs a Windows Forms screen for store-to-store stock transfers: pick a date to list the day's
' transfer orders, click an order to see its items, then confirm, reverse or refuse items, or
' print a transfer slip. Data comes from ClnVendas list calls. dgv2 holds the orders, and dgv3 and
' dgv4 hold the items of whichever dgv2 row is current, so every action reads dgv2.CurrentRow
' first. Stock updates run through ClnProduto, one dgv4 row at a time. Opening the form takes a
' module lock through BloqUsuTra, and btnSair_Click releases it. The field wDados is a shared row
' cursor reused by the grid loops and by the print handlers.
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Data.SqlClient

Public Class TransfLoja
    ''' <summary>
    ''' Shared row index. The colouring loops, the confirm and reverse loops and PrintPage all reuse
    ''' it, so PrintPage depends on BeginPrint resetting it before each print run.
    ''' </summary>
    Dim wDados As Integer = 0
    Dim wDados2 As Integer = 0
    Dim paginaAtual As Integer = 1
    Dim wLinhas As Integer = 0
    ''' <summary>
    ''' "B" here means another user already holds the transfer module. It is filled from VerifiEmp
    ''' in TransfLoja_Load and stays "" if that read fails or returns no row.
    ''' </summary>
    Dim wBloqMod As String = ""
    Dim wUsuBloqMod As String = ""
    ''' <summary>
    ''' Declared WithEvents so the BeginPrint and PrintPage handlers below attach to each new
    ''' PrintDocument that btnImprimir_Click assigns here.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument
    Private Sub CarregaGrid2()
        Try
            Dim xCli As ClnVendas
            xCli = New ClnVendas
            ' The date goes to ListaTLoj as dd/MM/yyyy text. Any error in this method clears
            ' the grid and shows a message.
            Me.dgv2.DataSource = xCli.ListaTLoj(Trim(Format(Me.dtpData.Value, "dd/MM/yyyy"))).Tables(0)
            Me.dgv2.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            Me.dgv2.Columns("pedido").Width = 70
            Me.dgv2.Columns("Origem").Width = 200
            Me.dgv2.Columns("Destino").Width = 210
            Me.dgv2.Columns("Data").Width = 70
            Me.dgv2.Columns("Total").Width = 60
            Me.dgv2.Columns("Entrega").Width = 50
            Me.dgv2.Columns("Entrada").Width = 50
            Me.dgv2.Columns("Saida").Width = 50
            Me.dgv2.Columns("Confirmado").Width = 70

            ' Alignments are set by column position, not by name, so they depend on the column
            ' order ListaTLoj returns.
            Me.dgv2.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Me.dgv2.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            Me.dgv2.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Me.dgv2.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Me.dgv2.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception
            Me.dgv2.DataSource = Nothing
            MessageBox.Show("Ocorreu um erro ao carregar as transferencias.")
        End Try
    End Sub
    ''' <summary>
    ''' Loads the items of the current dgv2 order into dgv3, the grid that PrintPage prints. With no
    ''' current row or any other error, the empty Catch leaves dgv3 showing its previous contents
    ''' and no message appears.
    ''' </summary>
    Private Sub CarregaGrid3()
        Try
            Dim xCli As ClnVendas
            xCli = New ClnVendas
            ' Cells 6 and 7 of dgv2 give the origin and destination values passed to ClnVendas,
            ' and cell 3 gives the date. The columns printed as "Origem" and "Destino" are cells 1
            ' and 2.
            With xCli
                .Origem = Trim(dgv2.CurrentRow.Cells(6).Value)
                .Destino = Trim(dgv2.CurrentRow.Cells(7).Value)
                .Data = Trim(dgv2.CurrentRow.Cells(3).Value)
            End With
            Me.dgv3.DataSource = xCli.ListaTLoj2(Trim(dgv2.CurrentRow.Cells(0).Value)).Tables(0)
            Me.dgv3.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            Me.dgv3.Columns("pedido").Width = 70
            Me.dgv3.Columns("codbarras").Width = 70
            Me.dgv3.Columns("nomefantasia").Width = 100
            Me.dgv3.Columns("referencia").Width = 90
            Me.dgv3.Columns("descricao").Width = 250
            Me.dgv3.Columns("Fornecedor").Width = 100
            Me.dgv3.Columns("data").Width = 80
            Me.dgv3.Columns("total").Width = 60

            Me.dgv3.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Me.dgv3.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Me.dgv3.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Me.dgv3.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            Me.dgv3.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the per-item rows of the current order into dgv4. The confirm, reverse and refuse
    ''' handlers read this grid by position: 2 referencia, 3 barcode, 6 to 15 the ten quantities, 16
    ''' the status mark, 18 the colour and 19 the sequence.
    ''' </summary>
    Private Sub CarregaGrid4()
        Try
            Dim xCli As ClnVendas
            xCli = New ClnVendas
            With xCli
                .Origem = Trim(dgv2.CurrentRow.Cells(6).Value)
                .Destino = Trim(dgv2.CurrentRow.Cells(7).Value)
                .Data = Trim(dgv2.CurrentRow.Cells(3).Value)
            End With
            Me.dgv4.DataSource = xCli.ListaTLoj3(Trim(dgv2.CurrentRow.Cells(0).Value)).Tables(0)
            Me.dgv4.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            Me.dgv4.Columns("pedido").Width = 70
            Me.dgv4.Columns("destino").Width = 30
            Me.dgv4.Columns("referencia").Width = 90
            Me.dgv4.Columns("Barras").Width = 60
            Me.dgv4.Columns("descricao").Width = 100
            Me.dgv4.Columns("qtd01").Width = 30
            Me.dgv4.Columns("qtd02").Width = 30
            Me.dgv4.Columns("qtd03").Width = 30
            Me.dgv4.Columns("qtd04").Width = 30
            Me.dgv4.Columns("qtd05").Width = 30
            Me.dgv4.Columns("qtd06").Width = 30
            Me.dgv4.Columns("qtd07").Width = 30
            Me.dgv4.Columns("qtd08").Width = 30
            Me.dgv4.Columns("qtd09").Width = 30
            Me.dgv4.Columns("qtd10").Width = 30
            Me.dgv4.Columns("entrega").Width = 30
            Me.dgv4.Columns("digcor").Width = 30
            Me.dgv4.Columns("cor").Width = 40
            Me.dgv4.Columns("sequencia").Width = 50

            Me.dgv4.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Me.dgv4.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            ' As in CarregaGrid3, an exception here is swallowed and dgv4 keeps whatever it showed
            ' before.
            Me.dgv4.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Releases the lock that TransfLoja_Load took, by sending an empty status and an empty user
    ''' name to BloqUsuTra before closing.
    ''' </summary>
    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Dim xCli As ClnVendas
        xCli = New ClnVendas
        With xCli
            .Estatus = ""
        End With
        xCli.BloqUsuTra("")
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checks the module lock. If it is free, takes it for the logged-in user, shows the reverse
    ''' button to high access levels, then fills the three grids and colours the dgv2 rows.
    ''' </summary>
    Private Sub TransfLoja_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim nDr As SqlDataReader
            Dim xCli As ClnVendas
            xCli = New ClnVendas
            ' Any failure reading the lock row is ignored, so wBloqMod stays "" and the form goes
            ' on as if the module were free.
            nDr = xCli.VerifiEmp("")
            If nDr.Read = True Then
                wBloqMod = nDr("BloqTra")
                wUsuBloqMod = nDr("UsuBloqTra")
            End If
        Catch ex As Exception
        End Try
        ' Only the exact value "B" blocks entry. Any other stored value lets this user in and
        ' overwrites the lock.
        If wBloqMod = "B" Then
            MessageBox.Show("Modulo em uso por: " + wUsuBloqMod, "Modulo Indisponível")
            Me.Close()
        Else
            Dim xcli1 As ClnVendas
            xcli1 = New ClnVendas
            With xcli1
                .Estatus = "B"
            End With
            ' Marks the module as in use ("B") under the name typed in the Login form, which is
            ' what a second user then sees in the message above.
            xcli1.BloqUsuTra(Login.UsernameTextBox.Text)
        End If
        ' Val turns a non-numeric wAcesso into 0, so only access levels of 7 or more get the
        ' reverse button.
        If Val(Login.wAcesso) >= 7 Then
            btnEstorno.Visible = True
        End If
        ' Order matters: CarregaGrid3 and CarregaGrid4 read dgv2.CurrentRow, so dgv2 must be
        ' loaded first.
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        wDados = 0
        ' Paints teal each order whose cell 5 is "R". The same loop is repeated after every
        ' reload, because a new DataSource drops the row styles.
        While wDados <= (dgv2.RowCount - 1)
            If CStr(dgv2.Rows(wDados).Cells(5).Value) = "R" Then
                dgv2.Rows(wDados).DefaultCellStyle.BackColor = Color.Teal
            End If
            wDados = wDados + 1
        End While
    End Sub

    ''' <summary>
    ''' Each date change reloads the orders for the new day, then reloads the item grids for
    ''' whichever dgv2 row becomes current.
    ''' </summary>
    Private Sub dtpData_TextChanged(sender As System.Object, e As System.EventArgs) Handles dtpData.ValueChanged
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        wDados = 0
        While wDados <= (dgv2.RowCount - 1)
            If CStr(dgv2.Rows(wDados).Cells(5).Value) = "R" Then
                dgv2.Rows(wDados).DefaultCellStyle.BackColor = Color.Teal
            End If
            wDados = wDados + 1
        End While
    End Sub
    Private Sub btnConfGeral_Click(sender As System.Object, e As System.EventArgs) Handles btnConfGeral.Click
        ' Both action buttons are disabled before any check, including the early exit below. Only
        ' a click on dgv2 turns them back on.
        btnEstorno.Enabled = False
        btnConfGeral.Enabled = False
        Dim resp As Integer
        If dgv2.CurrentRow Is Nothing Then Exit Sub
        ' Origin, destination and order number are read once, so every item in the loop is posted
        ' against the same order even though the grids reload afterwards.
        Dim xOrige As String = Trim(dgv2.CurrentRow.Cells(6).Value)
        Dim xDesti As String = Trim(dgv2.CurrentRow.Cells(7).Value)
        Dim xNumpedido As String = Trim(dgv2.CurrentRow.Cells(0).Value)

        Try
            resp = MessageBox.Show("Confirma o Processo de Transferencia do Pedido:" + Trim(dgv2.CurrentRow.Cells(0).Value) + "?", "Transferencia para: " + Trim(dgv2.CurrentRow.Cells(2).Value), MessageBoxButtons.YesNo)
            If resp = DialogResult.Yes Then
                Dim xProd As ClnProduto
                xProd = New ClnProduto
                Dim nDr3 As SqlDataReader
                wDados = 0
                ' Walks every dgv4 row and loads its values into one reused ClnProduto. Each row
                ' overwrites all the properties before any call is made.
                While (wDados <= dgv4.RowCount - 1)
                    With xProd
                        .Orige = xOrige
                        .Desti = xDesti
                        .Filial = xDesti
                        .FilialE = xDesti
                        .NumPedido = xNumpedido
                        .NumNota = 0
                        .referencia = Trim(dgv4.Rows(wDados).Cells(2).Value)
                        .Codigo = Trim(dgv4.Rows(wDados).Cells(3).Value)
                        ' Codigo and CodigoBar both take the barcode in cell 3.
                        .CodigoBar = Trim(dgv4.Rows(wDados).Cells(3).Value)
                        .Cor = Trim(dgv4.Rows(wDados).Cells(18).Value)
                        .Data = Trim(dgv2.CurrentRow.Cells(3).Value)
                        .Qtd01 = Trim(dgv4.Rows(wDados).Cells(6).Value)
                        .Qtd02 = Trim(dgv4.Rows(wDados).Cells(7).Value)
                        .Qtd03 = Trim(dgv4.Rows(wDados).Cells(8).Value)
                        .Qtd04 = Trim(dgv4.Rows(wDados).Cells(9).Value)
                        .Qtd05 = Trim(dgv4.Rows(wDados).Cells(10).Value)
                        .Qtd06 = Trim(dgv4.Rows(wDados).Cells(11).Value)
                        .Qtd07 = Trim(dgv4.Rows(wDados).Cells(12).Value)
                        .Qtd08 = Trim(dgv4.Rows(wDados).Cells(13).Value)
                        .Qtd09 = Trim(dgv4.Rows(wDados).Cells(14).Value)
                        .Qtd10 = Trim(dgv4.Rows(wDados).Cells(15).Value)
                        .Usuario = Login.UsernameTextBox.Text
                        ' A confirmed item is sent with Entrega "/". The reverse handler later
                        ' selects exactly the items whose cell 16 is "/".
                        .estatus = "A"
                        .Entrega = "/"
                        .Custo = 0
                        .Sequencia = Trim(dgv4.Rows(wDados).Cells(19).Value)
                    End With
                    ' Skips items already marked "/" (confirmed) or "R" (refused), so running
                    ' confirm twice does not post an item twice.
                    If Not Trim(dgv4.Rows(wDados).Cells(16).Value) = "/" And Not Trim(dgv4.Rows(wDados).Cells(16).Value) = "R" Then
                        ' The origin-side step runs only between different stores. PesqFOrige
                        ' looks the colour up at the origin: if it is found, AtuaTSaiLoj updates
                        ' that row, and if not, GraProUni3 writes a new one.
                        If Not xOrige = xDesti Then
                            nDr3 = xProd.PesqFOrige(Trim(dgv4.Rows(wDados).Cells(18).Value))
                            If nDr3.Read = True Then
                                xProd.AtuaTSaiLoj()
                            Else
                                xProd.GraProUni3()
                            End If
                        End If
                        Dim nDr2 As SqlDataReader
                        ' Destination side: if PesqProd3 finds the colour, AtuaTEntLoj updates the
                        ' existing record, and if not, GraProUni creates it. Either way
                        ' AtuaRomTransf then runs for the item.
                        nDr2 = xProd.PesqProd3(Trim(dgv4.Rows(wDados).Cells(18).Value))
                        If nDr2.Read = True Then
                            xProd.AtuaTEntLoj()
                        Else
                            xProd.GraProUni()
                        End If
                        xProd.AtuaRomTransf()
                    End If
                    wDados = wDados + 1
                End While
                MessageBox.Show("Transferencia realizada com sucesso.", "Ok", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The success message comes first, then the grids reload and the rows are
                ' recoloured so the new marks show up.
                CarregaGrid2()
                CarregaGrid3()
                CarregaGrid4()
                wDados = 0
                While wDados <= (dgv2.RowCount - 1)
                    If CStr(dgv2.Rows(wDados).Cells(5).Value) = "R" Then
                        dgv2.Rows(wDados).DefaultCellStyle.BackColor = Color.Teal
                    End If
                    wDados = wDados + 1
                End While

            Else
                MessageBox.Show("Transferencia não realizada..", "CANCELAMENTO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' Any exception ends the loop at that row. Items already processed keep their updates,
            ' because nothing here undoes them.
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para este Processo")
        End Try
    End Sub

    ''' <summary>
    ''' Selecting an order reloads its item grids and turns the confirm and reverse buttons back on.
    ''' </summary>
    Private Sub dgv2_Click(sender As Object, e As System.EventArgs) Handles dgv2.Click
        CarregaGrid3()
        CarregaGrid4()
        btnConfGeral.Enabled = True
        btnEstorno.Enabled = True
    End Sub

    ''' <summary>
    ''' Printing needs at least one row in dgv3. "Yes" sends the slip straight to the default
    ''' printer, and "No" opens a preview instead.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimir.Click
        If dgv3.RowCount >= 1 Then
            Dim resp As Integer
            resp = MessageBox.Show("Deseja Realizar a Impressão? ", "Emissão de Romaneio de Transferencia", MessageBoxButtons.YesNo)
            If resp = DialogResult.Yes Then
                'Imprime direto
                wDados = 0
                paginaAtual = 1
                ' A fresh PrintDocument is created each time. Assigning it to the WithEvents field
                ' is what connects BeginPrint and PrintPage to it.
                m_PrintDocument = New PrintDocument()
                Me.PrintPreviewDialog1.Text = "Vizualizando Impressão"
                m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
                m_PrintDocument.Print()
            Else
                'Pré-VIsiona
                wDados = 0
                paginaAtual = 1
                m_PrintDocument = New PrintDocument()
                Me.PrintPreviewDialog1.Text = "Vizualizando Impressão"
                m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
                PrintPreviewDialog1.Document = m_PrintDocument
                PrintPreviewDialog1.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs at the start of each print or preview render, so a slip printed from the preview window
    ''' starts again at row 0 and page 1.
    ''' </summary>
    Private Sub m_PrintDocument_BeginPrint(ByVal sender As System.Object, ByVal e As PrintEventArgs) Handles m_PrintDocument.BeginPrint
        wDados = 0
        paginaAtual = 1
    End Sub
    ''' <summary>
    ''' Draws one page: a header taken from the current dgv2 order, then as many dgv3 rows as fit,
    ''' then a footer with the page number. wDados carries the next row to draw across PrintPage
    ''' calls.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        Dim linhasPagina As Single = 0
        Dim yPos As Single = 0
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim yTopMargin As Single = e.MarginBounds.Top + 100
        Dim rightMargin As Single = e.MarginBounds.Right - 10
        Dim BottomMargin As Single = e.MarginBounds.Bottom - 10
        Dim count As Integer = 0
        Dim tamanho As Integer = 0
        Dim myPen As Pen = New Pen(Drawing.Color.Black, 1)
        Dim myFontCab As Font = New Font("Arial", 9, FontStyle.Bold)
        Dim myFontI2o As Font = New Font("Verdana", 15, FontStyle.Bold)
        Dim myFont As Font = New Font("Arial", 12, FontStyle.Bold)
        Dim myFont1 As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim myFont2 As Font = New Font("Arial", 8)
        count = 0
        tamanho = 0
        e.Graphics.DrawString("Relatório de Transferencia de Mercadorias", myFont, Brushes.Black, leftMargin + 80, 35, New StringFormat())
        e.Graphics.DrawString("Usuario.:", myFont1, Brushes.Blue, leftMargin + 510, 25, New StringFormat())
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, myFont1, Brushes.Blue, leftMargin + 590, 25, New StringFormat())

        e.Graphics.DrawLine(myPen, leftMargin, 100, rightMargin, 100)
        ' Header values come from dgv2.CurrentRow at print time. Changing the selection while the
        ' preview is open changes the header but not the dgv3 rows.
        e.Graphics.DrawString(dgv2.CurrentRow.Cells(0).Value, myFont1, Brushes.Black, leftMargin, 75, New StringFormat())
        e.Graphics.DrawString("Origem: " & dgv2.CurrentRow.Cells(1).Value, myFont1, Brushes.Black, leftMargin + 100, 75, New StringFormat())
        e.Graphics.DrawString("Destino: " & dgv2.CurrentRow.Cells(2).Value, myFont1, Brushes.Black, leftMargin + 350, 75, New StringFormat())
        e.Graphics.DrawString(dgv2.CurrentRow.Cells(3).Value, myFont1, Brushes.Black, leftMargin + 550, 75, New StringFormat())
        e.Graphics.DrawString(dgv2.CurrentRow.Cells(4).Value, myFont1, Brushes.Black, leftMargin + 650, 75, New StringFormat())

        ' Page capacity in line-heights, minus 9 kept for the header and footer. For example, a
        ' margin height of 900 with a line height of 12 gives 75 - 9 = 66.
        linhasPagina = e.MarginBounds.Height / myFont2.GetHeight(e.Graphics) - 9
        ' Each item uses two counts, one for its text and one for the rule under it. With 66
        ' counts, about 33 items fit on a page.
        While count < linhasPagina And dgv3.RowCount > wDados
            tamanho = 0
            ' Rows start 100 units below the top margin, leaving room for the header drawn at
            ' fixed positions above.
            yPos = yTopMargin + (count * myFont2.GetHeight(e.Graphics))
            e.Graphics.DrawString(dgv3.Rows(wDados).Cells(1).Value, myFont1, Brushes.Black, leftMargin, yPos, New StringFormat())
            e.Graphics.DrawString(dgv3.Rows(wDados).Cells(3).Value, myFont1, Brushes.Black, leftMargin + 80, yPos, New StringFormat())
            e.Graphics.DrawString(dgv3.Rows(wDados).Cells(4).Value, myFont1, Brushes.Black, leftMargin + 180, yPos, New StringFormat())
            e.Graphics.DrawString(dgv3.Rows(wDados).Cells(7).Value, myFont1, Brushes.Black, leftMargin + 650, yPos, New StringFormat())

            count = count + 1
            ' The separator sits one line-height below the item text, in the slot the second count
            ' reserves.
            yPos = yTopMargin + (count * myFont1.GetHeight(e.Graphics))
            e.Graphics.DrawLine(myPen, leftMargin, yPos, rightMargin, yPos)
            count = count + 1
            wDados = wDados + 1
        End While

        Try
            ' The logo file next to the executable is optional. If it cannot be loaded, the page
            ' prints without it.
            Using logo As Image = Bitmap.FromFile(Application.StartupPath & "\logo.jpg")
                e.Graphics.DrawImage(logo, 30, 20, 100, 60)
            End Using
        Catch ex As Exception

        End Try
        e.Graphics.DrawLine(myPen, leftMargin, BottomMargin, rightMargin, BottomMargin)
        e.Graphics.DrawString("Empresa Exemplo - contato@empresa-exemplo.example", myFont1, Brushes.Black, leftMargin, BottomMargin, New StringFormat())

        count = count + CInt(myFont2.GetHeight(e.Graphics))
        count = count + 1
        e.Graphics.DrawString("Pg : " & paginaAtual, myFont1, Brushes.Black, rightMargin - 50, BottomMargin, New StringFormat())
        paginaAtual = paginaAtual + 1

        ' More pages are requested while rows remain. For example, 50 rows at 33 per page print
        ' rows 0 to 32, then 33 to 49 on page 2.
        If (wDados >= dgv3.RowCount) Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
        myPen.Dispose()
        myFontCab.Dispose()
        myFontI2o.Dispose()
        myFont.Dispose()
        myFont1.Dispose()
        myFont2.Dispose()
    End Sub

    ''' <summary>
    ''' Refuses or releases the selected dgv4 item. The order's status in dgv2 cell 5 is checked
    ''' first, but the item acted on is dgv4.CurrentRow.
    ''' </summary>
    Private Sub btnRecusa_Click(sender As System.Object, e As System.EventArgs) Handles btnRecusa.Click
        Dim resp As Integer
        wDados = 0
        Try
            ' Orders marked "/" or "R" in dgv2 count as already processed and cannot have items
            ' refused.
            If Not Trim(dgv2.CurrentRow.Cells(5).Value) = "/" And Not Trim(dgv2.CurrentRow.Cells(5).Value) = "R" Then
                resp = MessageBox.Show("Confirma a Recusa do item: " + Trim(dgv4.CurrentRow.Cells(3).Value) + "?", "Transferencia Numero: " + Trim(dgv4.CurrentRow.Cells(0).Value), MessageBoxButtons.YesNo)
                If resp = DialogResult.Yes Then
                    Dim xProd As ClnVendas
                    xProd = New ClnVendas
                    With xProd
                        .Sequencia = Trim(dgv4.CurrentRow.Cells(19).Value)
                    End With
                    ' Acts as a toggle on item status cell 16. Empty refuses the item, and any
                    ' other mark except "/" (for example "R") releases it. A "/" item is left
                    ' untouched.
                    If Trim(dgv4.CurrentRow.Cells(16).Value) = "" Then
                        xProd.RecusaItemPedido()
                        MessageBox.Show("Item Recusado..", "Ok", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf Not Trim(dgv4.CurrentRow.Cells(16).Value) = "/" Then
                        xProd.LiberaItemPedido()
                        MessageBox.Show("Item Liberado..", "Ok", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    ' Only dgv4 is reloaded, so the dgv2 colouring is not refreshed here.
                    CarregaGrid4()
                Else
                    MessageBox.Show("Recusa não realizada..", "Opa!!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("Processo ja Realizado Anteriormente..", "* * ATENÇÃO * *", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
    End Sub

    ''' <summary>
    ''' Reverses a confirmed transfer item by item with the ClnProduto "2" variants, then records an
    ''' adjustment through ClnAcerto. Shown only to access level 7 or above.
    ''' </summary>
    Private Sub btnEstorno_Click(sender As System.Object, e As System.EventArgs) Handles btnEstorno.Click
        btnConfGeral.Enabled = False
        btnEstorno.Enabled = False
        Dim resp As Integer
        If dgv2.CurrentRow Is Nothing Then Exit Sub
        Dim xOrige As String = Trim(dgv2.CurrentRow.Cells(6).Value)
        Dim xDesti As String = Trim(dgv2.CurrentRow.Cells(7).Value)
        Dim xNumpedido As String = Trim(dgv2.CurrentRow.Cells(0).Value)
        Try
            resp = MessageBox.Show("Confirma o Processo de Estorno de Transferencia do Pedido:" + Trim(dgv2.CurrentRow.Cells(0).Value) + "?", "Transferencia para: " + Trim(dgv2.CurrentRow.Cells(2).Value), MessageBoxButtons.YesNo)
            If resp = DialogResult.Yes Then
                Dim xProd As ClnProduto
                xProd = New ClnProduto
                wDados = 0
                While (wDados <= dgv4.RowCount - 1)
                    With xProd
                        .Orige = xOrige
                        .Desti = xDesti
                        .Filial = xDesti
                        .FilialE = xDesti
                        .NumPedido = xNumpedido
                        .NumNota = 0
                        .referencia = Trim(dgv4.Rows(wDados).Cells(2).Value)
                        .Codigo = Trim(dgv4.Rows(wDados).Cells(3).Value)
                        .CodigoBar = Trim(dgv4.Rows(wDados).Cells(3).Value)
                        .Cor = Trim(dgv4.Rows(wDados).Cells(18).Value)
                        .Data = Trim(dgv2.CurrentRow.Cells(3).Value)
                        .Qtd01 = Trim(dgv4.Rows(wDados).Cells(6).Value)
                        .Qtd02 = Trim(dgv4.Rows(wDados).Cells(7).Value)
                        .Qtd03 = Trim(dgv4.Rows(wDados).Cells(8).Value)
                        .Qtd04 = Trim(dgv4.Rows(wDados).Cells(9).Value)
                        .Qtd05 = Trim(dgv4.Rows(wDados).Cells(10).Value)
                        .Qtd06 = Trim(dgv4.Rows(wDados).Cells(11).Value)
                        .Qtd07 = Trim(dgv4.Rows(wDados).Cells(12).Value)
                        .Qtd08 = Trim(dgv4.Rows(wDados).Cells(13).Value)
                        .Qtd09 = Trim(dgv4.Rows(wDados).Cells(14).Value)
                        .Qtd10 = Trim(dgv4.Rows(wDados).Cells(15).Value)
                        .Usuario = Login.UsernameTextBox.Text
                        .estatus = "A"
                        ' A reversed item is sent with Entrega " " instead of "/", which makes it
                        ' eligible for confirmation again.
                        .Entrega = " "
                        .Custo = 0
                        .Sequencia = Trim(dgv4.Rows(wDados).Cells(19).Value)
                    End With
                    ' Only items confirmed earlier ("/") are reversed. Items that are empty or "R"
                    ' are skipped.
                    If Trim(dgv4.Rows(wDados).Cells(16).Value) = "/" Then
                        ' Between different stores, AtuaTSaiLoj2 reverses the origin side. Unlike
                        ' in the confirm handler, there is no lookup and no insert branch here.
                        If Not xOrige = xDesti Then
                            xProd.AtuaTSaiLoj2()
                        End If
                        Dim nDr2 As SqlDataReader
                        ' Destination side: AtuaTEntLoj2 if PesqProd3 finds the colour, otherwise
                        ' GraProUni2. AtuaRomTransf2 then runs for each reversed item.
                        nDr2 = xProd.PesqProd3(Trim(dgv4.Rows(wDados).Cells(18).Value))
                        If nDr2.Read = True Then
                            xProd.AtuaTEntLoj2()
                        Else
                            xProd.GraProUni2()
                        End If
                        xProd.AtuaRomTransf2()
                    End If
                    wDados = wDados + 1
                End While

                ' One adjustment record is written for the whole order, after the item loop and
                ' only if the loop did not throw.
                Dim xAcerto As ClnAcerto
                xAcerto = New ClnAcerto
                With xAcerto
                    .Observacao = "Estorno de Transf: " + Trim(dgv2.CurrentRow.Cells(0).Value) + " da Lj: " + Trim(dgv2.CurrentRow.Cells(6).Value) + " Para Lj: " + Trim(dgv2.CurrentRow.Cells(7).Value) + " Total: " + Trim(dgv2.CurrentRow.Cells(4).Value)
                    .Data = Date.Now
                    ' The adjustment quantity is the order total from dgv2 cell 4, the same value
                    ' shown as "Total" in the observation text.
                    .Qtd = Trim(dgv2.CurrentRow.Cells(4).Value)
                    .Usuario = Login.UsernameTextBox.Text
                End With
                xAcerto.Gravar()

                MessageBox.Show("Estorno realizada com sucesso.", "Ok", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The grids are reloaded and the rows recoloured so the cleared marks show up.
                CarregaGrid2()
                CarregaGrid3()
                CarregaGrid4()
                wDados = 0
                While wDados <= (dgv2.RowCount - 1)
                    If CStr(dgv2.Rows(wDados).Cells(5).Value) = "R" Then
                        dgv2.Rows(wDados).DefaultCellStyle.BackColor = Color.Teal
                    End If
                    wDados = wDados + 1
                End While

            Else
                MessageBox.Show("Estorno não realizada..", "CANCELAMENTO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
    End Sub
    Private Sub btnExportar_Click(sender As System.Object, e As System.EventArgs) Handles btnExportar.Click
    End Sub
End Class
