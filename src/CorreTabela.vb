''' <summary>
''' Loads the table returned by ClnVendas.LTTabela into the grid and offers two batch passes over
''' its rows. Both passes are driven by the shared row index wDados and end by showing a message and
''' closing the form. Processar first fills in missing colours from the product lookup. It then
''' walks the grid once, merging each run of adjacent rows with equal barcode, colour and store into
''' the run's first sequence and deleting the later ones. Acerta passes to ExcPLoja every column 1
''' value that finds no product. Neither pass reloads the grid, so the rows they compare are the
''' ones read at startup.
''' </summary>
Public Class CorreTabela
    ''' <summary>
    ''' Row index shared by both batch passes; each resets it to 0 before walking the grid, and the
    ''' merge loop in btnProcessar also advances it from inside its inner test.
    ''' </summary>
    Dim wDados As Integer = 0

    ''' <summary>
    ''' Binds the first table of LTTabela("") to the grid and sizes the named columns; positions 0
    ''' to 13 are the ones the batch passes read as sequence, barcode, colour, store and ten
    ''' quantities.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim sClnVendas As New ClnVendas
            dgv.DataSource = sClnVendas.LTTabela("").Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgv.Columns("Sequencia").Width = 60
            dgv.Columns("Barras").Width = 60
            dgv.Columns("Cor").Width = 50
            dgv.Columns("Loja").Width = 40
            dgv.Columns("Qtd01").Width = 40
            dgv.Columns("Qtd02").Width = 40
            dgv.Columns("Qtd03").Width = 40
            dgv.Columns("Qtd04").Width = 40
            dgv.Columns("Qtd05").Width = 40
            dgv.Columns("Qtd06").Width = 40
            dgv.Columns("Qtd07").Width = 40
            dgv.Columns("Qtd08").Width = 40
            dgv.Columns("Qtd09").Width = 40
            dgv.Columns("Qtd10").Width = 40

            With dgv.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(12)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(13)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
            ' A message appears only when binding itself failed; an error after the grid has a
            ' source, such as a missing column name, skips the remaining formatting without
            ' notice.
            If dgv.DataSource Is Nothing Then MessageBox.Show(ex.Message, "Atenção")

        End Try
    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Close()
    End Sub

    Private Sub CorreTabela_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        CarregaGrid()
        ' Shows RowCount minus one, the same value the batch loops use as their last index.
        lblLinha.Text = dgv.RowCount - 1
    End Sub

    Private Sub btnProcessar_Click(sender As System.Object, e As System.EventArgs) Handles btnProcessar.Click
        Dim Cor01, Seq01, Seq02, Barras, Barr01 As String
        Dim Cor02, CorProd, Loja, Loja02 As String
        Dim Qtd01, Qtd02, Qtd03, Qtd04, Qtd05, Qtd06, Qtd07, Qtd08, Qtd09, Qtd10 As String
        ' The bar covers indexes 0 to RowCount-1; only the merge pass below moves it.
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = dgv.RowCount - 1
        ProgressBar1.Step = 1
        wDados = 0
        Dim VezGrava As Integer = 0
        CorProd = ""
        While wDados <= dgv.RowCount - 1
            ' First pass: a row with a blank colour gets the colour of the product found by its
            ' column 1 barcode, written to its sequence through AtuaSeqPLoja; a barcode with no
            ' product writes an empty colour.
            If Trim(dgv.Rows(wDados).Cells(2).Value) = "" Then ' se não tiver cor
                Dim sClnProduto As New ClnProduto
                Dim dr As SqlClient.SqlDataReader = sClnProduto.Pesqui(Trim(dgv.Rows(wDados).Cells(1).Value))
                If dr.Read Then
                    CorProd = dr("cor")
                Else
                    CorProd = ""
                End If
                dr.Close()
                With sClnProduto
                    .Sequencia = Trim(dgv.Rows(wDados).Cells(0).Value)
                    .Cor = CorProd
                End With
                sClnProduto.AtuaSeqPLoja()
                ' Every 101st update shows a modal box that pauses the batch until it is
                ' dismissed, because VezGrava counts 0 to 100 and then resets.
                If VezGrava = 100 Then
                    MessageBox.Show("..Aguardando...", "TEMPO GRAVANDO")
                    VezGrava = 0
                Else
                    VezGrava = VezGrava + 1
                End If
            End If
            wDados = wDados + 1
        End While
        ' Second pass: the grid is not reloaded, so colours filled in above still compare as blank
        ' here, and only adjacent rows are merged, so equal keys separated by another key stay
        ' apart.
        wDados = 0
        Dim Vezes As Integer = 0
        lblDup.Text = 0
AntProdSeq:
        While wDados <= dgv.RowCount - 1

            ProgressBar1.Value = wDados

            ' The current row becomes the base of a run; its sequence receives the merged
            ' quantities.
            Seq01 = dgv.Rows(wDados).Cells(0).Value
            Barras = Trim(dgv.Rows(wDados).Cells(1).Value)
            Cor01 = Trim(dgv.Rows(wDados).Cells(2).Value)
            Loja = Trim(dgv.Rows(wDados).Cells(3).Value)
            Qtd01 = dgv.Rows(wDados).Cells(4).Value
            Qtd02 = dgv.Rows(wDados).Cells(5).Value
            Qtd03 = dgv.Rows(wDados).Cells(6).Value
            Qtd04 = dgv.Rows(wDados).Cells(7).Value
            Qtd05 = dgv.Rows(wDados).Cells(8).Value
            Qtd06 = dgv.Rows(wDados).Cells(9).Value
            Qtd07 = dgv.Rows(wDados).Cells(10).Value
            Qtd08 = dgv.Rows(wDados).Cells(11).Value
            Qtd09 = dgv.Rows(wDados).Cells(12).Value
            Qtd10 = dgv.Rows(wDados).Cells(13).Value

            ' wDados now points at the candidate row that is compared against the base.
            wDados = wDados + 1
            If wDados <= dgv.RowCount - 1 Then
                Seq02 = Trim(dgv.Rows(wDados).Cells(0).Value) ' Sequencia para excluir caso tenha duplicidade
                Barr01 = Trim(dgv.Rows(wDados).Cells(1).Value)
                Cor02 = Trim(dgv.Rows(wDados).Cells(2).Value)
                Loja02 = Trim(dgv.Rows(wDados).Cells(3).Value)

AntGravaProd:
                ' Example: rows with sequences 1, 2 and 3 share barcode, colour and store, and row
                ' 4 differs. Sequence 1 is written with the quantities of 2, and 2 is deleted.
                ' Then 1 is written with the quantities of 3, and 3 is deleted. Row 4 fails the
                ' test and becomes the next base. Quantities are replaced by the later row's
                ' values, not added.
                If Barras = Barr01 And Cor01 = Cor02 And Loja = Loja02 Then

                    Qtd01 = dgv.Rows(wDados).Cells(4).Value
                    Qtd02 = dgv.Rows(wDados).Cells(5).Value
                    Qtd03 = dgv.Rows(wDados).Cells(6).Value
                    Qtd04 = dgv.Rows(wDados).Cells(7).Value
                    Qtd05 = dgv.Rows(wDados).Cells(8).Value
                    Qtd06 = dgv.Rows(wDados).Cells(9).Value
                    Qtd07 = dgv.Rows(wDados).Cells(10).Value
                    Qtd08 = dgv.Rows(wDados).Cells(11).Value
                    Qtd09 = dgv.Rows(wDados).Cells(12).Value
                    Qtd10 = dgv.Rows(wDados).Cells(13).Value
                    Dim sClnProduto As New ClnProduto
                    With sClnProduto
                        .Sequencia = Seq01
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
                    ' AtProdLoja writes the ten quantities under Seq01, then ExcPLoja removes the
                    ' candidate row by its own sequence.
                    sClnProduto.AtProdLoja()
                    sClnProduto.ExcPLoja(Seq02)
                    wDados = wDados + 1
                    ' Past the last row, Barr01 becomes an end marker so the repeated test fails
                    ' and control returns to the While, whose condition then also ends the loop.
                    If wDados > dgv.RowCount - 1 Then
                        Barr01 = "Parar"
                    Else
                        Seq02 = Trim(dgv.Rows(wDados).Cells(0).Value)
                        Barr01 = Trim(dgv.Rows(wDados).Cells(1).Value)
                        Cor02 = Trim(dgv.Rows(wDados).Cells(2).Value)
                        Loja02 = Trim(dgv.Rows(wDados).Cells(3).Value)
                        ' Vezes counts only matches that still have a row after them, so a match
                        ' on the final row is not counted.
                        Vezes = Vezes + 1
                        lblDup.Text = Vezes
                        ProgressBar1.Value = wDados
                        lblDup.Refresh()
                    End If
                    ' Re-tests the same base against the new candidate; a failed test drops back
                    ' to the While with wDados on the non-matching row, which becomes the next
                    ' base.
                    GoTo AntGravaProd
                End If
            End If
        End While
        MessageBox.Show("Processo Concluido.", "Atenção")
        Me.Close()
    End Sub


    ''' <summary>
    ''' Walks every row and looks up its column 1 value with Pesqui; when no product is found, that
    ''' same value is passed to ExcPLoja.
    ''' </summary>
    Private Sub btnAcerta_Click(sender As System.Object, e As System.EventArgs) Handles btnAcerta.Click
        Dim BarrasVer, Barras As String
        Dim VezGrava As Integer = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = dgv.RowCount - 1
        ProgressBar1.Step = 1
        wDados = 0
        Barras = ""
        BarrasVer = ""
        While wDados <= dgv.RowCount - 1

            Barras = Trim(dgv.Rows(wDados).Cells(0).Value)
            BarrasVer = Trim(dgv.Rows(wDados).Cells(1).Value)
            Dim sClnProduto As New ClnProduto
            Dim dr As SqlClient.SqlDataReader = sClnProduto.Pesqui(BarrasVer)
            If dr.Read Then
            Else
                sClnProduto.ExcPLoja(BarrasVer)
            End If
            dr.Close()
            ' Modal pause every 71 rows, since VezGrava counts 0 to 70 before resetting.
            If VezGrava = 70 Then
                MessageBox.Show("..Aguardando...", "TEMPO GRAVANDO")
                VezGrava = 0
            Else
                VezGrava = VezGrava + 1
            End If
            wDados = wDados + 1
            ' After the last row wDados equals RowCount, one above Maximum, and ProgressBar
            ' rejects a Value above Maximum, so the guard skips that final update.
            If wDados <= ProgressBar1.Maximum Then
                ProgressBar1.Value = wDados
            End If
            lblDup.Text = wDados
            lblDup.Refresh()
        End While
        ' The form closes after the summary, so the grid is never shown again in its processed
        ' state.
        MessageBox.Show("Processo Concluido.", "Atenção")
        Me.Close()

    End Sub
End Class
