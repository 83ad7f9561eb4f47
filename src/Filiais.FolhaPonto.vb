' Prints one-page time sheets for the employees in dgvFunc and a one-page list of a branch's
' employees, and also handles the percent field, the sales quota prompt and the Cancel button. The
' PrintPage handlers take their input from shared form fields: wLinhas picks the grid row for the
' time sheet, and wdados is both the time sheet's day offset and the list's row cursor.
' PrintDocument.Print raises PrintPage on the same call before it returns, so btnFolPonto_Click
' can move wLinhas forward between jobs. The Cancel handler reloads the selected branch from the
' database and throws away unsaved edits.
Imports System.Globalization.NumberFormatInfo
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Filiais
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends one print job per employee, with each job holding one time sheet. It does not open a
    ''' preview dialog and calls Print directly.
    ''' </summary>
    Private Sub btnFolPonto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolPonto.Click

        ' The caption shows the chosen period and the prompt ends with the company name, so the
        ' user can check both before a batch of jobs starts.
        Dim wresp = MessageBox.Show("Confirma Impressão de Folha de Ponto? " & txtRazao.Text, "Periodo: " & dtpInicio.Text & " a " & dtpFinal.Text, MessageBoxButtons.YesNo)

        If wresp = vbYes Then
            ' Both counters are reset here, but the PrintPage handler sets wdados back to 0 on
            ' each page anyway.
            wdados = 0
            paginaAtual = 1
            ' Handles m_PrintDocument3.PrintPage requires a WithEvents field, so assigning a new
            ' document here re-attaches the handler to it.
            m_PrintDocument3 = New System.Drawing.Printing.PrintDocument

            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            ' This is set once on the shared printer settings and applies to every job in the loop
            ' below.
            m_PrintDocument3.PrinterSettings.DefaultPageSettings.Landscape = False

            wLinhas = 0
            ' wLinhas is a form-level field, not a local, because the PrintPage handler reads it
            ' to find the employee row to print.
            While wLinhas <= dgvFunc.RowCount - 1
                ' A row is printed only when column 3 is "R" and column 1 is not "GERENTE DE
                ' LOJA". The manager test is an exact, case-sensitive string match.
                If CStr(dgvFunc.Rows(wLinhas).Cells(3).Value) = "R" And CStr(dgvFunc.Rows(wLinhas).Cells(1).Value) <> "GERENTE DE LOJA" Then
                    ' Print returns only after the page is drawn, so wLinhas still points at this
                    ' row while the handler runs.
                    m_PrintDocument3.Print()
                    'Imprime Chamando o DOC
                End If

                wLinhas = wLinhas + 1
            End While

        End If

    End Sub

    ''' <summary>
    ''' Draws a single time sheet for the employee in row wLinhas of dgvFunc: a header, the
    ''' scheduled hours, and one ruled line per day of the chosen period. The vertical column lines
    ''' are drawn last, once the table height is known.
    ''' </summary>
    Private Sub m_PrintDocument3_PrintPage( _
ByVal sender As Object, _
ByVal e As System.Drawing.Printing.PrintPageEventArgs _
) Handles m_PrintDocument3.PrintPage

        Dim wposicao As Single = 0
        Dim i As Integer
        Dim ii As Integer
        i = 0
        ii = 0

        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top + 100
        Dim rightMargin As Single = e.MarginBounds.Right
        Dim bottomMargin As Single = e.MarginBounds.Bottom
        Dim caneta As New Pen(Drawing.Color.Black, 1)
        ' The left edge is fixed at 20 regardless of the page margins, while the right border
        ' still comes from MarginBounds.Right.
        leftMargin = 20

        Dim wDiaDe As String
        Dim wDiaAte As String
        Dim wHorario1 As String = ""
        Dim wHorario2 As String = ""
        Dim wAlmoco1 As String = ""
        Dim wAlmoco2 As String = ""
        Dim wHorario3 As String = ""
        Dim wAlmoco3 As String = ""
        Dim wJornada As String = ""

        ' Cria uma nova instância de Font
        Dim myFont As New Font("Arial", 9, FontStyle.Bold)
        Dim arialBoldFont As New System.Drawing.Font("Verdana", 15, FontStyle.Bold)
        Dim arialBoldFont2 As New System.Drawing.Font("Verdana", 12, FontStyle.Bold)
        Dim SegundaParteFont As New System.Drawing.Font("Arial", 8)
        Dim TerceiraParteFont As New System.Drawing.Font("Verdana", 9)
        i = 0
        ii = 0

        Dim Usuarios As New clnFuncionarios
        Dim drResultados As SqlDataReader
        ' Column 4 of the grid row is the key for the lookup. If no record comes back, every
        ' schedule string stays empty and the header labels print with blank values.
        drResultados = Usuarios.ListarUsuario(dgvFunc.Rows(wLinhas).Cells(4).Value)
        If drResultados.Read() Then
            wHorario1 = drResultados("horario1")
            wHorario2 = drResultados("horario2")
            wAlmoco1 = drResultados("almoco1")
            wAlmoco2 = drResultados("almoco2")
            wHorario3 = drResultados("horario3")
            wAlmoco3 = drResultados("almoco3")
            ' When jornadatrab is missing or cannot be converted, the exception is swallowed and
            ' wJornada stays "". In that case the lunch row below is skipped.
            Try
                wJornada = drResultados("jornadatrab")
            Catch ex As Exception

            End Try
        End If

        e.Graphics.DrawString(txtRazao.Text, arialBoldFont2, Brushes.Black, leftMargin, 35, New StringFormat)
        e.Graphics.DrawString("Funcionário:", TerceiraParteFont, Brushes.Black, leftMargin, 55, New StringFormat)
        e.Graphics.DrawString(CStr(dgvFunc.Rows(wLinhas).Cells(0).Value), TerceiraParteFont, Brushes.Black, leftMargin + 90, 55, New StringFormat)
        e.Graphics.DrawString("CNPJ:" & mskcnpj.Text, TerceiraParteFont, Brushes.Black, leftMargin + 370, 55, New StringFormat)
        e.Graphics.DrawString("Cargo:", TerceiraParteFont, Brushes.Black, leftMargin, 75, New StringFormat)
        e.Graphics.DrawString(CStr(dgvFunc.Rows(wLinhas).Cells(1).Value), TerceiraParteFont, Brushes.Black, leftMargin + 60, 75, New StringFormat)
        e.Graphics.DrawString("Endereço:" & txtEndereco.Text, TerceiraParteFont, Brushes.Black, leftMargin + 320, 75, New StringFormat)
        ' horario1 goes under Monday to Thursday, horario3 under Friday and horario2 under
        ' Saturday. The lunch row below follows the same order with almoco1, almoco3 and almoco2.
        e.Graphics.DrawString("Seg. a Quinta:", TerceiraParteFont, Brushes.Black, leftMargin, 95, New StringFormat)
        e.Graphics.DrawString(wHorario1, TerceiraParteFont, Brushes.Black, leftMargin + 90, 95, New StringFormat)
        e.Graphics.DrawString("Sexta:", TerceiraParteFont, Brushes.Black, leftMargin + 250, 95, New StringFormat)
        e.Graphics.DrawString(wHorario3, TerceiraParteFont, Brushes.Black, leftMargin + 310, 95, New StringFormat)
        e.Graphics.DrawString("Sábado:", TerceiraParteFont, Brushes.Black, leftMargin + 500, 95, New StringFormat)
        e.Graphics.DrawString(wHorario2, TerceiraParteFont, Brushes.Black, leftMargin + 560, 95, New StringFormat)
        ' Lunch times print only for this exact jornada text. For any other value the y=115 row is
        ' left blank and the layout does not shift.
        If wJornada = "40H Semanais" Then
            e.Graphics.DrawString("Almoço:", TerceiraParteFont, Brushes.Black, leftMargin, 115, New StringFormat)
            e.Graphics.DrawString(wAlmoco1, TerceiraParteFont, Brushes.Black, leftMargin + 90, 115, New StringFormat)
            e.Graphics.DrawString("Almoço:", TerceiraParteFont, Brushes.Black, leftMargin + 250, 115, New StringFormat)
            e.Graphics.DrawString(wAlmoco3, TerceiraParteFont, Brushes.Black, leftMargin + 310, 115, New StringFormat)
            e.Graphics.DrawString("Almoço:", TerceiraParteFont, Brushes.Black, leftMargin + 500, 115, New StringFormat)
            e.Graphics.DrawString(wAlmoco2, TerceiraParteFont, Brushes.Black, leftMargin + 560, 115, New StringFormat)
        End If
        e.Graphics.DrawString("Folha de Ponto Ref.: ", TerceiraParteFont, Brushes.Black, leftMargin, 135, New StringFormat)
        e.Graphics.DrawString(dtpInicio.Text & " a " & dtpFinal.Text, myFont, Brushes.Black, leftMargin + 160, 135, New StringFormat)
        e.Graphics.DrawString("Intervalo p/Cafe: 15 Minutos", myFont, Brushes.Black, leftMargin + 400, 135, New StringFormat)
        e.Graphics.DrawLine(caneta, leftMargin, 150, rightMargin, 150)
        e.Graphics.DrawString("DIA", TerceiraParteFont, Brushes.Black, leftMargin + 10, 165, New StringFormat)
        e.Graphics.DrawString("ENTRADA", TerceiraParteFont, Brushes.Black, leftMargin + 90, 165, New StringFormat)
        e.Graphics.DrawString("INTERVALO", TerceiraParteFont, Brushes.Black, leftMargin + 210, 165, New StringFormat)
        e.Graphics.DrawString("SAÍDA", TerceiraParteFont, Brushes.Black, leftMargin + 400, 165, New StringFormat)
        e.Graphics.DrawString("VISTO", TerceiraParteFont, Brushes.Black, leftMargin + 600, 165, New StringFormat)
        ' These sub-headers sit under the INTERVALO column. Only that column is split later by the
        ' line at x+270, which starts at y=190.
        e.Graphics.DrawString("Entrada", SegundaParteFont, Brushes.Black, leftMargin + 190, 185, New StringFormat)
        e.Graphics.DrawString("Saída", SegundaParteFont, Brushes.Black, leftMargin + 280, 185, New StringFormat)

        ' Day rows start at y=205 and are 25 units apart (20 down to the rule plus a 5 gap). Day
        ' n, counting from 0, is drawn at 205+25n, so the fourth day appears at y=280.
        wposicao = 205
        wDiaDe = dtpInicio.Text
        wDiaAte = dtpFinal.Text
        wdados = 0
        ' The loop test converts the text values back with CDate, so it depends on the current
        ' culture's date format. It compares against the date drawn on the previous pass, not the
        ' next one.
        While CDate(wDiaAte) >= CDate(wDiaDe)
            ii = ii + 1
            ' Each day is derived from dtpInicio.Value plus the wdados offset rather than by
            ' adding to the text. The "dd" and "ddd" formats then give the day number and the
            ' abbreviated weekday name.
            wDiaDe = CStr(dtpInicio.Value.AddDays(wdados))
            e.Graphics.DrawString(Format(CDate(wDiaDe), "dd"), SegundaParteFont, Brushes.Black, leftMargin + 10, wposicao, New StringFormat)
            e.Graphics.DrawString(Format(CDate(wDiaDe), "ddd"), SegundaParteFont, Brushes.Black, leftMargin + 40, wposicao, New StringFormat)
            i = i + 1
            wposicao = wposicao + 20
            e.Graphics.DrawLine(caneta, leftMargin, wposicao, rightMargin, wposicao)
            wposicao = wposicao + 5
            i = i + 1
            wdados = wdados + 1
        End While

        ' Vertical lines run from the header rule at y=150 down to the last day rule. This boxes
        ' the DIA, ENTRADA, INTERVALO, SAÍDA and VISTO columns.
        e.Graphics.DrawLine(caneta, leftMargin, 150, leftMargin, wposicao)
        e.Graphics.DrawLine(caneta, leftMargin + 80, 150, leftMargin + 80, wposicao)
        e.Graphics.DrawLine(caneta, leftMargin + 180, 150, leftMargin + 180, wposicao)
        e.Graphics.DrawLine(caneta, leftMargin + 270, 190, leftMargin + 270, wposicao)
        e.Graphics.DrawLine(caneta, leftMargin + 350, 150, leftMargin + 350, wposicao)
        e.Graphics.DrawLine(caneta, leftMargin + 500, 150, leftMargin + 500, wposicao)
        e.Graphics.DrawLine(caneta, rightMargin, 150, rightMargin, wposicao)

        i = i + CInt(TerceiraParteFont.GetHeight(e.Graphics))
        i = i + 1
        ' The pen and all five fonts are created on every page, so they are disposed before the
        ' handler returns.
        caneta.Dispose()
        myFont.Dispose()
        arialBoldFont.Dispose()
        arialBoldFont2.Dispose()
        SegundaParteFont.Dispose()
        TerceiraParteFont.Dispose()

        ' Incrementa o contador da página
        paginaAtual = paginaAtual + 1

        ' Informa se existem mais páginas
        e.HasMorePages = False

    End Sub

    'Printing Lista de Filiais
    Private Sub m_PrintDocument4_PrintPage( _
ByVal sender As Object, _
ByVal e As System.Drawing.Printing.PrintPageEventArgs _
) Handles m_PrintDocument4.PrintPage

        ' Draws the branch header and one row per employee in dgvFunc, then fills the rest of the
        ' page with empty ruled rows. Rows start at the current value of wdados. The time sheet
        ' handler leaves wdados at its day count, so wdados must be 0 beforehand for the list to
        ' begin at the first grid row.
        Dim wposicao As Single = 0
        Dim i As Integer
        Dim ii As Integer
        i = 0
        ii = 0
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top + 100
        Dim rightMargin As Single = e.MarginBounds.Right
        Dim bottomMargin As Single = e.MarginBounds.Bottom
        Dim caneta As New Pen(Drawing.Color.Black, 1)

        ' Cria uma nova instância de Font
        leftMargin = 20
        Dim wCod As String
        Dim wNome As String
        Dim wCargo As String

        Dim wSexo As String
        Dim wBairro As String
        Dim wTel As String
        Dim wRegistro As String
        Dim wqtdf, wqtdm As Integer
        wqtdf = 0
        wqtdm = 0

        Dim myFont As New Font("Arial", 9, FontStyle.Bold)

        Dim SegundaParteFont As Font
        Dim TerceiraParteFont As Font

        Dim arialBoldFont As New System.Drawing.Font("Verdana", 15, FontStyle.Bold)
        Dim arialBoldFont2 As New System.Drawing.Font("Verdana", 12, FontStyle.Bold)
        SegundaParteFont = New System.Drawing.Font("Arial", 6)

        TerceiraParteFont = New System.Drawing.Font("Verdana", 9)
        i = 0
        ii = 0

        ' This title uses the 15pt font and is shifted 80 to the right, which leaves room for the
        ' logo drawn at (20,10).
        e.Graphics.DrawString(txtRazao.Text, arialBoldFont, Brushes.Black, leftMargin + 80, 20 + 15, New StringFormat)
        e.Graphics.DrawString("Usuario.:", TerceiraParteFont, Brushes.Blue, leftMargin + 510, 10 + 15, New StringFormat)
        ' The name typed on the Login form's user box is printed in lowercase, in blue, as the
        ' user who printed the list.
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, TerceiraParteFont, Brushes.Blue, leftMargin + 510 + 80, 10 + 15, New StringFormat)

        e.Graphics.DrawString(txtCodigo.Text, TerceiraParteFont, Brushes.Black, leftMargin + 630, 60 + 15, New StringFormat)
        e.Graphics.DrawString("Nome Fantasia: ", TerceiraParteFont, Brushes.Black, leftMargin, 80 + 15, New StringFormat)
        e.Graphics.DrawString(txtNomFant.Text, TerceiraParteFont, Brushes.Black, leftMargin + 110, 80 + 15, New StringFormat)
        e.Graphics.DrawString("CNPJ: ", TerceiraParteFont, Brushes.Black, leftMargin + 430, 80 + 15, New StringFormat)
        e.Graphics.DrawString(mskcnpj.Text, TerceiraParteFont, Brushes.Black, leftMargin + 470, 80 + 15, New StringFormat)
        e.Graphics.DrawString("Endereço:", TerceiraParteFont, Brushes.Black, leftMargin, 100 + 15, New StringFormat)
        e.Graphics.DrawString(txtEndereco.Text, TerceiraParteFont, Brushes.Black, leftMargin + 70, 100 + 15, New StringFormat)
        e.Graphics.DrawString("Bairro:", TerceiraParteFont, Brushes.Black, leftMargin, 120 + 15, New StringFormat)
        e.Graphics.DrawString(txtBairro.Text, TerceiraParteFont, Brushes.Black, leftMargin + 60, 120 + 15, New StringFormat)
        e.Graphics.DrawString("Cidade:", TerceiraParteFont, Brushes.Black, leftMargin + 250, 120 + 15, New StringFormat)
        e.Graphics.DrawString(txtCidade.Text, TerceiraParteFont, Brushes.Black, leftMargin + 320, 120 + 15, New StringFormat)
        e.Graphics.DrawString("CEP:", TerceiraParteFont, Brushes.Black, leftMargin + 460, 120 + 15, New StringFormat)
        e.Graphics.DrawString(mskCEP.Text, TerceiraParteFont, Brushes.Black, leftMargin + 500, 120 + 15, New StringFormat)
        e.Graphics.DrawString("Estado:", TerceiraParteFont, Brushes.Black, leftMargin + 600, 120 + 15, New StringFormat)
        e.Graphics.DrawString(cmbEstado.Text, TerceiraParteFont, Brushes.Black, leftMargin + 680, 120 + 15, New StringFormat)
        e.Graphics.DrawLine(caneta, leftMargin, 160, rightMargin, 160)
        ' Title: "Active Employees Registered at the Unit".
        e.Graphics.DrawString("Funcionário Ativos Registrados na Unidade", arialBoldFont2, Brushes.Black, leftMargin + 200, 145 + 25, New StringFormat)
        wposicao = 180
        i = i + 1
        ' Row positions are topMargin, which is MarginBounds.Top plus 100, plus i times the font
        ' height. The fixed 180 set on the line above is overwritten.
        wposicao = topMargin + (i * TerceiraParteFont.GetHeight(e.Graphics))
        e.Graphics.DrawString("Nome", SegundaParteFont, Brushes.Black, leftMargin, wposicao, New StringFormat)
        e.Graphics.DrawString("Cargo", SegundaParteFont, Brushes.Black, leftMargin + 180, wposicao, New StringFormat)
        e.Graphics.DrawString("Bairro", SegundaParteFont, Brushes.Black, leftMargin + 300, wposicao, New StringFormat)
        e.Graphics.DrawString("Telefone", SegundaParteFont, Brushes.Black, leftMargin + 490, wposicao, New StringFormat)
        e.Graphics.DrawString("Registro", SegundaParteFont, Brushes.Black, leftMargin + 570, wposicao, New StringFormat)
        e.Graphics.DrawString("V", SegundaParteFont, Brushes.Black, leftMargin + 635, wposicao, New StringFormat)
        e.Graphics.DrawString("F", SegundaParteFont, Brushes.Black, leftMargin + 635 + 20, wposicao, New StringFormat)
        e.Graphics.DrawString("H", SegundaParteFont, Brushes.Black, leftMargin + 675, wposicao, New StringFormat)
        e.Graphics.DrawString("D", SegundaParteFont, Brushes.Black, leftMargin + 695, wposicao, New StringFormat)
        ii = ii + 1
        wposicao = wposicao + 20
        ' With font height h, the column header sits at topMargin+h. Each pass of the loop adds 2
        ' to i, so employee rows fall at topMargin+2h, topMargin+4h and so on.
        wposicao = topMargin + (i * TerceiraParteFont.GetHeight(e.Graphics))
        i = i + 1
        ' The rows loop has no page-bottom check and HasMorePages is always False. All grid rows
        ' are drawn on this one page.
        While wdados <= dgvFunc.RowCount - 1
            ii = ii + 1
            ' Column 0 is drawn under the "Nome" heading, column 1 under "Cargo", and column 2
            ' only under "Registro".
            wCod = dgvFunc.Rows(wdados).Cells(0).Value
            wNome = dgvFunc.Rows(wdados).Cells(1).Value
            wCargo = dgvFunc.Rows(wdados).Cells(2).Value


            Dim Usuarios As New clnFuncionarios
            Dim drResultados As SqlDataReader
            ' A new lookup runs for every grid row. When it returns no record, bairro and telefone
            ' print as blanks.
            drResultados = Usuarios.ListarUsuario(dgvFunc.Rows(wdados).Cells(4).Value)
            If drResultados.Read() Then
                wSexo = drResultados("sexo")
                wBairro = drResultados("Bairro")
                wTel = drResultados("Telefone")
                wRegistro = drResultados("Registro")
            Else
                wSexo = ""
                wBairro = ""
                wTel = ""
                wRegistro = ""
            End If
            wposicao = topMargin + (i * TerceiraParteFont.GetHeight(e.Graphics))

            e.Graphics.DrawString(wCod, SegundaParteFont, Brushes.Black, leftMargin, wposicao, New StringFormat)
            e.Graphics.DrawString(wNome, SegundaParteFont, Brushes.Black, leftMargin + 180, wposicao, New StringFormat)

            e.Graphics.DrawString(wBairro, SegundaParteFont, Brushes.Black, leftMargin + 300, wposicao, New StringFormat)

            e.Graphics.DrawString(wTel, SegundaParteFont, Brushes.Black, leftMargin + 490, wposicao, New StringFormat)
            ' Column 3 decides two things. An "R" row prints column 2 and is counted in wqtdf, and
            ' every other row is counted in wqtdm.
            If CStr(dgvFunc.Rows(wdados).Cells(3).Value) = "R" Then
                e.Graphics.DrawString(wCargo, SegundaParteFont, Brushes.Black, leftMargin + 570, wposicao, New StringFormat)
                wqtdf = wqtdf + 1
            Else
                wqtdm = wqtdm + 1
            End If
            i = i + 1
            ' The separator rule is drawn 20 below the row's text line. This gap is the same for
            ' every row.
            wposicao = wposicao + 20
            e.Graphics.DrawLine(caneta, leftMargin, wposicao, rightMargin, wposicao)
            i = i + 1
            wdados = wdados + 1
        End While

        ' Blank ruled rows continue at the same 2h step until the position passes bottomMargin-30.
        ' This gives a full-height form for notes written by hand.
        While wposicao <= bottomMargin - 30
            ii = ii + 1
            wposicao = topMargin + (i * TerceiraParteFont.GetHeight(e.Graphics))
            i = i + 1
            wposicao = wposicao + 20
            e.Graphics.DrawLine(caneta, leftMargin, wposicao, rightMargin, wposicao)
            i = i + 1
            ' wdados keeps counting through the blank rows, so it ends past the grid's row count.
            wdados = wdados + 1
        End While

        ' These four lines mark the V, F, H and D check columns. They start at y=220 and end at
        ' the last rule drawn.
        e.Graphics.DrawLine(caneta, leftMargin + 630, 145 + 75, leftMargin + 630, wposicao)
        e.Graphics.DrawLine(caneta, leftMargin + 650, 145 + 75, leftMargin + 650, wposicao)
        e.Graphics.DrawLine(caneta, leftMargin + 670, 145 + 75, leftMargin + 670, wposicao)
        e.Graphics.DrawLine(caneta, leftMargin + 690, 145 + 75, leftMargin + 690, wposicao)

        ' The outer borders start at the rule at y=160 under the address block.
        e.Graphics.DrawLine(caneta, rightMargin, 160, rightMargin, wposicao)
        e.Graphics.DrawLine(caneta, leftMargin, 160, leftMargin, wposicao)

        ' The logo is optional: the header prints without it when fotos\logo.jpg is absent from
        ' the startup folder. The image is disposed right after drawing, so the file is not held
        ' open.
        If System.IO.File.Exists(Application.StartupPath & "\fotos\logo.jpg") = True Then
            Dim image As System.Drawing.Image
            image = System.Drawing.Image.FromFile(Application.StartupPath & "\fotos\logo.jpg")
            e.Graphics.DrawImage(image, 20, 10)
            image.Dispose()
        End If


        ' A closing rule is drawn at the bottom margin whatever position the rows reached.
        e.Graphics.DrawLine(caneta, leftMargin, bottomMargin, rightMargin, bottomMargin)
        i = i + CInt(TerceiraParteFont.GetHeight(e.Graphics))
        i = i + 1


        ' Incrementa o contador da página
        paginaAtual = paginaAtual + 1


        ' Informa se existem mais páginas
        e.HasMorePages = False

    End Sub

    ''' <summary>
    ''' Limits txtPerc to digits, backspace and a single decimal comma.
    ''' </summary>
    Private Sub txtPerc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPerc.KeyPress
        ' Marking Enter as handled is not enough here. Its code is below "0", so the digit check
        ' further down also blanks the key.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
        End If

        ' A typed period becomes a comma, so both keys enter the decimal separator.
        If e.KeyChar = "." Then

            e.KeyChar = ","

        End If

        ' A second comma is dropped. For example, with "12,5" in the box, typing "." is turned
        ' into "," and then discarded.
        If (e.KeyChar = "," And InStr(txtPerc.Text, ",") <> 0) Then
            e.KeyChar = vbNullChar

        ElseIf ((e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack And e.KeyChar <> ",") Then
            ' Setting KeyChar to vbNullChar cancels the key, and the text box receives nothing.
            e.KeyChar = vbNullChar
        End If
    End Sub

    ''' <summary>
    ''' Asks for a new quota value and saves it for the branch in txtCodigo. The box is updated only
    ''' after the save succeeds.
    ''' </summary>
    Private Sub btnCota_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCota.Click
        Dim Msg As String
        Msg = "Informe o Valor a ser Aplicado para Cota desta Unidade "

        Dim Resp

        Dim Titulo, Padrao As String

        Titulo = txtRazao.Text
        ' The stored value uses a period as the decimal point, so it is shown with a comma in the
        ' prompt. For example, "1234.56" appears as "1234,56".
        Padrao = Replace(txtValCota.Text, ".", ",")

        ' InputBox returns "" when the user cancels or clears the box. In that case nothing is
        ' saved.
        Resp = InputBox(Msg, Titulo, Padrao, 30, 500)

        Dim vCota As String
        If Resp <> "" Then
            Try
                vCota = Resp
                ' Periods are removed as thousands separators and the comma becomes the decimal
                ' point. For example, "1.234,56" becomes "1234,56" and then "1234.56".
                vCota = Replace(vCota, ".", "")
                vCota = Replace(vCota, ",", ".")
                Dim Cota As New ClnFiliais
                With Cota
                    ' The code is trimmed because it is the key AtuCota uses to find the branch to
                    ' update.
                    .codigo = Trim(txtCodigo.Text)
                    .ValCota = vCota
                End With
                Cota.AtuCota()
                ' This runs only after AtuCota returns. If the update throws, the error is
                ' shown and the box keeps its old value.
                txtValCota.Text = vCota
            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Leaves edit mode. It locks the input fields, restores the toolbar buttons and reloads the
    ''' selected branch from the database, which discards any unsaved edits.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.dtpSeg.Enabled = False
        Me.dtpVenSeg.Enabled = False
        Me.txtDiasSeg.Enabled = False
        Me.txtDias.Enabled = False
        Me.dtpIniCont.Enabled = False
        Me.dtpTerCont.Enabled = False
        Me.txtMesCalc.Enabled = False
        Me.txtRazao.Enabled = False
        Me.txtEndereco.Enabled = False
        Me.txtBairro.Enabled = False
        Me.txtCidade.Enabled = False
        Me.txtNomFant.Enabled = False
        Me.txtSocio.Enabled = False
        Me.cmbEstado.Enabled = False
        Me.txtRg.Enabled = False
        Me.mskcnpj.Enabled = False
        Me.txtInscEst.Enabled = False
        Me.txtInscMun.Enabled = False
        Me.mskCEP.Enabled = False
        Me.mskCpf.Enabled = False
        Me.mskTelefone.Enabled = False
        Me.cmbEstado.Enabled = False
        Me.txtIP.Enabled = False
        Me.txtSenha.Enabled = False
        Me.txtPerc.Enabled = False
        Me.cmbEstatus.Enabled = False
        Me.txtNumNFe.Enabled = False
        Me.cmbProFra.Enabled = False
        Me.txtCOFINS.Enabled = False
        Me.txtPIS.Enabled = False
        Me.txtICMS.Enabled = False
        ' Focus returns to txtNomes, which stays enabled in browse mode.
        Me.txtNomes.Focus()
        btnNovo.Enabled = True
        btnAlterar.Enabled = True
        btnExcluir.Enabled = True
        btnGravar.Enabled = False
        ' The grid is reloaded first, so the record read below belongs to the row that is current
        ' after the reload.
        CarregaGrid()

        Try
            Dim Usuarios As New ClnFiliais
            Dim drResultados As SqlDataReader
            ' Column 3 of the current dgv row is the branch key. If there is no current row, or a
            ' column cannot be converted, the exception is swallowed silently.
            drResultados = Usuarios.ListarUsuario(dgv.CurrentRow.Cells(3).Value)
            ' The fields are filled in order. If one column fails, the fields before it keep the
            ' new values and the rest keep what they showed before.
            If drResultados.Read() Then
                txtCodigo.Text = drResultados("cod_fil")
                txtMesCalc.Text = drResultados("mescalc")
                txtRazao.Text = drResultados("razao")
                txtNomFant.Text = drResultados("nomefantasia")
                txtEndereco.Text = drResultados("endereco")
                txtBairro.Text = drResultados("bairro")
                txtCidade.Text = drResultados("cidade")
                txtSocio.Text = drResultados("socio")
                cmbEstado.Text = drResultados("estado")
                mskcnpj.Text = drResultados("cnpj")
                txtInscEst.Text = drResultados("inscest")
                txtInscMun.Text = drResultados("inscmun")
                txtRg.Text = drResultados("rg")
                mskCEP.Text = drResultados("cep")
                mskCpf.Text = drResultados("cpf")
                mskTelefone.Text = drResultados("telefone")
                txtIP.Text = drResultados("numip")
                txtSenha.Text = drResultados("senhaip")
                txtPerc.Text = drResultados("percente")
                txtDias.Text = drResultados("AvisoCont")
                dtpIniCont.Text = drResultados("DataIniCont")
                dtpTerCont.Text = drResultados("DataTerCont")
                txtValCota.Text = drResultados("vendas")
                txtDiasSeg.Text = drResultados("AvisoSegu")
                dtpSeg.Text = drResultados("DataIniSegu")
                dtpVenSeg.Text = drResultados("DataTerSegu")
                txtNumNFe.Text = drResultados("NumNotaE")
                txtICMS.Text = drResultados("icms")
                txtPIS.Text = drResultados("pis")
                txtCOFINS.Text = drResultados("cofins")

                ' Only "A" displays as Ativo. Any other status code, including blank, displays as
                ' Inativo.
                If CStr(drResultados("estatus")) = "A" Then
                    cmbEstatus.Text = "Ativo"
                Else
                    cmbEstatus.Text = "Inativo"
                End If
                ' Only "P" displays as Própria. Every other value displays as Franquia.
                If CStr(drResultados("pro_fra")) = "P" Then
                    cmbProFra.Text = "Própria"
                Else
                    cmbProFra.Text = "Franquia"
                End If
            End If
        Catch ex As Exception

        End Try
        ' CarregaGrid2 runs even when the record lookup above failed.
        CarregaGrid2()
    End Sub
End Class
