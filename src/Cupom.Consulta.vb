' Lets a user look up a sale by document number and branch, show its payments, items, total and
' seller, print a one-page receipt of it, and delete it. Load fills the branch list and sets
' defaults. The lookup button fills the grids, copies the number into lblDoc and sets the labels
' that the print and delete handlers later read. Printing and deleting both walk the grids with
' the form-level counter wdados, so each resets it before its loop. Branch codes are always taken
' as the first three characters of the selected branch entry.
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.IO
Partial Public Class Cupom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Defaults every combo to its first entry and hides the delete button for access levels below
    ''' 7; the branch list ends up holding only active branches.
    ''' </summary>
    Private Sub Cupom_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Double 0.0 is converted to the text "0".
        Me.txtFrete.Text = 0.0
        Me.txtDespAdic.Text = 0.0
        Me.cmbFrete.SelectedIndex = 0
        Me.cmbIndPag.SelectedIndex = 0
        Me.cmbIndPres.SelectedIndex = 0
        Me.cmbNatOper.SelectedIndex = 0
        Me.cmbTipCont.SelectedIndex = 0
        Me.cmbTipDoc.SelectedIndex = 0
        Me.cmbPeso.SelectedIndex = 0
        If Val(Login.wAcesso) < 7 Then
            Me.btnExcluir.Visible = False
        End If
        Dim Data2 As SqlClient.SqlDataReader
        Dim Data As ClnFiliais
        Data = New ClnFiliais
        Data2 = Data.ListarFiliais("")
        Me.cmbEmpresa.Items.Clear()
        While Data2.Read
            If Data2("estatus") = "A" Then
                ' Entries read as code, three spaces, fantasy name, e.g. "001   Centro"; the rest
                ' of the form cuts the first three characters back out as the branch code.
                Me.cmbEmpresa.Items.Add(Data2("cod_fil") & "   " & Data2("nomefantasia"))    'lemos o conteudo do banco e adiocionamos no item do combobox
            End If
        End While
        ' Needs at least one active branch, or setting index 0 on the empty list throws.
        Me.cmbEmpresa.SelectedIndex = 0
    End Sub

    Private Sub btnMostrar_Click(sender As Object, e As EventArgs) Handles btnMostrar.Click
        If Val(Login.wAcesso) >= 7 Then
            Me.btnExcluir.Enabled = True
        End If
        ' Print and delete use lblDoc, not txtDocumento, so editing the textbox afterwards does
        ' not change which sale they act on.
        Me.lblDoc.Text = txtDocumento.Text
        CarregaGrid()
        CarregaGrid2()
        ' lblTot works as the running sum: it starts at 0 and each payment row's column 2 is
        ' added. For example, 10.50 and 4.50 give 15, shown as "15.00" with grouping and the
        ' current culture's separators.
        wdados = 0
        lblTot.Text = 0
        While wdados <= (dgv.RowCount - 1)
            lblTot.Text = CDbl(Me.lblTot.Text) + CDbl(CStr(dgv.Rows(wdados).Cells(2).Value))
            wdados = wdados + 1
        End While
        lblTot.Text = Format(Convert.ToDouble(lblTot.Text), "##,##0.00")
        Dim Data2 As SqlClient.SqlDataReader
        Dim Data As ClnVendas
        Dim wVend = ""
        Data = New ClnVendas
        With Data
            .Documento = Trim(txtDocumento.Text)
            .Empresa = cmbEmpresa.Text.Substring(0, 3)
        End With
        ' Only the first row's codigo is kept; with no row, wVend stays empty and the seller
        ' lookup below falls to "Não Localizado..".
        Data2 = Data.PesqVendedor(Trim(txtDocumento.Text))
        If Data2.Read Then
            wVend = Data2("codigo")
        End If
        ' Documento and Empresa set above are not what these two lookups filter on; both receive
        ' the trimmed document number as their argument.
        Data2 = Data.PesqDadosVenda(Trim(txtDocumento.Text))
        Dim vColuna As SqlClient.SqlDataReader
        If Data2.Read Then
            ' Each field has its own Try, so a missing or null column leaves only that box with
            ' its previous value; a sale without an NF-e key empties txtNFe.
            Try
                Me.txtCFe.Text = Data2("nfce_sat")
            Catch ex As Exception
            End Try
            Try
                Me.txtNFe.Text = Data2("Nfe").ToString
            Catch ex As Exception
            End Try
            Try
                Me.txtNFRef1.Text = Data2("nfce_sat")
            Catch ex As Exception
            End Try
        Else
            Me.txtNFe.Text = ""
            Me.txtCFe.Text = ""
            Me.txtNFRef1.Text = ""
        End If
        Dim wFunc As clnFuncionarios
        wFunc = New clnFuncionarios
        vColuna = wFunc.ListarUsuario(wVend)
        If vColuna.Read Then
            Me.Label4.Text = vColuna("nome")
        Else
            Me.Label4.Text = "Não Localizado.."
        End If

        ' Date and operator come from the grid's current row, columns 1 and 3; an empty grid
        ' leaves just the captions.
        If (dgv.RowCount - 1) >= 0 Then
            Me.Label2.Text = "Data: " + Trim(dgv.CurrentRow.Cells(1).Value)
            Me.Label3.Text = "Operador: " + Trim(dgv.CurrentRow.Cells(3).Value)
        Else
            Me.Label2.Text = "Data: "
            Me.Label3.Text = "Operador: "
        End If
    End Sub
    ''' <summary>
    ''' Counters are reset here, and again in BeginPrint for the preview's own print button.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        wdados = 0
        paginaAtual = 1
        Dim wResult As Integer
        wResult = MessageBox.Show("Deseja Imprimir? ", "C O M P R O V A N T E  D E  V E N D A", MessageBoxButtons.YesNo)
        ' Yes sends straight to the printer and No opens the preview.
        If wResult = DialogResult.Yes Then
            ' m_PrintDocument is bound with Handles, so it is a WithEvents field, and assigning a
            ' new instance moves BeginPrint and PrintPage onto it.
            m_PrintDocument = New PrintDocument
            Me.PrintPreviewDialog1.Text = "Vizualizando Impressão"

            ' The page-setup dialog only gets the document attached here; it is not shown before
            ' Print.
            Me.PageSetupDialog1.Document = m_PrintDocument
            Me.PageSetupDialog1.PageSettings.Landscape = False
            m_PrintDocument.Print()
        Else
            m_PrintDocument = New PrintDocument
            Me.PrintPreviewDialog1.Text = "Vizualizando Impressão"

            ' The preview path sets portrait on the printer's default page settings rather than
            ' through the page-setup dialog.
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    ' The preview's print button renders the page again without passing through btnImprimir.
    Private Sub m_PrintDocument_BeginPrint(sender As Object, e As PrintEventArgs) Handles m_PrintDocument.BeginPrint
        wdados = 0
        paginaAtual = 1
    End Sub

    ''' <summary>
    ''' Draws the whole receipt on one page. A header sits at fixed y positions, then payment rows
    ''' and item rows are stacked from wTop, followed by the seller name, the logo and a footer on
    ''' the bottom margin.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(sender As Object, e As PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        Dim wTop As Single = 0
        Dim wLeft As Single
        Dim wRight As Single
        Dim wBottom As Single
        Dim w As Single = 0
        Dim n As Integer 'linhas por pagina 
        Dim i As Integer 'posicao atual na pagina
        Dim wAuxY As Single
        i = 0
        n = 0
        wAuxY = 0
        wLeft = e.MarginBounds.Left
        ' With a top margin of 100, rows start at y 200; wLeft is forced to 20 a few lines below
        ' regardless of the margin.
        wTop = e.MarginBounds.Top + 100
        wRight = e.MarginBounds.Right
        wBottom = e.MarginBounds.Bottom
        Dim myPen As Pen = New Pen(Color.Black, 1)
        wLeft = 20
        Dim QtdReal As Integer = 0
        Dim i1 As Integer = 0
        Dim wp As String = ""
        Dim Font As System.Drawing.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        Dim Font2 As System.Drawing.Font = New System.Drawing.Font("Verdana", 15, FontStyle.Bold)
        Dim Font3 As System.Drawing.Font = New System.Drawing.Font("Verdana", 12, FontStyle.Bold)
        Dim Font4 As System.Drawing.Font = New System.Drawing.Font("Arial", 7)
        Dim Font5 As System.Drawing.Font = New System.Drawing.Font("Verdana", 8) '8
        i = 0
        QtdReal = 0
        e.Graphics.DrawString(cmbEmpresa.Text, Font2, Brushes.Black, wLeft + 80, 35, New StringFormat())
        e.Graphics.DrawString("Usuario.:", Font5, Brushes.Blue, wLeft + 510, 25, New StringFormat())
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, Font5, Brushes.Blue, wLeft + 590, 25, New StringFormat())
        e.Graphics.DrawString("Demonstrativo de Venda Numero: " + lblDoc.Text, Font5, Brushes.Black, wLeft, 95, New StringFormat())
        e.Graphics.DrawString(Label2.Text, Font, Brushes.Black, wLeft + 430, 95, New StringFormat())
        e.Graphics.DrawString(Label3.Text, Font, Brushes.Black, wLeft, 115, New StringFormat())
        e.Graphics.DrawString("Valor da Venda: " + lblTot.Text, Font, Brushes.Black, wLeft + 250, 135, New StringFormat())
        e.Graphics.DrawLine(myPen, wLeft, 160, wRight, 160)

        e.Graphics.DrawString("Forma de Pagamento / Itens Vendidos", Font3, Brushes.Black, wLeft + 200, 170, New StringFormat())
        wAuxY = 180
        ' Each row advances i by two, so row k sits at wTop + 2·k·h, where h is the Verdana 8 line
        ' height, and its separator is drawn 20 below the row's top. For example, with h of 13 and
        ' wTop of 200, rows fall at 200, 226 and 252. Items continue from the same i, so they
        ' follow the payments.
        While wdados <= (dgv.RowCount - 1)
            QtdReal = QtdReal + 1
            Dim wFormaP As String
            Dim wDocto As String
            Dim wVlr As String
            wFormaP = dgv.Rows.Item(wdados).Cells(0).Value
            wDocto = dgv.Rows.Item(wdados).Cells(1).Value
            wVlr = dgv.Rows.Item(wdados).Cells(2).Value
            wAuxY = wTop + (i * Font5.GetHeight(e.Graphics))
            e.Graphics.DrawString(wFormaP, Font5, Brushes.Black, wLeft, wAuxY, New StringFormat())
            e.Graphics.DrawString(wDocto, Font5, Brushes.Black, wLeft + 180, wAuxY, New StringFormat())
            e.Graphics.DrawString(FormatCurrency(wVlr), Font, Brushes.Black, wLeft + 300, wAuxY, New StringFormat())
            i = i + 1
            wAuxY = wAuxY + 20 'Alterar este numero para aumentar ou diminuir as linhas
            e.Graphics.DrawLine(myPen, wLeft, wAuxY, wRight, wAuxY)
            i = i + 1
            wdados = wdados + 1
        End While
        ' This only matters when there are no items, since the item loop recomputes wAuxY from i.
        wAuxY = wAuxY + 20
        wdados = 0
        While wdados <= (dgvItens.RowCount - 1)
            QtdReal = QtdReal + 1
            Dim wProdut As String
            Dim wQtdt As String
            Dim wVlrv As String
            wProdut = dgvItens.Rows.Item(wdados).Cells(0).Value
            wQtdt = dgvItens.Rows.Item(wdados).Cells(1).Value
            wVlrv = dgvItens.Rows.Item(wdados).Cells(2).Value
            wAuxY = wTop + (i * Font5.GetHeight(e.Graphics))
            e.Graphics.DrawString(wProdut, Font5, Brushes.Black, wLeft, wAuxY, New StringFormat())
            e.Graphics.DrawString(wQtdt, Font5, Brushes.Black, wLeft + 130, wAuxY, New StringFormat())
            e.Graphics.DrawString(FormatCurrency(wVlrv), Font5, Brushes.Black, wLeft + 650, wAuxY, New StringFormat())
            i = i + 1
            wAuxY = wAuxY + 20 'Alterar este numero para aumentar ou diminuir as linhas
            e.Graphics.DrawLine(myPen, wLeft, wAuxY, wRight, wAuxY)
            i = i + 1
            wdados = wdados + 1
        End While
        wAuxY = wAuxY + 20

        ' The seller name lands 20 below the last separator; with both grids empty, wAuxY is 180 +
        ' 20 + 20 = 220.
        e.Graphics.DrawString(Label4.Text, Font, Brushes.Black, wLeft, wAuxY, New StringFormat())
        wAuxY = wAuxY + 20
        i = i + 1
        ' The logo is drawn after the header text, so it is painted over anything already at (30,
        ' 20).
        If System.IO.File.Exists(Application.StartupPath & "\fotos\logo.jpg") Then
            e.Graphics.DrawImage(Image.FromFile(Application.StartupPath & "\fotos\logo.jpg"), 30, 20)
        End If

        e.Graphics.DrawLine(myPen, wLeft, wBottom, wRight, wBottom)
        e.Graphics.DrawString("Empresa Exemplo Soluções em Informática Ltda. - suporte@empresa-exemplo.example", Font4, Brushes.Black, wLeft, wBottom, New StringFormat())
        i = i + CInt(Font5.GetHeight(e.Graphics))
        i = i + 1
        e.Graphics.DrawString("Pg : " & paginaAtual, Font4, Brushes.Black, wRight - 50, wBottom, New StringFormat())
        paginaAtual = paginaAtual + 1
        ' There is always exactly one page, so paginaAtual prints as 1, and rows past the bottom
        ' margin are not carried to a next page.
        e.HasMorePages = False
    End Sub

    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        ' The button is disabled before the confirmation, so even a No leaves it off until the
        ' next lookup re-enables it for access 7 and up.
        btnExcluir.Enabled = False
        Try
            Dim wResult As Integer
            wResult = MessageBox.Show("Deseja excluir Venda: " & lblDoc.Text, cmbEmpresa.Text, MessageBoxButtons.YesNo)
            If wResult = DialogResult.Yes Then
                Dim RCaixa As ClnVendas
                RCaixa = New ClnVendas
                With RCaixa
                    .Origem = cmbEmpresa.Text.Substring(0, 3)
                End With
                ' The sale shown (lblDoc) is deleted, the one whose items the stock loop reads.
                RCaixa.DeleCaixa(lblDoc.Text)
                RCaixa.DeleCred(lblDoc.Text)
                RCaixa.DeleVend(lblDoc.Text)
                RCaixa.DeleFun(lblDoc.Text)
                Dim wDep As String
                wdados = 0
                wDep = ""
                ' The stock loop works on the rows loaded by the last lookup.
                While wdados <= dgvItens.RowCount - 1
                    wDep = dgvItens.Rows(wdados).Cells(0).Value
                    With RCaixa
                        .Origem = Trim(cmbEmpresa.Text.Substring(0, 3))
                        .Cor = dgvItens.Rows(wdados).Cells(3).Value
                        ' Column 0 carries the product code in its first 8 characters and two more
                        ' characters at positions 8–9 that name the quantity field. For example,
                        ' "1234567803" gives product "12345678" and field "qtd03"; a shorter value
                        ' throws and lands in the Catch.
                        .CampoP = "qtd" & Trim(CStr(dgvItens.Rows(wdados).Cells(0).Value).Substring(8, 2))
                    End With
                    ' The sign of column 2 picks the stock call: positive values go to RetoVend,
                    ' zero or negative ones to SaiVend, both with the 8-character product code.
                    If CDbl(dgvItens.Rows(wdados).Cells(2).Value) > 0 Then
                        RCaixa.RetoVend(Trim(CStr(dgvItens.Rows(wdados).Cells(0).Value).Substring(0, 8)))
                    Else
                        RCaixa.SaiVend(Trim(CStr(dgvItens.Rows(wdados).Cells(0).Value).Substring(0, 8)))
                    End If

                    wdados = wdados + 1
                End While

                ' The deletion is recorded as an adjustment with quantity 0, the current time, the
                ' logged-in user and a note carrying the number and branch text.
                Dim RAcerto As ClnAcerto
                RAcerto = New ClnAcerto
                With RAcerto
                    .Observacao = "Excluido Cupom : " & lblDoc.Text & " Unidade: " & cmbEmpresa.Text
                    .Data = Date.Now
                    .Qtd = 0
                    .Usuario = Login.UsernameTextBox.Text
                End With
                RAcerto.Gravar()
                MessageBox.Show("Venda Excluído com Sucesso", lblDoc.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            ' Any exception in the block ends here; calls already completed before it, such as the
            ' four deletions, are not undone by this handler.
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(" & vbCrLf & ex.Message)
        End Try
    End Sub

End Class
