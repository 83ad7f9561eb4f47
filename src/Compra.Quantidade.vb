Imports System.Data.SqlClient


Partial Public Class Compra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter in the quantity field splits the quantity across the ten size fields by the family's
    ''' weights and then moves focus to the cost field. Other keys only pass through the apostrophe
    ''' filter.
    ''' </summary>
    Private Sub txtQtd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtd.KeyPress
        ' Any key in the quantity field, Enter or not, sets the colour list back to white and
        ' clears any pink highlight it was showing.
        cmbCor.BackColor = Color.White

        ' An apostrophe is swapped for a space before the Enter test. Every other character passes
        ' through unchanged, since no digit filter is applied in this handler.
        If e.KeyChar = "'" Then
            e.KeyChar = " "c
        End If

        ' Keys.Return is 13, the same carriage return that the header handlers compare against
        ' with Convert.ToChar(13).
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            ' The family lookup and the observation text run on every Enter, before the quantity
            ' is checked. They therefore change even when the quantity turns out not to be
            ' numeric.
            Dim item As New ClnProduto
            Dim dr As SqlDataReader
            ' The family code is read from characters 16 to 18 of the group text; a shorter
            ' text gives a shorter or empty code.
            dr = item.ListarFami(Trim(Mid(Me.cmbGrupo.Text, 16, 3)))
            ' The weights are not reset here. If no row comes back, the values from the previous
            ' Enter are used, and if several rows come back, the last one wins.
            Do While dr.Read = True
                ' The weights and wGrade are not local variables, so their values carry over from
                ' one Enter to the next and from one item to the next.
                wPes01 = dr("peso01")
                wPes02 = dr("peso02")
                wPes03 = dr("peso03")
                wPes04 = dr("peso04")
                wPes05 = dr("peso05")
                wPes06 = dr("peso06")
                wPes07 = dr("peso07")
                wPes08 = dr("peso08")
                wPes09 = dr("peso09")
                wPes10 = dr("peso10")
                ' wGrade is the same value that Compra_Load passes to ListarGrade to fill the size
                ' labels. This handler stores it but does not reload those labels.
                wGrade = dr("grade")
            Loop
            dr.Close()

            ' Marks the Enter key as handled, so the text box does not process it.
            e.Handled = True
            ' The observation field gets the first 15 characters of the group text, the part in
            ' front of the family code.
            txtObservacao.Text = Mid(cmbGrupo.Text, 1, 15)
            ' The cost field is marked pink here and again just before it takes focus, so it ends
            ' up pink whichever branch is taken.
            txtCusto.BackColor = Color.Pink
            ' A zero total would divide by zero, so in that case the size fields keep their
            ' current values.
            If IsNumeric(txtQtd.Text) AndAlso wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10 > 0 Then
                ' Math.Round rounds halves to even, so 2.5 becomes 2. With quantity 10 and weights
                ' 1, 1, 1 (the rest 0), each size gets 10 / 3 = 3.33, rounded to 3, which totals 9
                ' and leaves a gap of 1 for the correction below.
                txtTam01.Text = Math.Round(txtQtd.Text / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes01, 0)
                ' Every size uses the same formula: quantity times its weight, divided by the
                ' total weight. With quantity 10 and weights 2, 1, 1, size 1 gets exactly 5, while
                ' sizes 2 and 3 get 2.5 each, which round to 2, so the first pass totals 9.
                txtTam02.Text = Math.Round(txtQtd.Text / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes02, 0)
                txtTam03.Text = Math.Round(txtQtd.Text / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes03, 0)
                txtTam04.Text = Math.Round(txtQtd.Text / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes04, 0)
                txtTam05.Text = Math.Round(txtQtd.Text / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes05, 0)
                txtTam06.Text = Math.Round(txtQtd.Text / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes06, 0)
                txtTam07.Text = Math.Round(txtQtd.Text / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes07, 0)
                txtTam08.Text = Math.Round(txtQtd.Text / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes08, 0)
                txtTam09.Text = Math.Round(txtQtd.Text / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes09, 0)
                txtTam10.Text = Math.Round(txtQtd.Text / (wPes01 + wPes02 + wPes03 + wPes04 + wPes05 + wPes06 + wPes07 + wPes08 + wPes09 + wPes10) * wPes10, 0)

                ' Each size with a positive weight moves by at most one unit, in order from size 1
                ' to size 10, stopping once the total matches. In the example above, size 1
                ' becomes 4, giving 4, 3, 3. Sizes with zero weight start at 0 and are never
                ' adjusted.
                If txtQtd.Text <> CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                    ' The total is summed again in every step, so each step sees what the earlier
                    ' steps changed. Each rounded share is off by at most half a unit, so for a
                    ' whole quantity the gap is at most half the number of weighted sizes, and one
                    ' unit per size is enough to close it.
                    If wPes01 > 0 And txtQtd.Text <> CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                        ' Comparing txtQtd.Text with a Double converts the text to a number, so
                        ' "10" equals 10.0. The direction of the step is chosen anew for each
                        ' size.
                        If txtQtd.Text > CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                            ' The text is converted to a number before adding, so "3" becomes "4"
                            ' rather than "31".
                            txtTam01.Text += 1
                        Else
                            ' Subtracting happens when rounding overshoots. With quantity 3 and
                            ' weights 1, 1, both sizes get 1.5, which rounds to 2 for a total of
                            ' 4, so size 1 drops to 1 and the result is 1, 2.
                            txtTam01.Text -= 1
                        End If
                    End If
                    ' From size 2 on, the check uses the total as size 1 left it. In the 2, 1, 1
                    ' example, size 1 rises to 6, the sum reaches 10, and sizes 2 and 3 stay at 2.
                    If wPes02 > 0 And txtQtd.Text <> CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                        If txtQtd.Text > CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                            txtTam02.Text += 1
                        Else
                            txtTam02.Text -= 1
                        End If
                    End If
                    ' Earlier sizes absorb the correction first, so among sizes with equal weights
                    ' the lower-numbered ones take the extra or missing unit.
                    If wPes03 > 0 And txtQtd.Text <> CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                        If txtQtd.Text > CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                            txtTam03.Text += 1
                        Else
                            txtTam03.Text -= 1
                        End If
                    End If
                    If wPes04 > 0 And txtQtd.Text <> CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                        If txtQtd.Text > CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                            txtTam04.Text += 1
                        Else
                            txtTam04.Text -= 1
                        End If
                    End If
                    If wPes05 > 0 And txtQtd.Text <> CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                        If txtQtd.Text > CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                            txtTam05.Text += 1
                        Else
                            txtTam05.Text -= 1
                        End If
                    End If
                    ' Each block is identical apart from the size it adjusts, so a change to the
                    ' correction rule has to be repeated in all ten.
                    If wPes06 > 0 And txtQtd.Text <> CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                        If txtQtd.Text > CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                            txtTam06.Text += 1
                        Else
                            txtTam06.Text -= 1
                        End If
                    End If
                    If wPes07 > 0 And txtQtd.Text <> CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                        If txtQtd.Text > CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                            txtTam07.Text += 1
                        Else
                            txtTam07.Text -= 1
                        End If
                    End If
                    If wPes08 > 0 And txtQtd.Text <> CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                        If txtQtd.Text > CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                            txtTam08.Text += 1
                        Else
                            txtTam08.Text -= 1
                        End If
                    End If
                    If wPes09 > 0 And txtQtd.Text <> CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                        If txtQtd.Text > CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                            txtTam09.Text += 1
                        Else
                            txtTam09.Text -= 1
                        End If
                    End If
                    ' With a fractional quantity such as ten and a half and weights 1, 1, 1, the
                    ' sizes start at 4, 4, 4 and end at 3, 3, 5. Whole numbers cannot sum to a
                    ' fraction, so a difference of 0.5 remains after the last step.
                    If wPes10 > 0 And txtQtd.Text <> CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                        If txtQtd.Text > CDbl(txtTam01.Text) + CDbl(txtTam02.Text) + CDbl(txtTam03.Text) + CDbl(txtTam04.Text) + CDbl(txtTam05.Text) + CDbl(txtTam06.Text) + CDbl(txtTam07.Text) + CDbl(txtTam08.Text) + CDbl(txtTam09.Text) + CDbl(txtTam10.Text) Then
                            txtTam10.Text += 1
                        Else
                            txtTam10.Text -= 1
                        End If
                    End If
                End If
            End If
            ' Focus goes to the cost field whatever happened above. After a non-numeric quantity
            ' or a zero weight total, the size fields still show their earlier values.
            txtCusto.BackColor = Color.Pink
            txtCusto.Focus()
        End If
    End Sub

End Class
