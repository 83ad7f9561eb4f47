''' <summary>
''' Shows each store's sales for the current month in a grid, with a projected month-end value for
''' each. On load, four labels are filled with day counts as text: Sundays in the month, Sundays
''' before today, days before today, and days in the month. CarregaGrid then binds the data.
''' Clicking a row toggles its checkbox in column 0. The update button rewrites column 3 from column
''' 2 using those label counts, leaving out Sundays for checked rows. The wDados field is reused as
''' the loop counter by both the load handler and the button handler.
''' </summary>
Public Class EstaFinanc
    Dim wDados As Integer = 0

    Private Sub CarregaGrid()
        Try
            Dim cvendas As New ClnVendas
            With cvendas
                .Data = Date.Now.AddDays(-1)
            End With

            ' The first day of the current month becomes a date, then text again, and that string
            ' is the start that EstaTotLoja receives.
            Dim lData As String = CDate("01/" & Month(Date.Now) & "/" & Year(Date.Now))
            ' The grid binds to the first table returned. The names chkColuna, Loja, valor and
            ' Previsao must exist in it, or the lookups below throw and the catch shows the
            ' message.
            dgv.DataSource = cvendas.EstaTotLoja(lData).Tables(0)

            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver


            dgv.Columns("chkColuna").Width = 30
            dgv.Columns("Loja").Width = 230

            dgv.Columns("valor").DefaultCellStyle.Format = "C2"
            dgv.Columns("valor").Width = 110
            dgv.Columns("Previsao").DefaultCellStyle.Format = "C2"
            dgv.Columns("Previsao").Width = 110

            ' Columns 2 and 3 are the ones btnAtualizar reads and writes by index, so their
            ' position in the table matters.
            With dgv.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

            With dgv.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub EstaFinanc_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim ConsDia As Integer = 0
        Dim ConsDec As Integer = 0

        lblDomingo.Text = 0
        lblDomDeco.Text = 0
        lblDiasEfet.Text = 0
        lblTotDias.Text = 0

        Dim wDtPrev As New Date(2006, 9, 25)

        Dim tDias As Integer = CDate("01/" & Month(Date.Now) & "/" & Year(Date.Now)).DayOfWeek

        If Not tDias = 0 Then
            wDtPrev.AddDays(tDias)
        End If

        Dim wTotDias As Integer
        If Month(Date.Now) = 12 Then
            ' In December the next month's first day is January 1 of the following year. The
            ' result is the number of days in the month, for example 31.
            wTotDias = DateDiff(DateInterval.Day, CDate("01/" & Month(Date.Now) & "/" & Year(Date.Now)), CDate("01/01/" & Year(Date.Now) + 1))
        Else
            wTotDias = DateDiff(DateInterval.Day, CDate("01/" & Month(Date.Now) & "/" & Year(Date.Now)), CDate("01/" & Month(Date.Now) + 1 & "/" & Year(Date.Now)))
        End If

        ' Days before today: on the 10th this is 9, so today itself is not counted.
        Dim wTotDias2 As Integer = DateDiff(DateInterval.Day, CDate("01/" & Month(Date.Now) & "/" & Year(Date.Now)), Date.Now)

        wDados = 1
        While wDados <= wTotDias
            ' Counts Sundays over the whole month. The next loop counts them only over the days
            ' already elapsed.
            If CDate(wDados & "/" & Month(Date.Now) & "/" & Year(Date.Now)).DayOfWeek = DayOfWeek.Sunday Then
                lblDomingo.Text += 1
            End If
            wDados += 1
        End While

        wDados = 1

        While wDados <= wTotDias2
            If CDate(wDados & "/" & Month(Date.Now) & "/" & Year(Date.Now)).DayOfWeek = DayOfWeek.Sunday Then
                lblDomDeco.Text += 1
            End If
            wDados += 1
        End While


        ' Same elapsed-day count as wTotDias2. This is the divisor for the projection.
        lblDiasEfet.Text = DateDiff(DateInterval.Day, CDate("01/" & Month(Date.Now) & "/" & Year(Date.Now)), Date.Now)

        If Month(Date.Now) = 12 Then
            GroupBox1.Text = CDate("01/" & Month(Date.Now) & "/" & Year(Date.Now)) & " a " & CDate("01/01/" & Year(Date.Now) + 1)
            lblTotDias.Text = DateDiff(DateInterval.Day, CDate("01/" & Month(Date.Now) & "/" & Year(Date.Now)), CDate("01/01/" & Year(Date.Now) + 1))
        Else
            GroupBox1.Text = CDate("01/" & Month(Date.Now) & "/" & Year(Date.Now)) & " a " & CDate("01/" & Month(Date.Now) + 1 & "/" & Year(Date.Now))
            lblTotDias.Text = DateDiff(DateInterval.Day, CDate("01/" & Month(Date.Now) & "/" & Year(Date.Now)), CDate("01/" & Month(Date.Now) + 1 & "/" & Year(Date.Now)))
        End If


        Call CarregaGrid()

    End Sub

    Private Sub dgv_Click(sender As Object, e As System.EventArgs) Handles dgv.Click
        If dgv.CurrentRow Is Nothing Then Exit Sub
        ' Flips the checkbox of the clicked row. A checked row tells btnAtualizar to leave out
        ' Sundays.
        If dgv.CurrentRow.Cells(0).Value = True Then
            dgv.CurrentRow.Cells(0).Value = False
        Else
            dgv.CurrentRow.Cells(0).Value = True
        End If
    End Sub

    Private Sub btnAtualizar_Click(sender As System.Object, e As System.EventArgs) Handles btnAtualizar.Click
        wDados = 0
        While wDados <= dgv.RowCount - 1
            If dgv.Rows(wDados).Cells(0).Value = False Then
                ' Straight-line projection: 900 over 9 elapsed days in a 30-day month gives 3000.
                ' On the 1st the divisor is 0, so the row keeps its old value.
                If Int(lblDiasEfet.Text) <> 0 Then dgv.Rows(wDados).Cells(3).Value = dgv.Rows(wDados).Cells(2).Value / Int(lblDiasEfet.Text) * Int(lblTotDias.Text)
            Else
                ' Sundays are removed from both counts: 800 over 9 days with 1 Sunday, in a month
                ' of 30 days with 4 Sundays, gives 800/8*26 = 2600.
                If (Int(lblDiasEfet.Text) - Int(lblDomDeco.Text)) <> 0 Then dgv.Rows(wDados).Cells(3).Value = dgv.Rows(wDados).Cells(2).Value / (Int(lblDiasEfet.Text) - Int(lblDomDeco.Text)) * (Int(lblTotDias.Text) - Int(lblDomingo.Text))
            End If
            wDados += 1
        End While
    End Sub
End Class
