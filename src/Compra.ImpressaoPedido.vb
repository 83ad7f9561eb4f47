' Prints a purchase order from the Compra form and keeps the cost field to a single decimal comma.
' PrintPage draws a fixed header, then one line per dgvItens row from cells 1 to 7, using the
' sizes of a grade found through ClnProduto. It spreads the rows over pages through the form field
' wdados, the next row to print, and adds each row's cell 7 into wTotPedido, so both must be reset
' before each job. BeginPrint resets them for m_PrintDocument. btnImprimir_Click resets wdados and
' wdados2 itself, then either prints m_PrintDocument2 directly or opens it in the preview.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Compra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters each key typed into txtCusto so the text stays a number with at most one decimal
    ''' comma and Enter moves focus instead of being typed.
    ''' </summary>
    Private Sub txtCusto_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCusto.KeyPress
        'Faz Aspas simples ficar inoperante
        If e.KeyChar = Chr(39) Then
            e.KeyChar = Chr(32)
        End If

        'Faz o ENTER funcionar como TAB
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            ' Handled stops the Enter from reaching the box; the sent TAB moves focus on, and
            ' txtObservacao is tinted pink.
            e.Handled = True
            txtObservacao.BackColor = Color.Pink
            SendKeys.Send("{TAB}")
        End If

        ' The dot becomes a comma before the next check, so a dot typed after an existing comma is
        ' blocked too.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If

        ' Setting the key to Chr(0) drops it; for example, with "12,5" already typed, a second ","
        ' or "." is ignored.
        If e.KeyChar = "," And InStr(txtCusto.Text, ",") <> 0 Then
            '   ou não será digitada

            e.KeyChar = Chr(0)
        Else
            'caso contrário será digitada
        End If
    End Sub

    ' The preview's print button renders the order again without passing through btnImpPEnt.
    Private Sub m_PrintDocument_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles m_PrintDocument.BeginPrint
        ' PrintPage advances both fields, so without this reset a second job would start past the
        ' last row and add onto the old total.
        wdados = 0
        wTotPedido = 0
    End Sub

    ''' <summary>
    ''' Runs once per page: it draws the header, prints rows from wdados until the page fills, and
    ''' then sets HasMorePages while rows remain.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        Dim X, Y, Y1 As Single
        Dim I, PageCount As Integer
        Dim mFontPonto As Font
        Dim xPen As New Pen(Color.Black, 1)

        Y = 0
        PageCount = 0
        X = e.MarginBounds.Left
        ' Y1 is the base that every item row's height is measured from, so row positions move with
        ' the top margin.
        Y1 = e.MarginBounds.Top + 100
        Dim wxFinal As Single = e.MarginBounds.Right
        Dim wyFinal As Single = e.MarginBounds.Bottom

        ' The left margin taken above is replaced, so text columns are offsets from a fixed 20
        ' while the right border and rules end at the right margin.
        X = 20

        Dim wProduto1 As String = ""
        Dim wProduto2 As String = ""
        Dim wProduto3 As String = ""
        Dim wProduto4 As String = ""
        Dim wProduto5 As String = ""
        Dim wProduto6 As String = ""
        Dim wProduto7 As String = ""
        Dim wProduto8 As String = ""
        Dim wCodCor01 As String = ""
        Dim wCodCor02 As String = ""
        Dim wCodCor03 As String = ""
        Dim wCodCor04 As String = ""
        Dim wCodCor05 As String = ""
        Dim wCodCor06 As String = ""
        Dim wCodCor07 As String = ""
        Dim wCodCor08 As String = ""
        Dim wCodCor09 As String = ""
        Dim wLinPro As String = ""
        '
        Dim wTam01 As String
        Dim wTam02 As String
        Dim wTam03 As String
        Dim wTam04 As String
        Dim wTam05 As String
        Dim wTam06 As String
        Dim wTam07 As String
        Dim wTam08 As String
        Dim wTam09 As String
        Dim wTam10 As String
        Dim mfoto As String
        '
        wTam01 = ""
        wTam02 = ""
        wTam03 = ""
        wTam04 = ""
        wTam05 = ""
        wTam06 = ""
        wTam07 = ""
        wTam08 = ""
        wTam09 = ""
        wTam10 = ""
        mfoto = ""
        '

        mFontPonto = New Font("Arial", 9, FontStyle.Bold)

        ' ----------- Titulo do Relatorio  --------
        Dim rptFont As New Font("Verdana", 15, FontStyle.Bold)
        Dim rptFont3 As New Font("Verdana", 12, FontStyle.Bold)
        Dim rptFont1 As New Font("Arial", 8)
        Dim rptFont2 As New Font("Verdana", 8)

        ' -------------------------------------------

        I = 0
        PageCount = 0

        ' ----------- Titulo do Relatorio  -----------------------------

        e.Graphics.DrawString("PEDIDO DE COMPRA", rptFont3, Brushes.Black, X + 120, 25, New StringFormat())

        e.Graphics.DrawString("Usuario.:", rptFont2, Brushes.Blue, X + 610, 25, New StringFormat())
        ' The user name comes from the Login form's text box, lower-cased.
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, rptFont2, Brushes.Blue, X + 670, 25, New StringFormat())
        e.Graphics.DrawString(DateTime.Now.ToString(), rptFont2, Brushes.Blue, X + 610, 45, New StringFormat())

        e.Graphics.DrawString("Nº.: " + Me.txtPedido.Text, rptFont3, Brushes.Black, X + 120, 45, New StringFormat())

        e.Graphics.DrawString("Fornecedor:", rptFont2, Brushes.Black, X, 95, New StringFormat())
        e.Graphics.DrawString(Me.txtCod_for.Text + " " + Me.txtNome.Text, rptFont2, Brushes.Black, X + 90, 95, New StringFormat())

        e.Graphics.DrawString("Telefone:", rptFont2, Brushes.Black, X + 400, 95, New StringFormat())
        e.Graphics.DrawString(Me.mskTelefone.Text, rptFont2, Brushes.Black, X + 460, 95, New StringFormat())

        e.Graphics.DrawString("Entrega:", rptFont2, Brushes.Black, X + 600, 95, New StringFormat())
        e.Graphics.DrawString(Me.dtpDatEntrega.Text, rptFont2, Brushes.Black, X + 660, 95, New StringFormat())

        e.Graphics.DrawString("Representante:", rptFont2, Brushes.Black, X, 125, New StringFormat())
        e.Graphics.DrawString(Me.txtRepresenta.Text, rptFont2, Brushes.Black, X + 100, 125, New StringFormat())

        e.Graphics.DrawString("Telefone:", rptFont2, Brushes.Black, X + 400, 125, New StringFormat())
        e.Graphics.DrawString(Me.mskTelefone.Text, rptFont2, Brushes.Black, X + 460, 125, New StringFormat())

        e.Graphics.DrawString("________________________________                          _______________________________", rptFont2, Brushes.Black, X + 50, 175, New StringFormat())
        e.Graphics.DrawString("         Representante                                                       Resp. pela Compra", rptFont2, Brushes.Black, X + 50, 195, New StringFormat())

        '

        e.Graphics.DrawString("Itens:", mFontPonto, Brushes.Black, X + 10, 215, New StringFormat())

        ' Any failure in these lookups is swallowed, and the page still prints without the sizes.
        Try  '--- Preencheendo Dados --- 

            Dim ClnProduto2 As ClnProduto = New ClnProduto()

            ' The product family comes from cell 20 of row wdados2; if several records match, the
            ' last one read sets wGrade, and if none match wGrade keeps its earlier value.
            Dim dr2 As SqlDataReader = ClnProduto2.ListarFami(CType(Me.dgvItens.Rows(wdados2).Cells(20).Value, String))
            While dr2.Read()
                wGrade = dr2("grade")
            End While

            Dim ClnProduto As ClnProduto = New ClnProduto()

            ' The ten size labels of that grade are loaded into wTam01 to wTam10, and the last
            ' record read wins.
            Dim dr As SqlDataReader = ClnProduto.ListarGrade(wGrade)
            While dr.Read()
                wTam01 = dr("tam01")
                wTam02 = dr("tam02")
                wTam03 = dr("tam03")
                wTam04 = dr("tam04")
                wTam05 = dr("tam05")
                wTam06 = dr("tam06")
                wTam07 = dr("tam07")
                wTam08 = dr("tam08")
                wTam09 = dr("tam09")
                wTam10 = dr("tam10")
                '
            End While

        Catch ex As Exception

        End Try

        ' Y starts at 250 only for the first check of the page-fit test; the row position itself
        ' is computed from Y1 and I.
        Y = 220
        Y = Y + 30
        I = I + 7

        ' wdados is the next grid row to print and is consumed here, so it must be reset to 0
        ' before each print job or no items are drawn. A row that would push the total and the
        ' footer past the bottom margin waits for the next page.
        While wdados <= Me.dgvItens.RowCount - 1 And Y + 80 < wyFinal

            PageCount = PageCount + 1

            ' The photo key is cell 1 of each row printed, so the picture drawn later belongs to
            ' the last row on this page.
            mfoto = CType(Me.dgvItens.Rows(wdados).Cells(1).Value, String)

            wProduto1 = CType(Me.dgvItens.Rows(wdados).Cells(0).Value, String)
            wProduto2 = CType(Me.dgvItens.Rows(wdados).Cells(1).Value, String)
            wProduto3 = CType(Me.dgvItens.Rows(wdados).Cells(2).Value, String)
            wProduto4 = CType(Me.dgvItens.Rows(wdados).Cells(3).Value, String)
            wProduto5 = CType(Me.dgvItens.Rows(wdados).Cells(4).Value, String)
            wProduto6 = CType(Me.dgvItens.Rows(wdados).Cells(5).Value, String)
            wProduto7 = CType(Me.dgvItens.Rows(wdados).Cells(6).Value, String)
            wProduto8 = CType(Me.dgvItens.Rows(wdados).Cells(7).Value, String)
            wLinPro = CType(Me.dgvItens.Rows(wdados).Cells(10).Value, String)

            wCodCor01 = CType(Me.dgvItens.Rows(wdados).Cells(11).Value, String)
            wCodCor02 = CType(Me.dgvItens.Rows(wdados).Cells(12).Value, String)
            wCodCor03 = CType(Me.dgvItens.Rows(wdados).Cells(13).Value, String)
            wCodCor04 = CType(Me.dgvItens.Rows(wdados).Cells(14).Value, String)
            wCodCor05 = CType(Me.dgvItens.Rows(wdados).Cells(15).Value, String)
            wCodCor06 = CType(Me.dgvItens.Rows(wdados).Cells(16).Value, String)
            wCodCor07 = CType(Me.dgvItens.Rows(wdados).Cells(17).Value, String)
            wCodCor08 = CType(Me.dgvItens.Rows(wdados).Cells(18).Value, String)
            wCodCor09 = CType(Me.dgvItens.Rows(wdados).Cells(19).Value, String)

            ' '-------------- Dados passados para o relatorio -------------------------------

            If Len(wProduto4) > 15 Then
                wProduto4 = wProduto4.Substring(0, 15)
            End If


            '------------------------------------------------

            Y = Y1 + (I * rptFont2.GetHeight(e.Graphics))
            e.Graphics.DrawString(wProduto2, rptFont1, Brushes.Black, X + 10, Y, New StringFormat())
            e.Graphics.DrawString(wProduto3, rptFont1, Brushes.Black, X + 70, Y, New StringFormat())
            e.Graphics.DrawString(wProduto4, rptFont1, Brushes.Black, X + 340, Y, New StringFormat())
            e.Graphics.DrawString(wProduto5, rptFont1, Brushes.Black, X + 470, Y, New StringFormat())
            ' Cells 5 to 7 are converted to Double and shown in the current culture's currency
            ' format with two decimals.
            e.Graphics.DrawString(Format(CType(wProduto6, Double), "c2"), rptFont1, Brushes.Black, X + 530, Y, New StringFormat())
            e.Graphics.DrawString(Format(CType(wProduto7, Double), "c2"), rptFont1, Brushes.Black, X + 600, Y, New StringFormat())
            e.Graphics.DrawString(Format(CType(wProduto8, Double), "c2"), rptFont1, Brushes.Black, X + 660, Y, New StringFormat())

            ' Cell 7 of every printed row adds to the order total, which carries across pages
            ' until BeginPrint clears it.
            wTotPedido = wTotPedido + CType(wProduto8, Double)

            '-------------------------------------------------------------------------------------------------------------

            I = I + 1
            ' The rule sits 20 units under the row text, and this Y is what the loop test compares
            ' against the bottom margin.
            Y = Y + 20
            e.Graphics.DrawLine(xPen, X, Y, wxFinal, Y)

            I = I + 1

            wdados = wdados + 1

        End While

        ' The two side borders and the top border frame the item area from 230 down to the last
        ' row's rule.
        e.Graphics.DrawLine(xPen, X, 230, X, Y)
        e.Graphics.DrawLine(xPen, wxFinal, 230, wxFinal, Y)
        e.Graphics.DrawLine(xPen, X, 230, wxFinal, 230)

        I = I + 1
        Y = Y + 10
        ' The total of the whole order goes on its last page.
        If wdados > Me.dgvItens.RowCount - 1 Then
            e.Graphics.DrawString("Total do Pedido:  " + Format(wTotPedido, "c2"), rptFont1, Brushes.Black, X + 600, Y, New StringFormat())
        End If

        Y = Y + 30
        e.Graphics.DrawLine(xPen, X, Y, wxFinal, Y)
        e.Graphics.DrawString("Exemplo Sistemas S.A. - contato@empresa.example", rptFont1, Brushes.Black, X, Y, New StringFormat())


        '--- Gravando Foto ---- 
        If File.Exists(Login.wLocalFPro & "\FotoPro\" & Trim(mfoto) & ".jpg") = True Then
            e.Graphics.DrawImage(Image.FromFile(Login.wLocalFPro & "\FotoPro\" & Trim(mfoto) & ".jpg"), 640, 125, 110, 100)
        End If
        '----------------------

        If File.Exists(Application.StartupPath & "\logo.jpg") = True Then
            ' The logo is drawn only if logo.jpg is in the application's startup folder.
            e.Graphics.DrawImage(Image.FromFile(Application.StartupPath & "\logo.jpg"), 30, 10, 100, 70)
        End If
        '----------------------


        I = I + CInt(rptFont2.GetHeight(e.Graphics))
        I = I + 1
        ' Rows left over go on another page.
        e.HasMorePages = wdados <= Me.dgvItens.RowCount - 1

    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        'Impressao de pedidos 

        Dim wVez As String

        ' The two buttons choose the output: Yes prints straight away and No opens the preview.
        wVez = MessageBox.Show("Confirma Impressão do Pedido? " & Me.txtPedido.Text, "Representante: " & Me.txtRepresenta.Text, MessageBoxButtons.YesNo)

        If wVez = vbYes Then
            ' wdados2 picks the grid row whose family sets the grade, and wdados is the first row
            ' to print.
            wdados = 0
            wdados2 = 0
            m_PrintDocument2 = New Printing.PrintDocument()
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument2.PrinterSettings.DefaultPageSettings.Landscape = False
            Me.PageSetupDialog1.Document = m_PrintDocument2
            PageSetupDialog1.PageSettings.Landscape = False
            ' The dialog's result isn't checked, so printing or preview follows whichever button
            ' closes it.
            PageSetupDialog1.ShowDialog()
            m_PrintDocument2.Print()
        Else
            wdados = 0
            wdados2 = 0
            m_PrintDocument2 = New Printing.PrintDocument()
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument2.PrinterSettings.DefaultPageSettings.Landscape = False
            Me.PageSetupDialog1.Document = m_PrintDocument2
            PageSetupDialog1.PageSettings.Landscape = False
            PageSetupDialog1.ShowDialog()
            ' The preview renders the same document on screen; its own print button prints it
            ' again from that document.
            Me.PrintPreviewDialog1.Document = m_PrintDocument2
            Me.PrintPreviewDialog1.ShowDialog()
        End If


    End Sub


End Class
