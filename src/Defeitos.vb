' Shows defect items for the date in dtpData. dgv2 lists one row per store for that date, and the
' row selected there drives dgv (the item detail) and dgv3 (the supplier summary with costs).
' lblTotal holds the sum of dgv's quantity column. Load, the date change and clicks on dgv2 all
' refill the grids so that dgv2 is filled before the detail grids, because the detail loaders read
' dgv2.CurrentRow. Items with a blank status are either confirmed in bulk, which restocks them
' through ClnProduto and marks them A, or refused one at a time, which marks them R. The field
' wdados is the shared row cursor for the total loops, the confirm loop and printing, and each of
' these resets it to 0 before use.
Imports System.Drawing.Printing

Public Class Defeitos


    ''' <summary>
    ''' Declared WithEvents so the BeginPrint and PrintPage handlers attach to whichever instance
    ''' the field holds; btnImprimir_Click puts a new document here for every print or preview.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument

    ''' <summary>
    ''' Loads the detailed list for the company and date in the selected grouped row. With no row
    ''' selected, CurrentRow is Nothing, the exception is swallowed and dgv is cleared.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim cd As New ClnVendas
            With cd
                .Empresa = Trim(dgv2.CurrentRow.Cells(0).Value)
            End With

            ' The date passed to RelaDefeitos is column 2 of the selected dgv2 row. The store goes
            ' through the Empresa property set just above.
            dgv.DataSource = cd.RelaDefeitos(CStr(dgv2.CurrentRow.Cells(2).Value)).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver

            ' Columns are addressed by name here but by index below. If a named column is missing,
            ' it throws, the Catch clears dgv, and the rest of the formatting is skipped.
            dgv.Columns("Seq").Width = 60
            dgv.Columns("qtd").Width = 40
            dgv.Columns("Barras").Width = 90
            dgv.Columns("descricao").Width = 240
            dgv.Columns("Data").Width = 70
            dgv.Columns("controle").Width = 50

            dgv.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception
            dgv.DataSource = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills the store list for the date text in dtpData. On any error the exception is swallowed
    ''' and dgv2 keeps its previous data source.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try
            Dim cd As New ClnVendas
            ' The date is passed as the picker's display text, so the query receives whatever
            ' format the picker shows.
            dgv2.DataSource = cd.ListaDefeitos(dtpData.Text).Tables(0)
            dgv2.AlternatingRowsDefaultCellStyle.BackColor = Color.LemonChiffon

            dgv2.Columns("Num").Width = 40
            dgv2.Columns("Loja").Width = 270
            dgv2.Columns("Data").Width = 80
            dgv2.Columns("Qtd").Width = 60

            dgv2.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv2.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Supplier summary for the selected store and date, filled the same way as CarregaGrid.
    ''' </summary>
    Private Sub CarregaGrid3()
        Try
            ' Cleared first so that a failure below, including having no selected dgv2 row, leaves
            ' dgv3 empty rather than showing the previous store.
            dgv3.DataSource = Nothing
            Dim cd As New ClnVendas
            With cd
                .Empresa = Trim(dgv2.CurrentRow.Cells(0).Value)
            End With

            dgv3.DataSource = cd.RelaDefFor(Trim(dgv2.CurrentRow.Cells(2).Value)).Tables(0)
            dgv3.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver

            dgv3.Columns("Fornecedor").Width = 240
            dgv3.Columns("Data").Width = 70
            dgv3.Columns("Qtd").Width = 50
            dgv3.Columns("custo").Width = 90
            ' C2 formats cost and value as currency with two decimals in the current culture.
            dgv3.Columns("custo").DefaultCellStyle.Format = "C2"
            dgv3.Columns("Valor").Width = 90
            dgv3.Columns("Valor").DefaultCellStyle.Format = "C2"

            dgv3.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgv3.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv3.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv3.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub Defeitos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' dgv2 must be loaded first, since CarregaGrid and CarregaGrid3 read its CurrentRow; with
        ' an empty list both detail grids end up empty.
        CarregaGrid2()
        CarregaGrid()
        CarregaGrid3()

        Try
            ' Guarded because CurrentRow is Nothing when the date has no stores.
            lblLoja.Text = Trim(dgv2.CurrentRow.Cells(1).Value)
        Catch ex As Exception
        End Try
        ' The total is accumulated in the label text itself, starting from 0, adding column 1 of
        ' every dgv row. With numeric cells 2 and 3, late binding turns "0" + 2 into 2 and then
        ' "2" + 3 into 5.
        wdados = 0
        lblTotal.Text = 0

        While wdados <= dgv.RowCount - 1
            lblTotal.Text = lblTotal.Text + dgv.Rows(wdados).Cells(1).Value
            wdados = wdados + 1
        End While

    End Sub
    ''' <summary>
    ''' Repeats the Load sequence whenever the picked date changes.
    ''' </summary>
    Private Sub dtpData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpData.ValueChanged
        CarregaGrid2()
        CarregaGrid()
        CarregaGrid3()

        Try
            lblLoja.Text = Trim(dgv2.CurrentRow.Cells(1).Value)
        Catch ex As Exception
        End Try
        wdados = 0
        lblTotal.Text = 0

        While wdados <= dgv.RowCount - 1
            lblTotal.Text = lblTotal.Text + dgv.Rows(wdados).Cells(1).Value
            wdados = wdados + 1
        End While
    End Sub

    ''' <summary>
    ''' Row cursor shared by the total loops, the confirm loop and the PrintPage handler, where it
    ''' carries the next row to print across pages.
    ''' </summary>
    Dim wdados As Integer = 0
    ''' <summary>
    ''' Page number printed in the footer, incremented once per PrintPage call.
    ''' </summary>
    Dim paginaAtual As Integer = 1
    Dim wLinhas As Integer = 0

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click

        ' Yes sends the document straight to the default printer; No opens the preview dialog
        ' instead.
        Dim result As Integer = MessageBox.Show("Deseja Realizar a Impressão? ", "Relatório de Defeitos", MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then

            wdados = 0
            paginaAtual = 1

            ' A fresh PrintDocument is created each time, so handlers attach to the new instance
            ' through WithEvents.
            m_PrintDocument = New PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"

            ' Portrait only; the column offsets in PrintPage assume this width.
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            m_PrintDocument.Print()
        Else

            wdados = 0
            paginaAtual = 1

            m_PrintDocument = New PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"

            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            ' The preview renders by raising the same BeginPrint and PrintPage events as a real
            ' print.
            PrintPreviewDialog1.Document = m_PrintDocument
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Resets the cursor and page number at the start of every print job. This lets printing from
    ''' the preview dialog, which runs a second job, start again from the first row.
    ''' </summary>
    Private Sub m_PrintDocument_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles m_PrintDocument.BeginPrint
        wdados = 0
        paginaAtual = 1
    End Sub

    ''' <summary>
    ''' Draws one page: the header at fixed vertical positions, then as many dgv rows as fit, then
    ''' the logo and footer. It sets HasMorePages while rows remain, so the next call continues from
    ''' wdados.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage

        Dim printFont As Font
        Dim printFont2 As Font
        Dim printFont3 As Font
        Dim printFont5 As Font
        Dim printFont6 As Font
        Dim LeftMargin As Single = 0
        Dim TopMargin As Single = 0
        Dim LinhasPagina As Single = 0
        Dim yPos As Single = 0
        Dim pen As Pen
        Dim count As Integer = 0
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim LeftMarginT As Single
        Dim TopMarginT As Single
        Dim RightMargin As Single
        Dim BottomMargin As Single
        Dim printFontTitulo As Font
        Dim resp As Integer

        LeftMarginT = e.MarginBounds.Left
        ' Rows start 100 units below the top margin, which leaves room for the header drawn at
        ' absolute positions 25 to 100.
        TopMarginT = e.MarginBounds.Top + 100
        RightMargin = e.MarginBounds.Right
        BottomMargin = e.MarginBounds.Bottom - 10

        pen = New Pen(Color.Black, 1)
        printFont = New Font("Arial", 9, FontStyle.Bold)
        printFontTitulo = New Font("Verdana", 15, FontStyle.Bold)
        printFont2 = New Font("Arial", 12, FontStyle.Bold)
        printFont3 = New Font("Arial", 8)
        printFont6 = New Font("Arial", 8)
        i = 0

        Dim wcol As Integer = 0

        e.Graphics.DrawString("Relatório de Defeitos", printFont2, System.Drawing.Brushes.Black, LeftMarginT + 80, 25, New StringFormat())
        e.Graphics.DrawString("Usuario.:", printFont3, System.Drawing.Brushes.Blue, LeftMarginT + 510, 35, New StringFormat())
        ' Prints the user name currently typed in the Login form's user box.
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, printFont3, System.Drawing.Brushes.Brown, LeftMarginT + 560, 35, New StringFormat())
        e.Graphics.DrawLine(pen, LeftMarginT, 100, RightMargin, 100)
        e.Graphics.DrawString(dtpData.Text, printFont3, System.Drawing.Brushes.Black, LeftMarginT, 75, New StringFormat())
        If dgv2.CurrentRow IsNot Nothing Then
            e.Graphics.DrawString("Origem: " & Trim(dgv2.CurrentRow.Cells(1).Value), printFont3, System.Drawing.Brushes.Black, LeftMarginT + 80, 75, New StringFormat())
        End If
        ' The printed total is the text of lblTotal as last computed, not a recount of the grid.
        e.Graphics.DrawString(lblTotal.Text, printFont, System.Drawing.Brushes.Black, LeftMarginT + 580, 75, New StringFormat())

        ' The margin height measured in 8-point lines, minus 9 lines of slack. If the height holds
        ' 70 lines, LinhasPagina is 61.
        LinhasPagina = (e.MarginBounds.Height / printFont6.GetHeight(e.Graphics)) - 9

        ' Each row uses two line slots, one for the text and one for the separator, so i takes 0,
        ' 2, …, 60. In the 61-line example that prints 31 rows per page.
        While i < LinhasPagina AndAlso wdados <= dgv.RowCount - 1
            j = 0
            yPos = TopMarginT + ((i) * printFont6.GetHeight(e.Graphics))
            e.Graphics.DrawString(dgv.Rows(wdados).Cells(1).Value, printFont3, System.Drawing.Brushes.Black, LeftMarginT, yPos, New StringFormat())
            e.Graphics.DrawString(dgv.Rows(wdados).Cells(2).Value, printFont3, System.Drawing.Brushes.Black, LeftMarginT + 30, yPos, New StringFormat())
            e.Graphics.DrawString(dgv.Rows(wdados).Cells(3).Value, printFont3, System.Drawing.Brushes.Black, LeftMarginT + 140, yPos, New StringFormat())
            ' Column 5 holds the status: A is shown as confirmed, R as refused, and anything else,
            ' including blank, as not confirmed.
            If CStr(dgv.Rows(wdados).Cells(5).Value) = "A" Then
                e.Graphics.DrawString(".Confirmado.", printFont3, System.Drawing.Brushes.Black, LeftMarginT + 540, yPos, New StringFormat())
            ElseIf CStr(dgv.Rows(wdados).Cells(5).Value) = "R" Then
                e.Graphics.DrawString("* Recusado *", printFont3, System.Drawing.Brushes.Black, LeftMarginT + 540, yPos, New StringFormat())
            Else
                e.Graphics.DrawString("N Confirmado", printFont3, System.Drawing.Brushes.Black, LeftMarginT + 540, yPos, New StringFormat())
            End If


            i = i + 1
            ' The separator is drawn one line below the row text, at the position the next slot
            ' would use.
            yPos = TopMarginT + (i * printFont3.GetHeight(e.Graphics))
            e.Graphics.DrawLine(pen, LeftMarginT, yPos, RightMargin, yPos)

            i = i + 1
            wdados = wdados + 1
        End While


        ' The logo is optional and is drawn only if the file exists. The Using block disposes the
        ' image after drawing it.
        If (System.IO.File.Exists(Application.StartupPath() & "\fotos\logo.jpg")) Then
            Using logo As Image = Image.FromFile(Application.StartupPath() & "\fotos\logo.jpg")
                e.Graphics.DrawImage(logo, 20, 10)
            End Using
        End If

        ' The footer is drawn on the bottom margin line, 10 units above the margin bounds.
        e.Graphics.DrawLine(pen, LeftMarginT, BottomMargin, RightMargin, BottomMargin)
        e.Graphics.DrawString("Nova Linha Sistemas", printFont3, System.Drawing.Brushes.Black, LeftMarginT, BottomMargin, New StringFormat())
        i = i + CInt(printFont6.GetHeight(e.Graphics))

        '***   Incrementa + uma linha pra imprimir. no caso ultimo apontamento  ***
        i = i + 1
        e.Graphics.DrawString("Pg : " + paginaAtual.ToString(), printFont3, System.Drawing.Brushes.Black, RightMargin - 50, BottomMargin, New StringFormat())
        paginaAtual = paginaAtual + 1

        ' More pages are requested only while unprinted rows remain. An empty grid yields a single
        ' page with just the header and footer.
        If wdados >= dgv.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
    End Sub

    ''' <summary>
    ''' Confirms every row of dgv whose status is blank, skipping rows already marked A or R. Each
    ''' row is restocked and then marked A through separate ClnProduto and ClnVendas objects.
    ''' </summary>
    Private Sub btnConfTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfTotal.Click

        Dim result As Integer = MessageBox.Show("Deseja Baixar os Defeitos? ", "* * Baixa de Defeitos * *", MessageBoxButtons.YesNo)

        If result = DialogResult.Yes Then
            wdados = 0
            While wdados <= dgv.RowCount - 1


                ' Only blank-status rows are processed, so running the confirm again does not
                ' restock a row twice once its status is saved.
                If Trim(dgv.Rows(wdados).Cells(5).Value) = "" Then
                    Try
                        Dim cd As New ClnVendas
                        With cd
                            .Estatus = "A"
                            .Sequencia = Trim(dgv.Rows(wdados).Cells(0).Value)
                        End With
                        ' The status is written after the restock. If anything before it throws,
                        ' the row stays blank, so a later confirm picks it up again.
                        Dim Qtd01 As String = 0
                        Dim Qtd02 As String = 0
                        Dim Qtd03 As String = 0
                        Dim Qtd04 As String = 0
                        Dim Qtd05 As String = 0
                        Dim Qtd06 As String = 0
                        Dim Qtd07 As String = 0
                        Dim Qtd08 As String = 0
                        Dim Qtd09 As String = 0
                        Dim Qtd10 As String = 0

                        ' The barcode is read by fixed positions: 0-7 product code, 8-9 size slot,
                        ' 10-11 color. For "12345678" & "03" & "07" this gives code 12345678,
                        ' Qtd03 = the row's qtd and color 07. A trimmed value shorter than 12 characters
                        ' throws, and the Catch skips the row. A slot outside 01 to 10 leaves
                        ' every Qtd at 0.
                        If Trim(dgv.Rows(wdados).Cells(2).Value).Substring(8, 2) = "01" Then
                            Qtd01 = Trim(dgv.Rows(wdados).Cells(1).Value)
                        End If
                        If Trim(dgv.Rows(wdados).Cells(2).Value).Substring(8, 2) = "02" Then
                            Qtd02 = Trim(dgv.Rows(wdados).Cells(1).Value)
                        End If
                        If Trim(dgv.Rows(wdados).Cells(2).Value).Substring(8, 2) = "03" Then
                            Qtd03 = Trim(dgv.Rows(wdados).Cells(1).Value)
                        End If
                        If Trim(dgv.Rows(wdados).Cells(2).Value).Substring(8, 2) = "04" Then
                            Qtd04 = Trim(dgv.Rows(wdados).Cells(1).Value)
                        End If
                        If Trim(dgv.Rows(wdados).Cells(2).Value).Substring(8, 2) = "05" Then
                            Qtd05 = Trim(dgv.Rows(wdados).Cells(1).Value)
                        End If
                        If Trim(dgv.Rows(wdados).Cells(2).Value).Substring(8, 2) = "06" Then
                            Qtd06 = Trim(dgv.Rows(wdados).Cells(1).Value)
                        End If
                        If Trim(dgv.Rows(wdados).Cells(2).Value).Substring(8, 2) = "07" Then
                            Qtd07 = Trim(dgv.Rows(wdados).Cells(1).Value)
                        End If
                        If Trim(dgv.Rows(wdados).Cells(2).Value).Substring(8, 2) = "08" Then
                            Qtd08 = Trim(dgv.Rows(wdados).Cells(1).Value)
                        End If
                        If Trim(dgv.Rows(wdados).Cells(2).Value).Substring(8, 2) = "09" Then
                            Qtd09 = Trim(dgv.Rows(wdados).Cells(1).Value)
                        End If
                        If Trim(dgv.Rows(wdados).Cells(2).Value).Substring(8, 2) = "10" Then
                            Qtd10 = Trim(dgv.Rows(wdados).Cells(1).Value)
                        End If


                        Dim cl As New ClnProduto
                        With cl
                            .CodigoBar = Trim(dgv.Rows(wdados).Cells(2).Value).Substring(0, 8)
                            .Cor = Trim(dgv.Rows(wdados).Cells(2).Value).Substring(10, 2)
                            ' The destination is the store in the selected dgv2 row, the same
                            ' store whose items fill dgv.
                            .Desti = Trim(dgv2.CurrentRow.Cells(0).Value)
                            ' Each confirmed row adds the qtd column of the row in its size slot.
                            .Qtd01 = Qtd01
                            .Qtd02 = Qtd02
                            .Qtd03 = Qtd03
                            .Qtd04 = Qtd04
                            .Qtd05 = Qtd05
                            .Qtd06 = Qtd06
                            .Qtd07 = Qtd07
                            .Qtd08 = Qtd08
                            .Qtd09 = Qtd09
                            .Qtd10 = Qtd10
                        End With
                        ' The color from the barcode set above is replaced here: it becomes the
                        ' product's registered color, or "01" when PesqProd finds no product.
                        Dim cor As String = "01"
                        Dim referencia As String = ""
                        Dim wrst1 As SqlClient.SqlDataReader

                        ' The lookup uses the first 8 barcode characters, the same product code
                        ' given to CodigoBar.
                        wrst1 = cl.PesqProd(Trim(dgv.Rows(wdados).Cells(2).Value).Substring(0, 8))
                        If wrst1.Read Then
                            cor = wrst1("cor")
                            referencia = wrst1("reffor")
                        End If
                        ' The reader is closed before the update calls below, which run their own
                        ' commands.
                        wrst1.Close()
                        With cl
                            .Cor = cor
                        End With
                        ' Restock first, then status. This order is what lets a failed restock
                        ' leave the row blank for a retry.
                        cl.AtuaTEntLoj2()
                        cd.AtuaDefeitos()
                    Catch ex As Exception
                    End Try
                End If
                wdados = wdados + 1
            End While

            ' Only the detail grids are refreshed, so the new statuses show; dgv2 and the dgv
            ' selection are left as they were.
            CarregaGrid()
            CarregaGrid3()

        End If

    End Sub

    ''' <summary>
    ''' Refuses only the current dgv row, and only if its status is still blank. Refusing changes
    ''' the status to R without any restock.
    ''' </summary>
    Private Sub btnRecusar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecusar.Click
        If dgv.RowCount > 0 Then

            Dim result As Integer = MessageBox.Show("Deseja Recusar este item? ", "* * Atenção * *", MessageBoxButtons.YesNo)

            If result = DialogResult.Yes Then
                Dim cl As New ClnVendas
                ' A row that already has a status (A or R) cannot be refused, which keeps a
                ' confirmed, restocked item from being changed.
                If Trim(dgv.CurrentRow.Cells(5).Value) = "" Then
                    With cl
                        .Estatus = "R"
                        .Sequencia = Trim(dgv.CurrentRow.Cells(0).Value)
                    End With
                    cl.AtuaDefeitos()
                    CarregaGrid()
                    CarregaGrid3()
                Else
                    MessageBox.Show("Não é Possivel recusar. Item já possui um Estatus..", "* * * Opa * * *")
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Selecting a store reloads both detail grids for it and recomputes lblTotal from the new dgv
    ''' rows.
    ''' </summary>
    Private Sub dgv2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv2.Click
        lblLoja.Text = Trim(dgv2.CurrentRow.Cells(1).Value)
        CarregaGrid()
        CarregaGrid3()
        wdados = 0
        lblTotal.Text = 0

        While wdados <= dgv.RowCount - 1
            lblTotal.Text = lblTotal.Text + dgv.Rows(wdados).Cells(1).Value
            wdados = wdados + 1
        End While
    End Sub
End Class
