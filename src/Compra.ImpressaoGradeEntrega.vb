' Prints a purchase order's delivery grid, splitting each item's quantity across branches and
' sizes. BeginPrint resets the shared counters wdados2 (the item row in dgvItens) and wdados (the
' branch row in dgvFiliais), and each PrintPage call then carries on from wdados2. On each page,
' PrintPage draws the order header from the form's controls, then handles as many items as fit: it
' loads the item's size labels through ClnProduto and, for each branch, loads a percentage and ten
' size weights. It draws one row for each branch with a positive percentage and asks for another
' page while items remain.
Imports System.Drawing.Printing


Partial Public Class Compra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The preview's print button renders the grid again without passing through btnImprimir.
    ''' </summary>
    Private Sub m_PrintDocument2_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles m_PrintDocument2.BeginPrint
        ' With both counters at zero, the first PrintPage starts at item 0; if wdados2 kept its
        ' end value from an earlier print, the item loop would not run and the page would hold
        ' only the header.
        wdados = 0
        wdados2 = 0
    End Sub

    ''' <summary>
    ''' Handles one printed page of the delivery grid. The header is redrawn on every page. Item
    ''' rows continue from wdados2, which this handler advances (BeginPrint resets it), so each page
    ''' picks up at the first item the previous page did not finish.
    ''' </summary>
    Private Sub m_PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument2.PrintPage

        Dim pn_lineas, pn_print, pn_topMargin, pn_leftMargin, pn_rightMargin, pn_bottomMargin As Single
        Dim tipoletra As Font

        Dim numlinea As Integer = 0
        Dim nunlinea2 As Integer
        Dim lapizNegro As Pen
        Dim chamada2 As Integer
        pn_print = 0
        nunlinea2 = 0
        ' pn_leftMargin holds the left edge and pn_rightMargin the right edge, and every
        ' horizontal rule runs from the first to the second.
        pn_leftMargin = e.MarginBounds.Left
        ' Rows are placed at this top plus numlinea times the Verdana 8 line height, so the extra
        ' 100 leaves room for the fixed-position header drawn below.
        pn_topMargin = e.MarginBounds.Top + 100
        pn_rightMargin = e.MarginBounds.Right
        pn_bottomMargin = e.MarginBounds.Bottom

        lapizNegro = New Pen(Color.Black, 1)

        ' The left edge is then fixed at 20 and no longer follows the page margins, while the
        ' right edge still comes from MarginBounds.Right, so the rules span from 20 to the right
        ' margin.
        pn_leftMargin = 20

        Dim wCod_fil As String = ""
        Dim wProduto As String = ""
        Dim wDescricao As String = ""
        Dim wCodCor As String = ""
        Dim wTam01F01 As String = ""
        Dim wTam02F01 As String = ""
        Dim wTam01F02 As String = ""
        Dim wTam02F02 As String = ""
        Dim wTam01F03 As String = ""
        Dim wTam02F03 As String = ""
        Dim wTam01F04 As String = ""
        Dim wTam02F04 As String = ""
        Dim wab As String = ""
        Dim wbc As String = ""
        Dim wVarejo As String = ""
        Dim wSoma As String = ""
        Dim wAlfa As String = ""
        Dim wBeta As String = ""
        Dim wGama As String = ""
        Dim wTheta As String = ""
        Dim wGamaBeta As String = ""
        Dim wGamaAlfa As String = ""
        Dim wThetaGama As String = ""
        Dim wThetaBeta As String = ""
        Dim wThetaAlfa As String = ""
        Dim wDelta As String = ""
        Dim wpercente As String = ""
        Dim wtam01 As String = ""
        Dim wtam02 As String = ""
        Dim wtam03 As String = ""
        Dim wtam04 As String = ""
        Dim wtam05 As String = ""
        Dim wtam06 As String = ""
        Dim wtam07 As String = ""
        Dim wtam08 As String = ""
        Dim wtam09 As String = ""
        Dim wtam10 As String = ""
        Dim wCodigo As String = ""
        Dim watacado As String


        ' Many of these String locals hold numbers. VB converts them implicitly in the arithmetic
        ' and comparisons below, and Val is used where a sum must be numeric.
        watacado = 0
        tipoletra = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        Dim tipoletra5 As New System.Drawing.Font("Verdana", 15, FontStyle.Bold)
        Dim tipoletra6 As New System.Drawing.Font("Verdana", 12, FontStyle.Bold)
        Dim tipoletra7 As New System.Drawing.Font("Arial", 8)
        Dim tipoletra8 As New System.Drawing.Font("Verdana", 8)

        numlinea = 0
        chamada2 = 0

        Dim wSoma1 As String
        ' The header is drawn at absolute coordinates, not relative to the margins, so it comes
        ' out in the same place on every page.
        e.Graphics.DrawString("GRADE DE ENTREGA", tipoletra6, Brushes.Black, pn_leftMargin + 120, 25, New StringFormat)
        e.Graphics.DrawString("Usuario.:", tipoletra8, Brushes.Blue, pn_leftMargin + 610, 25, New StringFormat)
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, tipoletra8, Brushes.Blue, pn_leftMargin + 670, 25, New StringFormat)
        e.Graphics.DrawString(DateTime.Now.ToString, tipoletra8, Brushes.Blue, pn_leftMargin + 610, 45, New StringFormat)
        e.Graphics.DrawString("PED. Nº.: " + txtPedido.Text, tipoletra6, Brushes.Black, pn_leftMargin + 120, 45, New StringFormat)
        e.Graphics.DrawString("Fornecedor:", tipoletra8, Brushes.Black, pn_leftMargin, 95, New StringFormat)
        e.Graphics.DrawString(txtCod_for.Text + " " + txtNome.Text, tipoletra8, Brushes.Black, pn_leftMargin + 90, 95, New StringFormat)
        e.Graphics.DrawString("Telefone:", tipoletra8, Brushes.Black, pn_leftMargin + 400, 95, New StringFormat)
        e.Graphics.DrawString(mskTelefone.Text, tipoletra8, Brushes.Black, pn_leftMargin + 460, 95, New StringFormat)
        e.Graphics.DrawString("Entrega:", tipoletra8, Brushes.Black, pn_leftMargin + 600, 95, New StringFormat)
        e.Graphics.DrawString(dtpDatEntrega.Text, tipoletra8, Brushes.Black, pn_leftMargin + 660, 95, New StringFormat)
        e.Graphics.DrawString("Representante:", tipoletra8, Brushes.Black, pn_leftMargin, 125, New StringFormat)
        e.Graphics.DrawString(txtRepresenta.Text, tipoletra8, Brushes.Black, pn_leftMargin + 100, 125, New StringFormat)
        e.Graphics.DrawString("Telefone:", tipoletra8, Brushes.Black, pn_leftMargin + 400, 125, New StringFormat)
        e.Graphics.DrawString(mskTelefone.Text, tipoletra8, Brushes.Black, pn_leftMargin + 460, 125, New StringFormat)

        e.Graphics.DrawString("______________________________                          ________________________________", tipoletra8, Brushes.Black, pn_leftMargin + 50, 175, New StringFormat)
        e.Graphics.DrawString("         Representante                                                       Resp. pela Compra", tipoletra8, Brushes.Black, pn_leftMargin + 50, 195, New StringFormat)
        pn_print = 220

        ' The line budget is the margin height divided by the Arial 8 line height, minus 20 lines.
        ' For example, a height of 1000 and a line height of about 13.6 gives about 53.5 lines.
        pn_lineas = e.MarginBounds.Height / tipoletra7.GetHeight(e.Graphics) - 20

        pn_print = pn_print + 30
        ' numlinea starts at 7, which the loop condition uses to tell whether this is still the
        ' first item on the page.
        numlinea = numlinea + 7

        ' Stops after the last item, or before an item whose rows (two for its header and two
        ' per branch) would run past the line budget, unless it is the first on the page.
        Do While (numlinea = 7 Or numlinea + 2 + 2 * dgvFiliais.RowCount < pn_lineas) And (wdados2 <= dgvItens.RowCount - 1)
            ' Cells 10 to 19 hold the item's quantities for sizes 1 to 10. These are reduced by
            ' each branch's share below, and whatever is left over can be handed to the branch
            ' that completes 100 percent.
            wAlfa = dgvItens.Rows(wdados2).Cells(10).Value
            wBeta = dgvItens.Rows(wdados2).Cells(11).Value
            wGama = dgvItens.Rows(wdados2).Cells(12).Value
            wTheta = dgvItens.Rows(wdados2).Cells(13).Value
            wGamaBeta = dgvItens.Rows(wdados2).Cells(14).Value
            wGamaAlfa = dgvItens.Rows(wdados2).Cells(15).Value
            wThetaGama = dgvItens.Rows(wdados2).Cells(16).Value
            wThetaBeta = dgvItens.Rows(wdados2).Cells(17).Value
            wThetaAlfa = dgvItens.Rows(wdados2).Cells(18).Value
            wDelta = dgvItens.Rows(wdados2).Cells(19).Value
            wVarejo = dgvItens.Rows(wdados2).Cells(4).Value
            ' wSoma is the running total allocated to branches for this item, and it is compared
            ' against the item total in cell 4 (wVarejo).
            wSoma = 0

            ' Any lookup error is shown to the user, and the size labels then keep the values from
            ' the previous item on this page, or stay empty.
            Try
                Dim ClnGrade As New ClnProduto
                Dim rw7 As SqlClient.SqlDataReader
                ' The family code in cell 20 gives a grade. If the reader returns several rows,
                ' the last one wins; if it returns none, the field wGrade keeps whatever value it
                ' already had.
                rw7 = ClnGrade.ListarFami(dgvItens.Rows(wdados2).Cells(20).Value)
                While rw7.Read
                    wGrade = rw7("grade")
                End While
                rw7.Close()

                Dim ClnGrade2 As New ClnProduto
                Dim rw8 As SqlClient.SqlDataReader
                ' That grade's tam01 to tam10 values become the column labels for the ten size
                ' columns on this item's header row.
                rw8 = ClnGrade2.ListarGrade(wGrade)
                While rw8.Read = True
                    wtam01 = rw8("tam01")
                    wtam02 = rw8("tam02")
                    wtam03 = rw8("tam03")
                    wtam04 = rw8("tam04")
                    wtam05 = rw8("tam05")
                    wtam06 = rw8("tam06")
                    wtam07 = rw8("tam07")
                    wtam08 = rw8("tam08")
                    wtam09 = rw8("tam09")
                    wtam10 = rw8("tam10")
                End While
                rw8.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try


            chamada2 = chamada2 + 1
            ' Each item opens with a header row of labels and size names, followed by a horizontal
            ' rule 20 units lower. That uses two of the lines counted by numlinea.
            pn_print = pn_topMargin + (numlinea * tipoletra8.GetHeight(e.Graphics))
            e.Graphics.DrawString("Ref.", tipoletra7, Brushes.Black, pn_leftMargin + 10, pn_print, New StringFormat)
            e.Graphics.DrawString("Cor", tipoletra7, Brushes.Black, pn_leftMargin + 70, pn_print, New StringFormat)
            e.Graphics.DrawString("Tot.", tipoletra7, Brushes.Black, pn_leftMargin + 140, pn_print, New StringFormat)
            e.Graphics.DrawString(wtam01, tipoletra7, Brushes.Black, pn_leftMargin + 190, pn_print, New StringFormat)
            e.Graphics.DrawString(wtam02, tipoletra7, Brushes.Black, pn_leftMargin + 240, pn_print, New StringFormat)
            e.Graphics.DrawString(wtam03, tipoletra7, Brushes.Black, pn_leftMargin + 290, pn_print, New StringFormat)
            e.Graphics.DrawString(wtam04, tipoletra7, Brushes.Black, pn_leftMargin + 340, pn_print, New StringFormat)
            e.Graphics.DrawString(wtam05, tipoletra7, Brushes.Black, pn_leftMargin + 390, pn_print, New StringFormat)
            e.Graphics.DrawString(wtam06, tipoletra7, Brushes.Black, pn_leftMargin + 440, pn_print, New StringFormat)
            e.Graphics.DrawString(wtam07, tipoletra7, Brushes.Black, pn_leftMargin + 490, pn_print, New StringFormat)
            e.Graphics.DrawString(wtam08, tipoletra7, Brushes.Black, pn_leftMargin + 540, pn_print, New StringFormat)
            e.Graphics.DrawString(wtam09, tipoletra7, Brushes.Black, pn_leftMargin + 590, pn_print, New StringFormat)
            e.Graphics.DrawString(wtam10, tipoletra7, Brushes.Black, pn_leftMargin + 640, pn_print, New StringFormat)

            e.Graphics.DrawString("Unidade", tipoletra7, Brushes.Black, pn_leftMargin + 670, pn_print, New StringFormat)
            numlinea = numlinea + 1
            pn_print = pn_print + 20
            e.Graphics.DrawLine(lapizNegro, pn_leftMargin, pn_print, pn_rightMargin, pn_print)
            numlinea = numlinea + 1

            chamada2 = chamada2 + 1
            wdados = 0
            ' wSoma1 adds up the branch percentages seen so far for this item, including branches
            ' at zero, so it is reset here for each item.
            wSoma1 = 0

            ' wdados is a class field reused as the branch index. It is reset here for every item,
            ' so BeginPrint's reset of it has no effect on this loop.
            Do While wdados < dgvFiliais.RowCount


                Dim cn2 As ClnProduto
                Dim myProduto2 As ClnProduto
                Dim myRegistro2 As SqlClient.SqlDataReader
                cn2 = New ClnProduto
                myProduto2 = cn2
                ' Filial and Familia are set on the object that cn2 references, before PesqPerDisp
                ' is called on it. Setting myProduto2 to Nothing clears only the alias, not cn2.
                myProduto2.Filial() = dgvFiliais.Rows(wdados).Cells(3).Value
                myProduto2.Familia = dgvItens.Rows(wdados2).Cells(20).Value
                myProduto2 = Nothing
                myRegistro2 = cn2.PesqPerDisp(dgvFiliais.Rows(wdados).Cells(3).Value)
                ' Only the first row is read. A branch with no row gets a percentage and weights
                ' of zero, so it is skipped by the wpercente check below.
                If myRegistro2.Read() Then
                    wpercente = myRegistro2("percente")
                    wPes01 = CStr(myRegistro2("pes01"))
                    wPes02 = CStr(myRegistro2("pes02"))
                    wPes03 = CStr(myRegistro2("pes03"))
                    wPes04 = CStr(myRegistro2("pes04"))
                    wPes05 = CStr(myRegistro2("pes05"))
                    wPes06 = CStr(myRegistro2("pes06"))
                    wPes07 = CStr(myRegistro2("pes07"))
                    wPes08 = CStr(myRegistro2("pes08"))
                    wPes09 = CStr(myRegistro2("pes09"))
                    wPes10 = CStr(myRegistro2("pes10"))
                Else
                    wpercente = 0
                    wPes01 = 0
                    wPes02 = 0
                    wPes03 = 0
                    wPes04 = 0
                    wPes05 = 0
                    wPes06 = 0
                    wPes07 = 0
                    wPes08 = 0
                    wPes09 = 0
                    wPes10 = 0
                End If
                myRegistro2.Close()

                wSoma1 = wSoma1 + CDbl(wpercente)

                ' Only branches with a positive percentage get a row, but every branch's
                ' percentage has already been added to wSoma1.
                If wpercente > 0 Then
                    chamada2 = chamada2 + 1
                    ' The branch code is padded with spaces and cut to exactly 12 characters, so a
                    ' code such as 01 becomes 01 followed by ten spaces. It is printed in the
                    ' column under the Unidade label.
                    wCod_fil = (CStr(dgvFiliais.Rows(wdados).Cells(0).Value) & "            ").Substring(0, 12)
                    pn_print = pn_topMargin + (numlinea * tipoletra8.GetHeight(e.Graphics))
                    e.Graphics.DrawString(wCod_fil, tipoletra7, Brushes.Black, pn_leftMargin + 670, pn_print, New StringFormat)
                    chamada2 = chamada2 + 1

                    wCodigo = dgvItens.Rows(wdados2).Cells(0).Value
                    wProduto = dgvItens.Rows(wdados2).Cells(1).Value
                    wDescricao = dgvItens.Rows(wdados2).Cells(3).Value
                    ' Each size's quantity is the item total times the branch percentage, divided
                    ' by the sum of the ten weights and multiplied by that size's weight.
                    ' Math.Round rounds to the nearest even number at midpoints. For example, a
                    ' total of 100, 30 percent and weights 1, 2, 2, 1 give 30/6 = 5 per unit of
                    ' weight, so the sizes get 5, 10, 10 and 5.
                    wTam01F01 = Math.Round(wVarejo * (wpercente / 100) / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes01, 0)
                    wTam02F01 = Math.Round(wVarejo * (wpercente / 100) / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes02, 0)
                    wTam01F02 = Math.Round(wVarejo * (wpercente / 100) / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes03, 0)
                    wTam02F02 = Math.Round(wVarejo * (wpercente / 100) / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes04, 0)
                    wTam01F03 = Math.Round(wVarejo * (wpercente / 100) / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes05, 0)
                    wTam02F03 = Math.Round(wVarejo * (wpercente / 100) / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes06, 0)
                    wTam01F04 = Math.Round(wVarejo * (wpercente / 100) / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes07, 0)
                    wTam02F04 = Math.Round(wVarejo * (wpercente / 100) / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes08, 0)
                    wab = Math.Round(wVarejo * (wpercente / 100) / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes09, 0)
                    wbc = Math.Round(wVarejo * (wpercente / 100) / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes10, 0)
                    ' The rounded sizes are added to this item's running total, which carries over
                    ' from earlier branches of the same item.
                    wSoma = wSoma + (Val(wTam01F01) + Val(wTam02F01) + Val(wTam01F02) + Val(wTam02F02) + Val(wTam01F03) + Val(wTam02F03) + Val(wTam01F04) + Val(wTam02F04) + Val(wab) + Val(wbc))

                    ' While rounding has pushed the running total above the item total, the first
                    ' size of this branch that is still above zero is reduced by one. For example,
                    ' with a total of 10, two branches at 50 percent and weights 1, 1, 1, each
                    ' size rounds to 2. The first branch brings the total to 6 and the second to
                    ' 12, so the second branch's first size goes from 2 to 0 and that branch ends
                    ' with 0, 2, 2.
                    While wSoma > Val(wVarejo)
                        If wTam01F01 > 0 Then
                            wTam01F01 = wTam01F01 - 1
                        ElseIf wTam02F01 > 0 Then
                            wTam02F01 = wTam02F01 - 1
                        ElseIf wTam01F02 > 0 Then
                            wTam01F02 = wTam01F02 - 1
                        ElseIf wTam02F02 > 0 Then
                            wTam02F02 = wTam02F02 - 1
                        ElseIf wTam01F03 > 0 Then
                            wTam01F03 = wTam01F03 - 1
                        ElseIf wTam02F03 > 0 Then
                            wTam02F03 = wTam02F03 - 1
                        ElseIf wTam01F04 > 0 Then
                            wTam01F04 = wTam01F04 - 1
                        ElseIf wTam02F04 > 0 Then
                            wTam02F04 = wTam02F04 - 1
                        ElseIf wab > 0 Then
                            wab = wab - 1
                        Else
                            wbc = wbc - 1
                        End If
                        wSoma = wSoma - 1
                    End While
                    ' This branch's final quantities are subtracted from the item's remaining
                    ' quantity for each size, so after each branch these variables hold what has
                    ' not yet been allocated.
                    wAlfa = wAlfa - Val(wTam01F01)
                    wBeta = wBeta - Val(wTam02F01)
                    wGama = wGama - Val(wTam01F02)
                    wTheta = wTheta - Val(wTam02F02)
                    wGamaBeta = wGamaBeta - Val(wTam01F03)
                    wGamaAlfa = wGamaAlfa - Val(wTam02F03)
                    wThetaGama = wThetaGama - Val(wTam01F04)
                    wThetaBeta = wThetaBeta - Val(wTam02F04)
                    wThetaAlfa = wThetaAlfa - Val(wab)
                    wDelta = wDelta - Val(wbc)
                    ' If the percentages counted so far come to exactly 100 and the running total
                    ' is still below the item total, each size's remainder is added to this
                    ' branch. A sum such as 99.9 never meets this condition. For example, with a
                    ' total of 10, two branches at 50 percent and weights 1, 1, 1, 1, each size
                    ' rounds to 1. The first branch gives 1, 1, 1, 1 and so does the second, and
                    ' the 2 units still unallocated are added to the second branch.
                    If wSoma1 = 100 And wSoma < Val(wVarejo) Then
                        wTam01F01 = wTam01F01 + Val(wAlfa)
                        wTam02F01 = wTam02F01 + Val(wBeta)
                        wTam01F02 = wTam01F02 + Val(wGama)
                        wTam02F02 = wTam02F02 + Val(wTheta)
                        wTam01F03 = wTam01F03 + Val(wGamaBeta)
                        wTam02F03 = wTam02F03 + Val(wGamaAlfa)
                        wTam01F04 = wTam01F04 + Val(wThetaGama)
                        wTam02F04 = wTam02F04 + Val(wThetaBeta)
                        wab = wab + Val(wThetaAlfa)
                        wbc = wbc + Val(wDelta)
                    End If
                    ' The position is recomputed from numlinea because drawing the branch code
                    ' above did not move it forward.
                    pn_print = pn_topMargin + (numlinea * tipoletra8.GetHeight(e.Graphics))

                    e.Graphics.DrawString(wProduto, tipoletra7, Brushes.Black, pn_leftMargin + 10, pn_print, New StringFormat)
                    ' Only the first 15 characters of the description are printed, so it fits
                    ' before the total column at +140.
                    e.Graphics.DrawString(Mid(wDescricao, 1, 15), tipoletra7, Brushes.Black, pn_leftMargin + 70, pn_print, New StringFormat)
                    ' The total column is the sum of the ten sizes after trimming and after any
                    ' remainders were added. It is printed in the larger bold font used for all
                    ' the quantities.
                    e.Graphics.DrawString((Val(wTam01F01) + Val(wTam02F01) + Val(wTam01F02) + Val(wTam02F02) + Val(wTam01F03) + Val(wTam02F03) + Val(wTam01F04) + Val(wTam02F04) + Val(wab) + Val(wbc)), tipoletra, Brushes.Black, pn_leftMargin + 140, pn_print, New StringFormat)
                    e.Graphics.DrawString(wTam01F01, tipoletra, Brushes.Black, pn_leftMargin + 190, pn_print, New StringFormat)
                    e.Graphics.DrawString(wTam02F01, tipoletra, Brushes.Black, pn_leftMargin + 240, pn_print, New StringFormat)
                    e.Graphics.DrawString(wTam01F02, tipoletra, Brushes.Black, pn_leftMargin + 290, pn_print, New StringFormat)
                    e.Graphics.DrawString(wTam02F02, tipoletra, Brushes.Black, pn_leftMargin + 340, pn_print, New StringFormat)
                    e.Graphics.DrawString(wTam01F03, tipoletra, Brushes.Black, pn_leftMargin + 390, pn_print, New StringFormat)
                    e.Graphics.DrawString(wTam02F03, tipoletra, Brushes.Black, pn_leftMargin + 440, pn_print, New StringFormat)
                    e.Graphics.DrawString(wTam01F04, tipoletra, Brushes.Black, pn_leftMargin + 490, pn_print, New StringFormat)
                    e.Graphics.DrawString(wTam02F04, tipoletra, Brushes.Black, pn_leftMargin + 540, pn_print, New StringFormat)
                    e.Graphics.DrawString(wab, tipoletra, Brushes.Black, pn_leftMargin + 590, pn_print, New StringFormat)
                    e.Graphics.DrawString(wbc, tipoletra, Brushes.Black, pn_leftMargin + 640, pn_print, New StringFormat)
                    ' Each branch uses two lines of the budget: one for its row and one for the
                    ' rule drawn 20 units below it.
                    numlinea = numlinea + 1
                    pn_print = pn_print + 20
                    e.Graphics.DrawLine(lapizNegro, pn_leftMargin, pn_print, pn_rightMargin, pn_print)
                    numlinea = numlinea + 1

                End If

                wdados = wdados + 1
            Loop

            ' The item index moves forward only after all of this item's branches are drawn, so an
            ' item is never split across two pages.
            wdados2 = wdados2 + 1
        Loop
        ' The side borders run from y = 230 down to the last rule drawn. If no item was drawn on
        ' the page, pn_print is still 250, so the frame is only 20 units tall.
        e.Graphics.DrawLine(lapizNegro, pn_leftMargin, 230, pn_leftMargin, pn_print) 'canto esquerdo
        e.Graphics.DrawLine(lapizNegro, pn_rightMargin, 230, pn_rightMargin, pn_print) 'canto direito
        e.Graphics.DrawLine(lapizNegro, pn_leftMargin, 230, pn_rightMargin, 230)
        numlinea = numlinea + 1
        pn_print = pn_print + 10
        ' The footer rule and its text are placed 40 units below the last rule of the grid.
        pn_print = pn_print + 30
        e.Graphics.DrawLine(lapizNegro, pn_leftMargin, pn_print, pn_rightMargin, pn_print)
        e.Graphics.DrawString("Empresa Exemplo Soluções em Informática Ltda. - suporte@exemplo.example", tipoletra7, Brushes.Black, pn_leftMargin, pn_print, New StringFormat)
        ' The photo is taken from Login.wLocalFPro and named after wProduto. wProduto holds the
        ' product code read for the last branch row on this page, so the picture belongs to that
        ' item only.
        If System.IO.File.Exists(Login.wLocalFPro + "\FotoPro\" & Trim(wProduto) & ".jpg") Then
            Using imgFoto As Drawing.Image = Drawing.Image.FromFile(Login.wLocalFPro + "\FotoPro\" & Trim(wProduto) & ".jpg")
                e.Graphics.DrawImage(imgFoto, 640, 125, 110, 100)
            End Using
        End If
        ' The logo is read from the application's folder and drawn in the top-left corner, above
        ' the title, only if the file exists.
        If System.IO.File.Exists(Application.StartupPath + "\logo.jpg") Then
            Using imgLogo As Drawing.Image = Drawing.Image.FromFile(Application.StartupPath + "\logo.jpg")
                e.Graphics.DrawImage(imgLogo, 30, 10, 100, 70)
            End Using
        End If
        numlinea = numlinea + CInt(tipoletra8.GetHeight(e.Graphics))

        numlinea = numlinea + 1
        ' Another page is requested whenever items remain, as the loop above stops only at the
        ' budget.
        If wdados2 <= dgvItens.RowCount - 1 Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        ' The pen and fonts are created again on every PrintPage call, so they are disposed at the
        ' end of each page.
        lapizNegro.Dispose()
        tipoletra.Dispose()
        tipoletra5.Dispose()
        tipoletra6.Dispose()
        tipoletra7.Dispose()
        tipoletra8.Dispose()

    End Sub


End Class
