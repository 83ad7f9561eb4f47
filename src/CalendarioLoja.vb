''' <summary>
''' Shows one month's values per day in a grid with ten currency columns and a total column, and
''' adds them up. After choosing a year and month, clicking PictureBox1 calls CarregaGrid to bind
''' the data from ClnVendas.LstCalendario. It then renames the column headers from
''' ClnFiliais.LstFiliais and walks every row to fill the Total column and the ten total labels. The
''' order matters, because the header and summing steps address columns by position and so need the
''' grid already bound. Loading the form only sets the defaults and does not fill the grid.
''' </summary>
Public Class CalendarioLoja
    ''' <summary>
    ''' Row index for the summing loop in PictureBox1_Click; it is set back to 0 before each pass.
    ''' </summary>
    Dim wDados As Integer = 0
    ''' <summary>
    ''' Binds and formats the grid. It expects columns named "dia" and "1" through "10". A missing
    ''' column raises an exception that the Catch swallows, so any formatting after that point is
    ''' skipped without notice.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim Verbas As New ClnVendas
            With Verbas : .Ano = txtAno.Text : End With

            ' The month is the first two characters of the combo text, so every item must start
            ' with its two-character month; an item beginning "03" passes "03". Only the first
            ' table of the returned DataSet is shown.
            dgv.DataSource = Verbas.LstCalendario(cmbMes.Text.Substring(0, 2)).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

            dgv.Columns("dia").Width = 30

            dgv.Columns("1").DefaultCellStyle.Format = "C2"
            dgv.Columns("1").Width = 80
            dgv.Columns("2").DefaultCellStyle.Format = "C2"
            dgv.Columns("2").Width = 80
            dgv.Columns("3").DefaultCellStyle.Format = "C2"
            dgv.Columns("3").Width = 80
            dgv.Columns("4").DefaultCellStyle.Format = "C2"
            dgv.Columns("4").Width = 80
            dgv.Columns("5").DefaultCellStyle.Format = "C2"
            dgv.Columns("5").Width = 80
            dgv.Columns("6").DefaultCellStyle.Format = "C2"
            dgv.Columns("6").Width = 80
            dgv.Columns("7").DefaultCellStyle.Format = "C2"
            dgv.Columns("7").Width = 80
            dgv.Columns("8").DefaultCellStyle.Format = "C2"
            dgv.Columns("8").Width = 80
            dgv.Columns("9").DefaultCellStyle.Format = "C2"
            dgv.Columns("9").Width = 80
            dgv.Columns("10").DefaultCellStyle.Format = "C2"
            dgv.Columns("10").Width = 90

            ' Alignment is set by position, not by name, so it relies on "dia" being column 0 and
            ' the ten value columns following in order.
            With dgv.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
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

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub CalendarioLoja_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The year defaults to the current year and the month to the first list item.
        txtAno.Text = Year(Date.Now)
        cmbMes.SelectedIndex = 0

    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        CarregaGrid()

        Dim Filiais As New ClnFiliais
        Dim Lojas As SqlClient.SqlDataReader
        Dim wCampo As String

        ' The header of column i comes from the first record of LstFiliais(i), for positions 0 to
        ' 9. Names longer than 8 characters are cut, so a 12-character name shows only its first
        ' 8. If a lookup fails, that header keeps its old text. The Finally closes the reader on
        ' each pass.
        For i As Integer = 0 To 9
            Try
                Lojas = Filiais.LstFiliais(i)
                If Lojas.Read Then
                    If CStr(Lojas("nomefantasia")).Length > 8 Then
                        dgv.Columns(i).HeaderText = CStr(Lojas("nomefantasia")).Substring(0, 8)
                    Else
                        dgv.Columns(i).HeaderText = Lojas("nomefantasia")
                    End If
                End If
            Catch ex As Exception

            Finally
                If Lojas IsNot Nothing Then Lojas.Close()
            End Try
        Next

        Try
            ' Kept in its own Try so that a failure here cannot undo or skip the headers set
            ' above.
            dgv.Columns(10).HeaderText = "Total"
        Catch ex As Exception

        End Try

        ' This reset is needed because a previous click left the labels holding FormatCurrency
        ' text, while the loop expects plain numeric text that starts from zero.
        wDados = 0
        wCampo = 0
        Label1.Text = 0
        Label2.Text = 0
        Label3.Text = 0
        Label4.Text = 0
        Label5.Text = 0
        Label6.Text = 0
        Label7.Text = 0
        Label8.Text = 0
        Label9.Text = 0
        Label10.Text = 0

        ' For each row, cells 1 to 9 each add to their own label, to the grand total in Label10
        ' and to the row sum in wCampo. Cell 10 is left out so the Total column is never counted
        ' twice. Example: a row with 100 in cell 1, 50 in cell 2 and nothing else gives Label1
        ' +100, Label2 +50, Label10 +150, and cell 10 = 150.
        Do While wDados <= dgv.RowCount - 1
            wCampo = 0
            Try
                ' CDbl(CStr(...)) throws on a value it cannot convert, such as DBNull, before
                ' anything is updated. That cell is then skipped in all three totals.
                Label1.Text = CDbl(Label1.Text) + CDbl(CStr(dgv.Rows(wDados).Cells(1).Value))
                Label10.Text = Label10.Text + dgv.Rows(wDados).Cells(1).Value
                wCampo = wCampo + dgv.Rows(wDados).Cells(1).Value
            Catch ex As Exception

            End Try

            Try
                Label2.Text = CDbl(Label2.Text) + CDbl(CStr(dgv.Rows(wDados).Cells(2).Value))
                Label10.Text = Label10.Text + dgv.Rows(wDados).Cells(2).Value
                wCampo = wCampo + dgv.Rows(wDados).Cells(2).Value
            Catch ex As Exception

            End Try

            Try
                Label3.Text = CDbl(Label3.Text) + CDbl(CStr(dgv.Rows(wDados).Cells(3).Value))
                Label10.Text = Label10.Text + dgv.Rows(wDados).Cells(3).Value
                wCampo = wCampo + dgv.Rows(wDados).Cells(3).Value
            Catch ex As Exception

            End Try

            Try
                Label4.Text = CDbl(Label4.Text) + CDbl(CStr(dgv.Rows(wDados).Cells(4).Value))
                Label10.Text = Label10.Text + dgv.Rows(wDados).Cells(4).Value
                wCampo = wCampo + dgv.Rows(wDados).Cells(4).Value
            Catch ex As Exception

            End Try

            Try
                Label5.Text = CDbl(Label5.Text) + CDbl(CStr(dgv.Rows(wDados).Cells(5).Value))
                Label10.Text = Label10.Text + dgv.Rows(wDados).Cells(5).Value
                wCampo = wCampo + dgv.Rows(wDados).Cells(5).Value
            Catch ex As Exception

            End Try

            Try
                Label6.Text = CDbl(Label6.Text) + CDbl(CStr(dgv.Rows(wDados).Cells(6).Value))
                Label10.Text = Label10.Text + dgv.Rows(wDados).Cells(6).Value
                wCampo = wCampo + dgv.Rows(wDados).Cells(6).Value
            Catch ex As Exception

            End Try

            Try
                Label7.Text = CDbl(Label7.Text) + CDbl(CStr(dgv.Rows(wDados).Cells(7).Value))
                Label10.Text = Label10.Text + dgv.Rows(wDados).Cells(7).Value
                wCampo = wCampo + dgv.Rows(wDados).Cells(7).Value
            Catch ex As Exception

            End Try

            Try
                Label8.Text = CDbl(Label8.Text) + CDbl(CStr(dgv.Rows(wDados).Cells(8).Value))
                Label10.Text = Label10.Text + dgv.Rows(wDados).Cells(8).Value
                wCampo = wCampo + dgv.Rows(wDados).Cells(8).Value
            Catch ex As Exception

            End Try

            Try
                Label9.Text = CDbl(Label9.Text) + CDbl(CStr(dgv.Rows(wDados).Cells(9).Value))
                Label10.Text = Label10.Text + dgv.Rows(wDados).Cells(9).Value
                wCampo = wCampo + dgv.Rows(wDados).Cells(9).Value
            Catch ex As Exception

            End Try
            ' The row's sum is written back into the Total column.
            dgv.Rows(wDados).Cells(10).Value = wCampo

            wDados = wDados + 1
        Loop
        ' Currency formatting is applied only after the loop, because the additions inside it need
        ' unformatted numbers.
        Label1.Text = FormatCurrency(Label1.Text)
        Label2.Text = FormatCurrency(Label2.Text)
        Label3.Text = FormatCurrency(Label3.Text)
        Label4.Text = FormatCurrency(Label4.Text)
        Label5.Text = FormatCurrency(Label5.Text)
        Label6.Text = FormatCurrency(Label6.Text)
        Label7.Text = FormatCurrency(Label7.Text)
        Label8.Text = FormatCurrency(Label8.Text)
        Label9.Text = FormatCurrency(Label9.Text)
        Label10.Text = FormatCurrency(Label10.Text)

    End Sub

    Private Sub btnExportar_Click(sender As System.Object, e As System.EventArgs) Handles btnExportar.Click

    End Sub
End Class
