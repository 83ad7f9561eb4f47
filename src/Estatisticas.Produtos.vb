' Refreshes the statistics form for one product, chosen either by clicking the product grid or by
' searching for it by the code in column 0 or column 10. Both handlers run the same steps in
' order. They pick the product row, reload five grids, and write a total column into three of
' them. Then they fill forty size-name labels from the product's grade, show the product photo,
' and find the product's row in dgvRankFor to derive daily averages and a stock-duration estimate
' over the dtpData to dtpData2 period. Later steps read dgvProdutos.CurrentRow and
' dgvRankFor.CurrentRow, so selecting those rows has to come first, and the form-level counter
' wdados is reused by every loop.
Imports System.Data.SqlClient

Partial Public Class Estatisticas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works from whatever row of dgvProdutos is current after the click. The grids are reloaded
    ''' before the totals are written, so the totals are computed from the freshly loaded rows.
    ''' </summary>
    Private Sub dgvProdutos_Click(sender As Object, e As EventArgs) Handles dgvProdutos.Click

        CarregaGrid3()
        CarregaGrid4()
        CarregaGrid7()
        CarregaGrid8()
        CarregaGrid9()

        wdados = 0
        For wdados = 0 To dgvVenda.RowCount - 1
            ' Cell 12 gets the sum of the ten size columns in cells 2 to 11; for example,
            ' quantities 1 through 10 in those cells give 55.
            dgvVenda.Rows(wdados).Cells(12).Value = (dgvVenda.Rows(wdados).Cells(2).Value + dgvVenda.Rows(wdados).Cells(3).Value + dgvVenda.Rows(wdados).Cells(4).Value + dgvVenda.Rows(wdados).Cells(5).Value + dgvVenda.Rows(wdados).Cells(6).Value + dgvVenda.Rows(wdados).Cells(7).Value + dgvVenda.Rows(wdados).Cells(8).Value + dgvVenda.Rows(wdados).Cells(9).Value + dgvVenda.Rows(wdados).Cells(10).Value + dgvVenda.Rows(wdados).Cells(11).Value)
            dgvVenda.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next

        wdados = 0
        For wdados = 0 To dgvVendaG.RowCount - 1
            dgvVendaG.Rows(wdados).Cells(12).Value = (dgvVendaG.Rows(wdados).Cells(2).Value + dgvVendaG.Rows(wdados).Cells(3).Value + dgvVendaG.Rows(wdados).Cells(4).Value + dgvVendaG.Rows(wdados).Cells(5).Value + dgvVendaG.Rows(wdados).Cells(6).Value + dgvVendaG.Rows(wdados).Cells(7).Value + dgvVendaG.Rows(wdados).Cells(8).Value + dgvVendaG.Rows(wdados).Cells(9).Value + dgvVendaG.Rows(wdados).Cells(10).Value + dgvVendaG.Rows(wdados).Cells(11).Value)
            dgvVendaG.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next

        wdados = 0
        For wdados = 0 To dgvEGeralCor.RowCount - 1
            ' In this grid the sizes sit one column earlier, in cells 1 to 10, so the total goes
            ' to cell 11 rather than 12.
            dgvEGeralCor.Rows(wdados).Cells(11).Value = (dgvEGeralCor.Rows(wdados).Cells(1).Value + dgvEGeralCor.Rows(wdados).Cells(2).Value + dgvEGeralCor.Rows(wdados).Cells(3).Value + dgvEGeralCor.Rows(wdados).Cells(4).Value + dgvEGeralCor.Rows(wdados).Cells(5).Value + dgvEGeralCor.Rows(wdados).Cells(6).Value + dgvEGeralCor.Rows(wdados).Cells(7).Value + dgvEGeralCor.Rows(wdados).Cells(8).Value + dgvEGeralCor.Rows(wdados).Cells(9).Value + dgvEGeralCor.Rows(wdados).Cells(10).Value)
            dgvEGeralCor.Rows(wdados).Cells(11).Style.BackColor = Color.Lavender
        Next

        ' A failed lookup is swallowed. The size labels are then blanked so no name from the
        ' previous product is left beside the new grids.
        Try

            Dim Pesqui = New ClnProduto
            Dim Ds As SqlDataReader
            ' The product is looked up by the code in column 0 of the selected row, and its grade
            ' value then selects which size names are read.
            Ds = Pesqui.Pesqui(dgvProdutos.CurrentRow.Cells(0).Value)

            If Ds.Read Then
                cGra = Ds.Item("grade")
                Dim Ds2 As SqlDataReader
                Ds2 = Pesqui.ListarGrade(cGra)

                ' Each row the grade query returns overwrites the same labels, so if several rows
                ' come back the last one is shown. The two Label groups get the same ten names,
                ' and lblT01 to lblT10 and lblT11 to lblT20 copy them again, so all forty labels
                ' show one set of ten sizes in the same order.
                Do While Ds2.Read
                    Label19.Text = Ds2.Item("tam01")
                    Label18.Text = Ds2.Item("tam02")
                    Label17.Text = Ds2.Item("tam03")
                    Label15.Text = Ds2.Item("tam04")
                    Label14.Text = Ds2.Item("tam05")
                    Label13.Text = Ds2.Item("tam06")
                    Label12.Text = Ds2.Item("tam07")
                    Label11.Text = Ds2.Item("tam08")
                    Label10.Text = Ds2.Item("tam09")
                    Label9.Text = Ds2.Item("tam10")
                    Label45.Text = Ds2.Item("tam01")
                    Label44.Text = Ds2.Item("tam02")
                    Label43.Text = Ds2.Item("tam03")
                    Label42.Text = Ds2.Item("tam04")
                    Label41.Text = Ds2.Item("tam05")
                    Label40.Text = Ds2.Item("tam06")
                    Label39.Text = Ds2.Item("tam07")
                    Label38.Text = Ds2.Item("tam08")
                    Label37.Text = Ds2.Item("tam09")
                    Label35.Text = Ds2.Item("tam10")
                    lblT01.Text = Label45.Text
                    lblT02.Text = Label44.Text
                    lblT03.Text = Label43.Text
                    lblT04.Text = Label42.Text
                    lblT05.Text = Label41.Text
                    lblT06.Text = Label40.Text
                    lblT07.Text = Label39.Text
                    lblT08.Text = Label38.Text
                    lblT09.Text = Label37.Text
                    lblT10.Text = Label35.Text
                    lblT11.Text = Label45.Text
                    lblT12.Text = Label44.Text
                    lblT13.Text = Label43.Text
                    lblT14.Text = Label42.Text
                    lblT15.Text = Label41.Text
                    lblT16.Text = Label40.Text
                    lblT17.Text = Label39.Text
                    lblT18.Text = Label38.Text
                    lblT19.Text = Label37.Text
                    lblT20.Text = Label35.Text

                Loop
                Ds2.Close()

            End If
            Ds.Close()

        Catch ex As Exception
            For Each lbl As Label In New Label() {Label19, Label18, Label17, Label15, Label14, Label13, Label12, Label11, Label10, Label9, Label45, Label44, Label43, Label42, Label41, Label40, Label39, Label38, Label37, Label35, lblT01, lblT02, lblT03, lblT04, lblT05, lblT06, lblT07, lblT08, lblT09, lblT10, lblT11, lblT12, lblT13, lblT14, lblT15, lblT16, lblT17, lblT18, lblT19, lblT20}
                lbl.Text = ""
            Next

        End Try

        Try
            ' The photo file is named after the trimmed code in column 10 and looked for in the
            ' FotoPro folder under Login.wLocalFPro. If it is missing, Produto.jpg from the
            ' FotoPro folder beside the program is shown; if that is missing too, or anything here
            ' throws, the previous photo stays.
            If System.IO.File.Exists(Login.wLocalFPro & "\FotoPro\" & Trim(dgvProdutos.CurrentRow.Cells(10).Value) & ".jpg") Then
                TrocaFoto(Login.wLocalFPro & "\FotoPro\" & Trim(dgvProdutos.CurrentRow.Cells(10).Value) & ".jpg")
                picFoto.SizeMode = PictureBoxSizeMode.StretchImage
            Else
                If System.IO.File.Exists(Application.StartupPath & "\FotoPro\Produto.jpg") Then
                    TrocaFoto(Application.StartupPath & "\FotoPro\Produto.jpg")
                    picFoto.SizeMode = PictureBoxSizeMode.StretchImage
                End If
            End If
        Catch ex As Exception

        End Try


        wdados = 0
        Dim bAchouFor As Boolean = False
        ' Column 9 of the product and column 0 of each ranking row are compared as strings, so a
        ' number and a text value with the same digits still match.
        Do While dgvProdutos.CurrentRow IsNot Nothing AndAlso wdados <= dgvRankFor.RowCount - 1
            If CStr(dgvRankFor.Rows(wdados).Cells(0).Value) = CStr(dgvProdutos.CurrentRow.Cells(9).Value) Then
                dgvRankFor.CurrentCell() = dgvRankFor(0, wdados)
                bAchouFor = True
                ' Jumps past the last row so only the first match is selected. If nothing matches,
                ' the two supplier figures below are left blank.
                wdados = dgvRankFor.RowCount
            End If
            wdados += 1
        Loop

        Try
            ' The day count includes both ends of the period: a start and end nine days apart give
            ' 9 + 1 = 10, so 50 pieces in column 3 show as 5.00 per day.
            lblMedPec.Text = Format(Convert.ToDouble(dgvProdutos.CurrentRow.Cells(3).Value / (DateDiff(DateInterval.Day, dtpData.Value, dtpData2.Value) + 1)), "##,##0.00")
            If bAchouFor Then
                ' Reads the ranking row selected above; its column 2 over the same day count gives
                ' the daily movement.
                lblMovPcDia.Text = Format(Convert.ToDouble(dgvRankFor.CurrentRow.Cells(2).Value / (DateDiff(DateInterval.Day, dtpData.Value, dtpData2.Value) + 1)), "##,##0.00")
                ' Column 3 is divided by the label's text rather than the unrounded rate, so the
                ' two-decimal value is what counts: 120 over 3.00 gives Est. para 40 Dias.
                lblEstPara.Text = "Est. para " & Format(Convert.ToDouble(dgvRankFor.CurrentRow.Cells(3).Value / lblMovPcDia.Text), "##,##0") & " Dias"
            Else
                lblMovPcDia.Text = ""
                lblEstPara.Text = ""
            End If
        Catch ex As Exception
            ' Any failure, such as no current product row, blanks all three figures together.
            lblMedPec.Text = ""
            lblMovPcDia.Text = ""
            lblEstPara.Text = ""
        End Try


    End Sub

    ''' <summary>
    ''' Finds the first product row whose column 0 equals the search text exactly when the combo
    ''' reads Localizar BARRAS, or whose column 10 does for any other choice. That row is made
    ''' current and its grids and photo are loaded. If nothing matches, the steps after the search
    ''' still run for whichever row was already current.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click

        wdados = 0
        If cmbPesquisa.Text = "Localizar BARRAS" Then
            Do While wdados <= dgvProdutos.RowCount - 1
                If CStr(dgvProdutos.Rows(wdados).Cells(0).Value) = txtProduto.Text Then
                    dgvProdutos.CurrentCell() = dgvProdutos(0, wdados)

                    CarregaGrid3()
                    CarregaGrid4()
                    CarregaGrid7()
                    CarregaGrid8()
                    CarregaGrid9()

                    If System.IO.File.Exists(Login.wLocalFPro & "\FotoPro\" & Trim(dgvProdutos.CurrentRow.Cells(10).Value) & ".jpg") Then
                        TrocaFoto(Login.wLocalFPro & "\FotoPro\" & Trim(dgvProdutos.CurrentRow.Cells(10).Value) & ".jpg")
                        picFoto.SizeMode = PictureBoxSizeMode.StretchImage
                    Else
                        If System.IO.File.Exists(Application.StartupPath & "\FotoPro\Produto.jpg") Then
                            TrocaFoto(Application.StartupPath & "\FotoPro\Produto.jpg")
                            picFoto.SizeMode = PictureBoxSizeMode.StretchImage
                        End If
                    End If

                    ' Setting the counter to RowCount, followed by the increment below, ends the
                    ' loop right after the first match.
                    wdados = dgvProdutos.RowCount
                End If
                wdados += 1
            Loop
        Else
            Do While wdados <= dgvProdutos.RowCount - 1
                If CStr(dgvProdutos.Rows(wdados).Cells(10).Value) = txtProduto.Text Then
                    dgvProdutos.CurrentCell() = dgvProdutos(0, wdados)

                    CarregaGrid3()
                    CarregaGrid4()
                    CarregaGrid7()
                    CarregaGrid8()
                    CarregaGrid9()

                    If System.IO.File.Exists(Login.wLocalFPro & "\FotoPro\" & Trim(dgvProdutos.CurrentRow.Cells(10).Value) & ".jpg") Then
                        TrocaFoto(Login.wLocalFPro & "\FotoPro\" & Trim(dgvProdutos.CurrentRow.Cells(10).Value) & ".jpg")
                        picFoto.SizeMode = PictureBoxSizeMode.StretchImage
                    Else
                        If System.IO.File.Exists(Application.StartupPath & "\FotoPro\Produto.jpg") Then
                            TrocaFoto(Application.StartupPath & "\FotoPro\Produto.jpg")
                            picFoto.SizeMode = PictureBoxSizeMode.StretchImage
                        End If
                    End If

                    ' As in the branch above, this ends the loop after the first matching row.
                    wdados = dgvProdutos.RowCount
                End If
                wdados += 1
            Loop
        End If

        ' The totals are recomputed after the search whether or not a row matched, using the same
        ' columns as the click handler.
        wdados = 0
        For wdados = 0 To dgvVenda.RowCount - 1
            dgvVenda.Rows(wdados).Cells(12).Value = (dgvVenda.Rows(wdados).Cells(2).Value + dgvVenda.Rows(wdados).Cells(3).Value + dgvVenda.Rows(wdados).Cells(4).Value + dgvVenda.Rows(wdados).Cells(5).Value + dgvVenda.Rows(wdados).Cells(6).Value + dgvVenda.Rows(wdados).Cells(7).Value + dgvVenda.Rows(wdados).Cells(8).Value + dgvVenda.Rows(wdados).Cells(9).Value + dgvVenda.Rows(wdados).Cells(10).Value + dgvVenda.Rows(wdados).Cells(11).Value)
            dgvVenda.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next

        wdados = 0
        For wdados = 0 To dgvVendaG.RowCount - 1
            dgvVendaG.Rows(wdados).Cells(12).Value = (dgvVendaG.Rows(wdados).Cells(2).Value + dgvVendaG.Rows(wdados).Cells(3).Value + dgvVendaG.Rows(wdados).Cells(4).Value + dgvVendaG.Rows(wdados).Cells(5).Value + dgvVendaG.Rows(wdados).Cells(6).Value + dgvVendaG.Rows(wdados).Cells(7).Value + dgvVendaG.Rows(wdados).Cells(8).Value + dgvVendaG.Rows(wdados).Cells(9).Value + dgvVendaG.Rows(wdados).Cells(10).Value + dgvVendaG.Rows(wdados).Cells(11).Value)
            dgvVendaG.Rows(wdados).Cells(12).Style.BackColor = Color.Gold
        Next

        wdados = 0
        For wdados = 0 To dgvEGeralCor.RowCount - 1
            dgvEGeralCor.Rows(wdados).Cells(11).Value = (dgvEGeralCor.Rows(wdados).Cells(1).Value + dgvEGeralCor.Rows(wdados).Cells(2).Value + dgvEGeralCor.Rows(wdados).Cells(3).Value + dgvEGeralCor.Rows(wdados).Cells(4).Value + dgvEGeralCor.Rows(wdados).Cells(5).Value + dgvEGeralCor.Rows(wdados).Cells(6).Value + dgvEGeralCor.Rows(wdados).Cells(7).Value + dgvEGeralCor.Rows(wdados).Cells(8).Value + dgvEGeralCor.Rows(wdados).Cells(9).Value + dgvEGeralCor.Rows(wdados).Cells(10).Value)
            dgvEGeralCor.Rows(wdados).Cells(11).Style.BackColor = Color.Lavender
        Next

        ' Same grade lookup as in the click handler. Failures are swallowed and blank the size
        ' names.
        Try

            Dim Pesqui = New ClnProduto
            Dim Ds As SqlDataReader
            ' With no current row this line throws, which lands in the Catch and blanks all forty
            ' size labels.
            Ds = Pesqui.Pesqui(dgvProdutos.CurrentRow.Cells(0).Value)

            If Ds.Read Then
                cGra = Ds.Item("grade")
                Dim Ds2 As SqlDataReader
                Ds2 = Pesqui.ListarGrade(cGra)

                Do While Ds2.Read
                    Label19.Text = Ds2.Item("tam01")
                    Label18.Text = Ds2.Item("tam02")
                    Label17.Text = Ds2.Item("tam03")
                    Label15.Text = Ds2.Item("tam04")
                    Label14.Text = Ds2.Item("tam05")
                    Label13.Text = Ds2.Item("tam06")
                    Label12.Text = Ds2.Item("tam07")
                    Label11.Text = Ds2.Item("tam08")
                    Label10.Text = Ds2.Item("tam09")
                    Label9.Text = Ds2.Item("tam10")
                    Label45.Text = Ds2.Item("tam01")
                    Label44.Text = Ds2.Item("tam02")
                    Label43.Text = Ds2.Item("tam03")
                    Label42.Text = Ds2.Item("tam04")
                    Label41.Text = Ds2.Item("tam05")
                    Label40.Text = Ds2.Item("tam06")
                    Label39.Text = Ds2.Item("tam07")
                    Label38.Text = Ds2.Item("tam08")
                    Label37.Text = Ds2.Item("tam09")
                    Label35.Text = Ds2.Item("tam10")
                    lblT01.Text = Label45.Text
                    lblT02.Text = Label44.Text
                    lblT03.Text = Label43.Text
                    lblT04.Text = Label42.Text
                    lblT05.Text = Label41.Text
                    lblT06.Text = Label40.Text
                    lblT07.Text = Label39.Text
                    lblT08.Text = Label38.Text
                    lblT09.Text = Label37.Text
                    lblT10.Text = Label35.Text
                    lblT11.Text = Label45.Text
                    lblT12.Text = Label44.Text
                    lblT13.Text = Label43.Text
                    lblT14.Text = Label42.Text
                    lblT15.Text = Label41.Text
                    lblT16.Text = Label40.Text
                    lblT17.Text = Label39.Text
                    lblT18.Text = Label38.Text
                    lblT19.Text = Label37.Text
                    lblT20.Text = Label35.Text

                Loop
                Ds2.Close()

            End If
            Ds.Close()

        Catch ex As Exception
            For Each lbl As Label In New Label() {Label19, Label18, Label17, Label15, Label14, Label13, Label12, Label11, Label10, Label9, Label45, Label44, Label43, Label42, Label41, Label40, Label39, Label38, Label37, Label35, lblT01, lblT02, lblT03, lblT04, lblT05, lblT06, lblT07, lblT08, lblT09, lblT10, lblT11, lblT12, lblT13, lblT14, lblT15, lblT16, lblT17, lblT18, lblT19, lblT20}
                lbl.Text = ""
            Next

        End Try


        ' The product's row in the ranking is selected as the click does, so the movement and
        ' stock figures are the product's; without one they are left blank.
        Dim bAchouFor As Boolean = False
        ' Every ranking row is visited, and the flag keeps the first match as the selected row
        ' even if a later row matches too.
        For wdados = 0 To dgvRankFor.RowCount - 1
            If Not bAchouFor AndAlso dgvProdutos.CurrentRow IsNot Nothing AndAlso CStr(dgvRankFor.Rows(wdados).Cells(0).Value) = CStr(dgvProdutos.CurrentRow.Cells(9).Value) Then
                dgvRankFor.CurrentCell() = dgvRankFor(0, wdados)
                bAchouFor = True
            End If
        Next
        Try
            ' Same inclusive day count as in the click handler: a period nine days long end to end
            ' divides by 10.
            lblMedPec.Text = Format(Convert.ToDouble(dgvProdutos.CurrentRow.Cells(3).Value / (DateDiff(DateInterval.Day, dtpData.Value, dtpData2.Value) + 1)), "##,##0.00")
            ' Cleared before the check so the figures of the previously shown product cannot
            ' remain beside this one.
            lblMovPcDia.Text = ""
            lblEstPara.Text = ""
            If bAchouFor Then
                lblMovPcDia.Text = Format(Convert.ToDouble(dgvRankFor.CurrentRow.Cells(2).Value / (DateDiff(DateInterval.Day, dtpData.Value, dtpData2.Value) + 1)), "##,##0.00")
                ' As in the click handler, the estimate divides the stock in column 3 by the
                ' rounded rate shown in lblMovPcDia.
                lblEstPara.Text = "Est. para " & Format(Convert.ToDouble(dgvRankFor.CurrentRow.Cells(3).Value / lblMovPcDia.Text), "##,##0") & " Dias"
            End If
        Catch ex As Exception
            lblMedPec.Text = ""
            lblMovPcDia.Text = ""
            lblEstPara.Text = ""
        End Try


    End Sub

    ''' <summary>
    ''' Replaces the picture box image with one loaded from caminho. The old image is disposed only
    ''' after the new one is assigned, so the control never holds a disposed image, and
    ''' Image.FromFile keeps the old file locked until that dispose. If loading throws, the old
    ''' image stays shown and is not disposed.
    ''' </summary>
    Private Sub TrocaFoto(caminho As String)
        Dim antiga As Image = picFoto.Image
        picFoto.Image = Image.FromFile(caminho)
        If antiga IsNot Nothing Then antiga.Dispose()
    End Sub


End Class
