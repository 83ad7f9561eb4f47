Imports System.Drawing.Printing
Imports System.Data.SqlClient

''' <summary>
''' Receiving of the orders a store registered for itself (movimento.destino = unidade), from the
''' date in dtpData. Twin of TransfLoja: only one user may hold it, Load claims the lock through
''' BloqUsuRec and btnSair releases it (Principal's "Desbloquear Recebimento" clears it too).
''' </summary>
Public Class Recebimento
    ''' <summary>
    ''' Row cursor shared by PintaRecusados, the confirm and reverse loops and the printing. Each of
    ''' them sets it to 0 first. Between pages PrintPage leaves it on the next unprinted dgv3 row,
    ''' so nothing else may touch it while a print runs.
    ''' </summary>
    Dim wDados As Integer = 0
    ''' <summary>
    ''' Footer page number, reset to 1 by btnImprimir and BeginPrint and raised by one after each
    ''' PrintPage.
    ''' </summary>
    Dim paginaAtual As Integer = 1
    ''' <summary>
    ''' Filled from BloqRec and UsuBloqRec in Load; the holder's name goes into the message shown to
    ''' a second user.
    ''' </summary>
    Dim wBloqMod As String = ""
    Dim wUsuBloqMod As String = ""
    ''' <summary>
    ''' Declared WithEvents so the BeginPrint and PrintPage handlers attach to each new
    ''' PrintDocument that btnImprimir assigns here.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument

    ''' <summary>
    ''' Orders: pedido(0), nomefantasia(1), Fornecedor(2), data(3), total(4), destino(5),
    ''' entrega(6).
    ''' </summary>
    Private Sub CarregaGrid2()
        Try
            Dim xCli As ClnVendas
            xCli = New ClnVendas
            ' The picker date is sent as dd/MM/yyyy text, so its time part plays no role in the
            ' query.
            Me.dgv2.DataSource = xCli.ListaRecebePedido(Trim(Format(Me.dtpData.Value, "dd/MM/yyyy"))).Tables(0)
            Me.dgv2.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            ' Widths go by column name, but alignments and every other cell read in this form go
            ' by index. The query must therefore keep the column order given in the summary, and a
            ' missing name throws into the Catch.
            Me.dgv2.Columns("pedido").Width = 70
            Me.dgv2.Columns("nomefantasia").Width = 200
            Me.dgv2.Columns("Fornecedor").Width = 210
            Me.dgv2.Columns("data").Width = 70
            Me.dgv2.Columns("total").Width = 60
            Me.dgv2.Columns("destino").Width = 50
            Me.dgv2.Columns("entrega").Width = 50

            Me.dgv2.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Me.dgv2.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            Me.dgv2.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Me.dgv2.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception
            ' Clearing the grid leaves dgv2 without a current row. The CarregaGrid3 and
            ' CarregaGrid4 calls that follow then fail inside their own Catch and keep whatever
            ' dgv3 and dgv4 showed before.
            Me.dgv2.DataSource = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Item list of the order on dgv2's current row, shown on screen and printed by PrintPage. The
    ''' order number (cell 0) is the argument, while destino (cell 5) and date (cell 3) go on the
    ''' ClnVendas properties. With no current row the exception is swallowed and dgv3 stays as it
    ''' was.
    ''' </summary>
    Private Sub CarregaGrid3()
        Try
            Dim xCli As ClnVendas
            xCli = New ClnVendas
            With xCli
                .Destino = Trim(dgv2.CurrentRow.Cells(5).Value)
                .Data = Trim(dgv2.CurrentRow.Cells(3).Value)
            End With
            Me.dgv3.DataSource = xCli.ListaRecebeP2(Trim(dgv2.CurrentRow.Cells(0).Value)).Tables(0)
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
    ''' Lines of the order, the ones confirm, reverse and refuse act on: same columns as
    ''' TransfLoja's dgv4 (qtd01..qtd10 in cells 6-15, entrega 16, cor 18, sequencia 19).
    ''' </summary>
    Private Sub CarregaGrid4()
        Try
            Dim xCli As ClnVendas
            xCli = New ClnVendas
            With xCli
                .Destino = Trim(dgv2.CurrentRow.Cells(5).Value)
                .Data = Trim(dgv2.CurrentRow.Cells(3).Value)
            End With
            ' Uses the same filter fields as CarregaGrid3, but ListaRecebeP3 returns one row per
            ' line with the ten size quantities. btnConfGeral, btnEstorno and btnRecusa all walk
            ' or read these rows, so dgv4 must belong to the order selected in dgv2 when they run;
            ' dgv2_Click keeps them in step.
            Me.dgv4.DataSource = xCli.ListaRecebeP3(Trim(dgv2.CurrentRow.Cells(0).Value)).Tables(0)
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
            Me.dgv4.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Orders whose entrega (cell 6) is "R" are painted teal, after every reload.
    ''' </summary>
    Private Sub PintaRecusados()
        wDados = 0
        While wDados <= (dgv2.RowCount - 1)
            ' The match is exact, so a value such as " R" or "r" is not painted, unlike the
            ' trimmed checks in the confirm and refuse handlers.
            If CStr(dgv2.Rows(wDados).Cells(6).Value) = "R" Then
                dgv2.Rows(wDados).DefaultCellStyle.BackColor = Color.Teal
            End If
            wDados = wDados + 1
        End While
    End Sub
    ''' <summary>
    ''' Releases the lock that Load claimed, writing an empty status and an empty user name in place
    ''' of the "B" and login name written there. Closing the window without this button does not run
    ''' this code.
    ''' </summary>
    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Dim xCli As ClnVendas
        xCli = New ClnVendas
        With xCli
            .Estatus = ""
        End With
        xCli.BloqUsuRec("")
        Me.Close()
    End Sub
    Private Sub Recebimento_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        wBloqMod = ""
        wUsuBloqMod = ""
        Try
            Dim nDr As SqlDataReader
            Dim xCli As ClnVendas
            xCli = New ClnVendas
            ' If the query throws or returns no row, both fields stay empty and the form goes on
            ' to claim the lock as if it were free.
            nDr = xCli.VerifiEmp("")
            If nDr.Read = True Then
                wBloqMod = nDr("BloqRec")
                wUsuBloqMod = nDr("UsuBloqRec")
            End If
        Catch ex As Exception
        End Try
        ' Any value other than the exact "B", empty included, lets this user in.
        If wBloqMod = "B" Then
            MessageBox.Show("Modulo em uso por: " + wUsuBloqMod, "Modulo Indisponível")
            ' Exit Sub stops Load right after Close, so no grids are loaded and the lock is not
            ' claimed again.
            Me.Close()
            Exit Sub
        Else
            Dim xcli1 As ClnVendas
            xcli1 = New ClnVendas
            With xcli1
                .Estatus = "B"
            End With
            ' Status "B" plus the login name is what the next Load reads back to refuse entry and
            ' name the holder.
            xcli1.BloqUsuRec(Login.UsernameTextBox.Text)
        End If
        ' The access level is compared as a number, and Val of an empty or non-numeric text gives
        ' 0, so btnEstorno stays hidden below level 7.
        If Val(Login.wAcesso) >= 7 Then
            btnEstorno.Visible = True
        End If
        ' CarregaGrid3 and CarregaGrid4 read dgv2.CurrentRow, so they must follow CarregaGrid2.
        ' PintaRecusados comes last so that the rows it paints are the newly loaded ones.
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        PintaRecusados()
    End Sub

    ''' <summary>
    ''' Wired to ValueChanged despite its name: each date change rebuilds all three grids and
    ''' repaints refused orders.
    ''' </summary>
    Private Sub dtpData_TextChanged(sender As System.Object, e As System.EventArgs) Handles dtpData.ValueChanged
        CarregaGrid2()
        CarregaGrid3()
        CarregaGrid4()
        PintaRecusados()
    End Sub

    ''' <summary>
    ''' The goods come from a supplier, so only the receiving store (destino, cell 5) gets the
    ''' pieces; each line is then marked received ("/").
    ''' </summary>
    Private Sub btnConfGeral_Click(sender As System.Object, e As System.EventArgs) Handles btnConfGeral.Click
        ' Both buttons are switched off before anything else, even when the user cancels or an
        ' error occurs. Each confirm or reversal therefore needs a fresh click on an order in dgv2
        ' to enable them again.
        btnEstorno.Enabled = False
        btnConfGeral.Enabled = False
        Dim resp As Integer
        If dgv2.CurrentRow Is Nothing Then Exit Sub
        Dim xDesti As String = Trim(dgv2.CurrentRow.Cells(5).Value)
        Dim xNumpedido As String = Trim(dgv2.CurrentRow.Cells(0).Value)

        Try
            resp = MessageBox.Show("Confirma o Recebimento do Pedido:" + xNumpedido + "?", "Recebimento em: " + Trim(dgv2.CurrentRow.Cells(1).Value), MessageBoxButtons.YesNo)
            If resp = DialogResult.Yes Then
                Dim xProd As ClnProduto
                xProd = New ClnProduto
                ' One ClnProduto serves every line: PreencheProduto overwrites its fields on each
                ' pass, and Entrega is then set to "/".
                wDados = 0
                While (wDados <= dgv4.RowCount - 1)
                    PreencheProduto(xProd, wDados, xDesti, xNumpedido)
                    xProd.Entrega = "/"
                    ' Lines already received ("/") or refused ("R") are skipped. Example: of three
                    ' lines with entrega "", "/" and "R", only the first posts stock, so running
                    ' the confirmation again on a partly received order posts nothing twice.
                    If Not Trim(dgv4.Rows(wDados).Cells(16).Value) = "/" And Not Trim(dgv4.Rows(wDados).Cells(16).Value) = "R" Then
                        Dim nDr2 As SqlDataReader
                        ' PesqProd3 looks up the line's colour (cell 18) with the fields just
                        ' filled. A found row takes AtuaTEntLoj and no row takes GraProUni;
                        ' AtuaRomTransf then runs for the line either way.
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
                ' An exception partway through jumps to the Catch after the earlier lines were
                ' already posted, skipping both this message and the reload.
                MessageBox.Show("Recebimento realizado com sucesso.", "Ok", MessageBoxButtons.OK, MessageBoxIcon.Information)
                CarregaGrid2()
                CarregaGrid3()
                CarregaGrid4()
                PintaRecusados()
            Else
                MessageBox.Show("Recebimento não realizado..", "CANCELAMENTO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para este Processo")
        End Try
    End Sub

    ''' <summary>
    ''' Fills ClnProduto from line linha of dgv4, as TransfLoja does, with the receiving store as
    ''' origin and destination.
    ''' </summary>
    Private Sub PreencheProduto(ByVal xProd As ClnProduto, ByVal linha As Integer, ByVal xDesti As String, ByVal xNumpedido As String)
        ' All four store fields get the same value, so the movement starts and ends at the
        ' receiving store; NumNota and Custo are always 0 and estatus always "A".
        With xProd
            .Orige = xDesti
            .Desti = xDesti
            .Filial = xDesti
            .FilialE = xDesti
            .NumPedido = xNumpedido
            .NumNota = 0
            .referencia = Trim(dgv4.Rows(linha).Cells(2).Value)
            ' Codigo and CodigoBar both take cell 3, while referencia takes cell 2.
            .Codigo = Trim(dgv4.Rows(linha).Cells(3).Value)
            .CodigoBar = Trim(dgv4.Rows(linha).Cells(3).Value)
            .Cor = Trim(dgv4.Rows(linha).Cells(18).Value)
            ' The date is read from dgv2's current row, not from the line, so the caller must keep
            ' that row on the order dgv4 was loaded for.
            .Data = Trim(dgv2.CurrentRow.Cells(3).Value)
            .Qtd01 = Trim(dgv4.Rows(linha).Cells(6).Value)
            .Qtd02 = Trim(dgv4.Rows(linha).Cells(7).Value)
            .Qtd03 = Trim(dgv4.Rows(linha).Cells(8).Value)
            .Qtd04 = Trim(dgv4.Rows(linha).Cells(9).Value)
            .Qtd05 = Trim(dgv4.Rows(linha).Cells(10).Value)
            .Qtd06 = Trim(dgv4.Rows(linha).Cells(11).Value)
            .Qtd07 = Trim(dgv4.Rows(linha).Cells(12).Value)
            .Qtd08 = Trim(dgv4.Rows(linha).Cells(13).Value)
            .Qtd09 = Trim(dgv4.Rows(linha).Cells(14).Value)
            .Qtd10 = Trim(dgv4.Rows(linha).Cells(15).Value)
            .Usuario = Login.UsernameTextBox.Text
            .estatus = "A"
            .Custo = 0
            ' Sequencia (cell 19) is the per-line key; btnRecusa sends the same cell to
            ' RecusaItemPedido and LiberaItemPedido.
            .Sequencia = Trim(dgv4.Rows(linha).Cells(19).Value)
        End With
    End Sub

    ''' <summary>
    ''' This is the only path that re-enables the two action buttons after a confirm or reversal
    ''' switched them off. btnEstorno is enabled here even where Load left it hidden.
    ''' </summary>
    Private Sub dgv2_Click(sender As Object, e As System.EventArgs) Handles dgv2.Click
        CarregaGrid3()
        CarregaGrid4()
        btnConfGeral.Enabled = True
        btnEstorno.Enabled = True
    End Sub

    Private Sub btnImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimir.Click
        ' Prints dgv3, the item list, so nothing happens for an order without items or when no
        ' order is loaded.
        If dgv3.RowCount >= 1 Then
            Dim resp As Integer
            ' Yes sends the job straight to the printer and No opens the preview; no answer
            ' cancels.
            resp = MessageBox.Show("Deseja Realizar a Impressão? ", "Emissão de Romaneio de Recebimento", MessageBoxButtons.YesNo)
            wDados = 0
            paginaAtual = 1
            ' A new document is created each time, WithEvents moves the page handlers to it, and
            ' portrait is set on its printer settings.
            m_PrintDocument = New PrintDocument()
            Me.PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            If resp = DialogResult.Yes Then
                m_PrintDocument.Print()
            Else
                PrintPreviewDialog1.Document = m_PrintDocument
                PrintPreviewDialog1.ShowDialog()
            End If
        End If
    End Sub
    ' The preview's print button renders the document again without passing through btnImprimir.
    Private Sub m_PrintDocument_BeginPrint(ByVal sender As System.Object, ByVal e As PrintEventArgs) Handles m_PrintDocument.BeginPrint
        wDados = 0
        paginaAtual = 1
    End Sub
    Private Sub m_PrintDocument_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        Dim linhasPagina As Single = 0
        Dim yPos As Single = 0
        Dim leftMargin As Single = e.MarginBounds.Left
        ' Item rows start 100 units below the top margin, beneath the header, which is drawn at
        ' fixed heights from 25 to 100 measured from the page top.
        Dim yTopMargin As Single = e.MarginBounds.Top + 100
        Dim rightMargin As Single = e.MarginBounds.Right - 10
        Dim BottomMargin As Single = e.MarginBounds.Bottom - 10
        Dim count As Integer = 0
        Dim myPen As Pen = New Pen(Drawing.Color.Black, 1)
        Dim myFont As Font = New Font("Arial", 12, FontStyle.Bold)
        Dim myFont1 As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim myFont2 As Font = New Font("Arial", 8)
        e.Graphics.DrawString("Relatório de Recebimento de Mercadorias", myFont, Brushes.Black, leftMargin + 80, 35, New StringFormat())
        e.Graphics.DrawString("Usuario.:", myFont1, Brushes.Blue, leftMargin + 510, 25, New StringFormat())
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, myFont1, Brushes.Blue, leftMargin + 590, 25, New StringFormat())

        e.Graphics.DrawLine(myPen, leftMargin, 100, rightMargin, 100)
        ' The header repeats on every page with cells 0 to 4 of dgv2's current row: order, store,
        ' supplier, date and total.
        e.Graphics.DrawString(dgv2.CurrentRow.Cells(0).Value, myFont1, Brushes.Black, leftMargin, 75, New StringFormat())
        e.Graphics.DrawString("Loja: " & dgv2.CurrentRow.Cells(1).Value, myFont1, Brushes.Black, leftMargin + 100, 75, New StringFormat())
        e.Graphics.DrawString("Fornecedor: " & dgv2.CurrentRow.Cells(2).Value, myFont1, Brushes.Black, leftMargin + 350, 75, New StringFormat())
        e.Graphics.DrawString(dgv2.CurrentRow.Cells(3).Value, myFont1, Brushes.Black, leftMargin + 550, 75, New StringFormat())
        e.Graphics.DrawString(dgv2.CurrentRow.Cells(4).Value, myFont1, Brushes.Black, leftMargin + 650, 75, New StringFormat())

        ' Slots per page are the margin height over the font height, less 9. Example: a height of
        ' 900 and a font height of 15 give 60 - 9 = 51 slots. Each row takes two (text and rule),
        ' so count runs 0, 2, ... 50 and 26 rows fit on the page.
        linhasPagina = e.MarginBounds.Height / myFont2.GetHeight(e.Graphics) - 9
        While count < linhasPagina And dgv3.RowCount > wDados
            yPos = yTopMargin + (count * myFont2.GetHeight(e.Graphics))
            e.Graphics.DrawString(dgv3.Rows(wDados).Cells(1).Value, myFont1, Brushes.Black, leftMargin, yPos, New StringFormat())
            e.Graphics.DrawString(dgv3.Rows(wDados).Cells(3).Value, myFont1, Brushes.Black, leftMargin + 80, yPos, New StringFormat())
            e.Graphics.DrawString(dgv3.Rows(wDados).Cells(4).Value, myFont1, Brushes.Black, leftMargin + 180, yPos, New StringFormat())
            e.Graphics.DrawString(dgv3.Rows(wDados).Cells(7).Value, myFont1, Brushes.Black, leftMargin + 650, yPos, New StringFormat())
            count = count + 1
            yPos = yTopMargin + (count * myFont1.GetHeight(e.Graphics))
            e.Graphics.DrawLine(myPen, leftMargin, yPos, rightMargin, yPos)
            count = count + 1
            ' wDados is not reset here, so the next PrintPage call continues from the first row
            ' this page did not print.
            wDados = wDados + 1
        End While

        Try
            ' The logo comes from logo.jpg in the application's folder; when it is missing or
            ' unreadable the exception is swallowed and the page prints without it.
            e.Graphics.DrawImage(Bitmap.FromFile(Application.StartupPath & "\logo.jpg"), 30, 20, 100, 60)
        Catch ex As Exception

        End Try
        e.Graphics.DrawLine(myPen, leftMargin, BottomMargin, rightMargin, BottomMargin)
        e.Graphics.DrawString("Empresa Exemplo - contato@empresa-exemplo.example", myFont1, Brushes.Black, leftMargin, BottomMargin, New StringFormat())
        e.Graphics.DrawString("Pg : " & paginaAtual, myFont1, Brushes.Black, rightMargin - 50, BottomMargin, New StringFormat())
        paginaAtual = paginaAtual + 1

        If (wDados >= dgv3.RowCount) Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
    End Sub

    Private Sub btnRecusa_Click(sender As System.Object, e As System.EventArgs) Handles btnRecusa.Click
        Dim resp As Integer
        Try
            ' The check is on the order's entrega (dgv2 cell 6), not the line's: once the order is
            ' marked "/" or "R", no line of it can be refused or released.
            If Not Trim(dgv2.CurrentRow.Cells(6).Value) = "/" And Not Trim(dgv2.CurrentRow.Cells(6).Value) = "R" Then
                resp = MessageBox.Show("Confirma a Recusa do item: " + Trim(dgv4.CurrentRow.Cells(3).Value) + "?", "Pedido Numero: " + Trim(dgv4.CurrentRow.Cells(0).Value), MessageBoxButtons.YesNo)
                If resp = DialogResult.Yes Then
                    Dim xProd As ClnVendas
                    xProd = New ClnVendas
                    With xProd
                        .Sequencia = Trim(dgv4.CurrentRow.Cells(19).Value)
                    End With
                    ' Toggles by the line's entrega (cell 16): blank refuses the line, and any
                    ' other value except "/" (such as "R") releases it. A "/" changes nothing, yet
                    ' dgv4 is still reloaded.
                    If Trim(dgv4.CurrentRow.Cells(16).Value) = "" Then
                        xProd.RecusaItemPedido()
                        MessageBox.Show("Item Recusado..", "Ok", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf Not Trim(dgv4.CurrentRow.Cells(16).Value) = "/" Then
                        xProd.LiberaItemPedido()
                        MessageBox.Show("Item Liberado..", "Ok", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    ' Only dgv4 is reloaded; dgv2 and its painting stay as they were until the
                    ' grids are rebuilt.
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

    Private Sub btnEstorno_Click(sender As System.Object, e As System.EventArgs) Handles btnEstorno.Click
        btnConfGeral.Enabled = False
        btnEstorno.Enabled = False
        Dim resp As Integer
        If dgv2.CurrentRow Is Nothing Then Exit Sub
        Dim xDesti As String = Trim(dgv2.CurrentRow.Cells(5).Value)
        Dim xNumpedido As String = Trim(dgv2.CurrentRow.Cells(0).Value)
        Try
            resp = MessageBox.Show("Confirma o Estorno do Recebimento do Pedido:" + xNumpedido + "?", "Recebimento em: " + Trim(dgv2.CurrentRow.Cells(1).Value), MessageBoxButtons.YesNo)
            If resp = DialogResult.Yes Then
                Dim xProd As ClnProduto
                xProd = New ClnProduto
                wDados = 0
                While (wDados <= dgv4.RowCount - 1)
                    PreencheProduto(xProd, wDados, xDesti, xNumpedido)
                    ' Entrega becomes a single space for every line passed to the reversal calls.
                    xProd.Entrega = " "
                    ' Mirror of the confirmation filter: only received ("/") lines are reversed,
                    ' and pending or refused lines are left alone. Example: of lines "/", "/" and
                    ' "R", the first two are reversed.
                    If Trim(dgv4.Rows(wDados).Cells(16).Value) = "/" Then
                        Dim nDr2 As SqlDataReader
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

                ' One ClnAcerto entry is written per reversal, after all lines, holding the whole
                ' order total rather than a per-line quantity. Example: order 123 of store 05 with
                ' total 250 is recorded as "Estorno de Receb: 123 da Lj: 05 Total: 250" with Qtd
                ' 250.
                Dim xAcerto As ClnAcerto
                xAcerto = New ClnAcerto
                With xAcerto
                    .Observacao = "Estorno de Receb: " + xNumpedido + " da Lj: " + xDesti + " Total: " + Trim(dgv2.CurrentRow.Cells(4).Value)
                    .Data = Date.Now
                    .Qtd = Trim(dgv2.CurrentRow.Cells(4).Value)
                    .Usuario = Login.UsernameTextBox.Text
                End With
                xAcerto.Gravar()

                MessageBox.Show("Estorno realizado com sucesso.", "Ok", MessageBoxButtons.OK, MessageBoxIcon.Information)
                CarregaGrid2()
                CarregaGrid3()
                CarregaGrid4()
                PintaRecusados()
            Else
                MessageBox.Show("Estorno não realizado..", "CANCELAMENTO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
    End Sub
End Class
