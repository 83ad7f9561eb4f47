' Shows a product list in a grid, filtered by company, supplier and a discount value, and prints
' it either as a stock report or as a price list. CarregaGrid fills the grid from
' ClnVendas.LstProdutos; the load and combo-change handlers then scan the rows for repeated codes
' and add up a stock total. The field wDados is a row cursor shared by that scan and by both page
' printers, and each print run resets it. Double-clicking a row opens an edit panel whose prices
' btnAtualiza saves through ClnProduto before the grid is reloaded.
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.DataSet
Imports System.Data.SqlClient

Public Class ListaProdutos
    ''' <summary>
    ''' Recreated on every stock-report click; because it is declared WithEvents, the BeginPrint and
    ''' PrintPage handlers attach automatically when it is assigned.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument
    ''' <summary>
    ''' Same role as m_PrintDocument, but for the price list.
    ''' </summary>
    Private WithEvents m_PrintDocument2 As PrintDocument
    ''' <summary>
    ''' Printed in the page footer; reset to 1 before each print run and increased by 1 after each
    ''' page.
    ''' </summary>
    Private paginaAtual As Integer = 1
    ''' <summary>
    ''' Index of the next grid row to visit. The duplicate scan runs it from 0 to RowCount, and each
    ''' PrintPage call starts from where the previous page stopped.
    ''' </summary>
    Private wDados As Integer = 0
    ''' <summary>
    ''' wCod1 holds the current row's code and wCod2 the last code that was not a repeat, for the
    ''' duplicate check.
    ''' </summary>
    Private wCod1, wCod2 As String
    ''' <summary>
    ''' Rebuilds the grid for the current filters, then sets fixed widths, number formats and
    ''' alignments; it does not rerun the duplicate scan or the stock total.
    ''' </summary>
    Private Sub CarregaGrid()

        Try

            Dim clnvend As New ClnVendas
            With clnvend
                .DescontoP = Trim(txtDesconto.Text)
                ' Uses the first 4 characters of the supplier entry, which is the code part of
                ' "code    name". For the "    Geral" entry this is four spaces, which Trim turns
                ' into an empty string.
                .Fornec = Trim(cmbFornecedor.Text.Substring(0, 4))
            End With

            ' Only the first 3 characters of the company entry are passed, and they are not
            ' trimmed, so "    Geral" sends three spaces.
            Me.dgv.DataSource = clnvend.LstProdutos(cmbEmpresa.Text.Substring(0, 3)).Tables(0)
            Me.dgv.AlternatingRowsDefaultCellStyle.BackColor() = Color.LightGray

            ' Columns are looked up by name here, but the alignment block below and the rest of
            ' the form use positions 0 to 16, so those positions depend on the column order of the
            ' returned table.
            dgv.Columns("Barras").Width = 60
            dgv.Columns("Ref").Width = 80
            dgv.Columns("descricao").Width = 160
            dgv.Columns("Familia").Width = 90
            dgv.Columns("Fornecedor").Width = 110
            dgv.Columns("Estoque").Width = 60
            dgv.Columns("EstoquePer").DefaultCellStyle.Format = "N0"
            dgv.Columns("EstoquePer").Width = 60
            dgv.Columns("custo").DefaultCellStyle.Format = "C2"
            dgv.Columns("custo").Width = 80
            dgv.Columns("CustoPer").DefaultCellStyle.Format = "C2"
            dgv.Columns("CustoPer").Width = 80
            dgv.Columns("TotCusto").DefaultCellStyle.Format = "C2"
            dgv.Columns("TotCusto").Width = 80
            dgv.Columns("Perc").DefaultCellStyle.Format = "P2"
            dgv.Columns("Perc").Width = 40
            dgv.Columns("Pc1").DefaultCellStyle.Format = "C2"
            dgv.Columns("Pc1").Width = 60
            dgv.Columns("Pc2").DefaultCellStyle.Format = "C2"
            dgv.Columns("Pc2").Width = 60
            dgv.Columns("Pc3").DefaultCellStyle.Format = "C2"
            dgv.Columns("Pc3").Width = 60
            dgv.Columns("PcF1").DefaultCellStyle.Format = "C2"
            dgv.Columns("PcF1").Width = 60
            dgv.Columns("PcF2").DefaultCellStyle.Format = "C2"
            dgv.Columns("PcF2").Width = 60
            dgv.Columns("PcF3").DefaultCellStyle.Format = "C2"
            dgv.Columns("PcF3").Width = 60

            ' Every column from 0 to 16 except 2 gets bottom alignment: text-like columns are
            ' centred, and columns 7 and 9 to 16 are right-aligned.
            With dgv.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(1)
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
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(11)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(12)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(13)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(14)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(15)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(16)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the company and supplier combos, loads the grid and runs the first duplicate scan and
    ''' stock total.
    ''' </summary>
    Private Sub ListaProdutos_Load(sender As Object, e As EventArgs) Handles Me.Load
        cmbEmpresa.Items.Clear()
        cmbFornecedor.Items.Clear()
        Dim rsUni As SqlDataReader
        Dim oFilial As New ClnFiliais

        ' A user with no fixed unit sees every branch plus a leading "Geral" entry and can change
        ' the selection; otherwise only the user's unit is listed and the combo is locked.
        If Login.wUnidadeAcesso = "" Then
            rsUni = oFilial.ListarFiliais("")
            cmbEmpresa.Enabled = True
            cmbEmpresa.Items.Add("    Geral")
        Else
            rsUni = oFilial.ListarUsuario(Login.wUnidadeAcesso)
            cmbEmpresa.Enabled = False
        End If

        While rsUni.Read
            ' Only records whose estatus is "A" appear in the combo.
            If rsUni("estatus") = "A" Then
                cmbEmpresa.Items.Add(rsUni("cod_fil") & "   " & rsUni("nomefantasia"))
            End If
        End While
        rsUni.Close()
        ' Changing SelectedIndex raises cmbEmpresa_SelectedValueChanged, so the grid is loaded and
        ' scanned once here, before the supplier list has been filled.
        If cmbEmpresa.Items.Count > 0 Then cmbEmpresa.SelectedIndex = 0

        Dim rsFor As SqlDataReader
        Dim oFornec As New clnFornecedor
        Dim ex As Exception
        rsFor = oFornec.ListarUsuario("")
        ' The leading four spaces keep "Geral" aligned with the 4-character code prefix that
        ' CarregaGrid cuts off.
        cmbFornecedor.Items.Add("    Geral")
        Try
            While rsFor.Read
                cmbFornecedor.Items.Add(rsFor("cod_for") & "    " & rsFor("nomefantasia"))
            End While
        Catch ex

        End Try
        rsFor.Close()

        ' This raises cmbFornecedor_SelectedValueChanged, which reloads and rescans the grid; the
        ' call and scan that follow repeat that work.
        cmbFornecedor.SelectedIndex = 0
        Me.txtDesconto.Text = 0
        CarregaGrid()
        wDados = 0
        wCod1 = ""
        wCod2 = ""
        lblTotal.Text = 0
        ' Each row's code is compared only with the row just before it, so repeats are found only
        ' when they are next to each other. For example, codes A, A, B give one message at the
        ' second row, while A, B, A give none.
        While wDados <= (dgv.RowCount - 1)
            ' Aviso de Duplicidade ou Diferenciação de dados
            wCod1 = dgv.Rows(wDados).Cells(0).Value
            If wCod1 = wCod2 Then
                MessageBox.Show(dgv.Rows(wDados).Cells(0).Value & " em Duplicidade", "Verifique o Cadastro")
                ' The status label is only ever set here, never cleared, so the warning stays
                ' until the form is closed.
                lblSituacao.Text = "Existem erros no Cadastro.."
            Else
                wCod2 = dgv.Rows(wDados).Cells(0).Value
            End If
            ' Adds cell 5 of each row to the label's current value, which starts at 0, to build
            ' the stock total that is printed in the report header.
            lblTotal.Text = lblTotal.Text + dgv.Rows(wDados).Cells(5).Value
            wDados = wDados + 1
        End While
    End Sub

    ''' <summary>
    ''' Reloads the grid for the new company and repeats the same adjacent-duplicate check and stock
    ''' total as ListaProdutos_Load.
    ''' </summary>
    Private Sub cmbEmpresa_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbEmpresa.SelectedValueChanged
        CarregaGrid()
        wDados = 0
        wCod1 = ""
        wCod2 = ""
        lblTotal.Text = 0
        While wDados <= (dgv.RowCount - 1)
            ' Aviso de Duplicidade ou Diferenciação de dados
            wCod1 = dgv.Rows(wDados).Cells(0).Value
            If wCod1 = wCod2 Then
                MessageBox.Show(dgv.Rows(wDados).Cells(0).Value & " em Duplicidade", "Verifique o Cadastro")
                lblSituacao.Text = "Existem erros no Cadastro.."
            Else
                wCod2 = dgv.Rows(wDados).Cells(0).Value
            End If
            lblTotal.Text = lblTotal.Text + dgv.Rows(wDados).Cells(5).Value
            wDados = wDados + 1
        End While
    End Sub

    ''' <summary>
    ''' Enter (character 13) applies the discount by reloading the grid. Setting Handled stops the
    ''' key from reaching the text box. The duplicate scan and the total are not rerun.
    ''' </summary>
    Private Sub txtDesconto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDesconto.KeyPress
        'Tratamento de Enter para calcular a Porcentagem de Desconto
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            CarregaGrid()
        End If

    End Sub

    ''' <summary>
    ''' Reloads the grid for the new supplier and repeats the same duplicate check and stock total
    ''' as the company handler.
    ''' </summary>
    Private Sub cmbFornecedor_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFornecedor.SelectedValueChanged
        CarregaGrid()
        wDados = 0
        wCod1 = ""
        wCod2 = ""
        lblTotal.Text = 0
        While wDados <= (dgv.RowCount - 1)
            ' Aviso de Duplicidade ou Diferenciação de dados
            wCod1 = dgv.Rows(wDados).Cells(0).Value
            If wCod1 = wCod2 Then
                MessageBox.Show(dgv.Rows(wDados).Cells(0).Value & " em Duplicidade", "Verifique o Cadastro")
                lblSituacao.Text = "Existem erros no Cadastro.."
            Else
                wCod2 = dgv.Rows(wDados).Cells(0).Value
            End If
            lblTotal.Text = lblTotal.Text + dgv.Rows(wDados).Cells(5).Value
            wDados = wDados + 1
        End While
    End Sub
    ''' <summary>
    ''' Runs at the start of every print job, including a preview followed by a real print from the
    ''' preview dialog, so each job starts again at row 0 and page 1.
    ''' </summary>
    Private Sub m_PrintDocument_BeginPrint(sender As Object, e As PrintEventArgs) Handles m_PrintDocument.BeginPrint
        wDados = 0
        paginaAtual = 1
    End Sub

    Private Sub m_PrintDocument2_BeginPrint(sender As Object, e As PrintEventArgs) Handles m_PrintDocument2.BeginPrint
        wDados = 0
        paginaAtual = 1
    End Sub

    ''' <summary>
    ''' Draws one page of the stock report, starting at row wDados and advancing it. The framework
    ''' keeps calling this handler while HasMorePages is True.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        'Variaveis de Posição
        Dim aReimp As String

        Dim alturapaper As Single = 0.0F
        ' This margin-based value is replaced by a fixed 40 below, so every horizontal position is
        ' measured from x = 40.
        Dim left As Single = e.MarginBounds.Left 'posicao inicial na margem esquerda
        ' Item rows start 100 units below the top margin; the header block uses fixed page
        ' coordinates instead.
        Dim top As Single = e.MarginBounds.Top + 100 ' e 10 linhas no corpo
        Dim right As Single = e.MarginBounds.Right
        Dim bottom As Single = e.MarginBounds.Bottom
        Dim topSpec As Single = 0.0F
        Dim totalLinhas As Integer
        Dim linhas As Integer = 0
        Dim c As Integer = 0
        'Pen
        Dim caneta As New Pen(Color.Black, 1)
        'Imprimindo Cabeçalho

        left = 40
        aReimp = ""
        Dim SPrd, sRef, SCBarras, SFamilia, SForneced, SEstoque, sCusto, sPC1 As String
        sCusto = ""
        sPC1 = ""

        'Fontes
        Dim FonteCabec As New Font("Tahoma", 9, FontStyle.Bold)
        Dim FonteEmp As New Font("Tahoma", 15, FontStyle.Bold)
        Dim FonteItens As New Font("Tahoma", 12, FontStyle.Bold)
        Dim FonteTotalItens As New Font("Tahoma", 7, FontStyle.Regular)
        Dim FonteF As New Font("Tahoma", 8, FontStyle.Regular)

        linhas = 2
        totalLinhas = 0
        Dim fmt As New StringFormat
        fmt.Alignment = StringAlignment.Far

        e.Graphics.DrawString("* Lista de Produtos em Estoque *", FonteCabec, Brushes.Black, left + 250, 25, New StringFormat())
        e.Graphics.DrawString(Login.wEmpreNome, FonteCabec, Brushes.Black, left + 170, 45, New StringFormat())
        e.Graphics.DrawString(Login.wEmpEnder, FonteF, Brushes.Black, left + 170, 65, New StringFormat())

        e.Graphics.DrawString("Usuario.:", FonteF, Brushes.Blue, left + 460, 115, New StringFormat())
        e.Graphics.DrawString(Login.UsernameTextBox.Text, FonteF, Brushes.Green, left + 520, 115, New StringFormat())

        e.Graphics.DrawString(cmbEmpresa.Text, FonteF, Brushes.Black, left + 10, 135, New StringFormat())
        e.Graphics.DrawString(cmbFornecedor.Text, FonteF, Brushes.Black, left + 160, 135, New StringFormat())
        ' lblTotal holds the total last computed by the duplicate scan, not a value taken from the
        ' rows on this page.
        e.Graphics.DrawString("Estoque Total: " & lblTotal.Text, FonteF, Brushes.Black, left + 310, 135, New StringFormat())

        e.Graphics.DrawString(Date.Now(), FonteF, Brushes.Brown, left + 460, 135, New StringFormat())

        e.Graphics.DrawString("Barras", FonteCabec, Brushes.Black, left + 10, 170, New StringFormat())
        e.Graphics.DrawString("Ref.", FonteCabec, Brushes.Black, left + 80, 170, New StringFormat())
        e.Graphics.DrawString("Família", FonteCabec, Brushes.Black, left + 140, 170, New StringFormat())
        e.Graphics.DrawString("Fornecedor", FonteCabec, Brushes.Black, left + 320, 170, New StringFormat())
        e.Graphics.DrawString("Estoque", FonteCabec, Brushes.Black, left + 530, 170, New StringFormat())
        e.Graphics.DrawString("Custo", FonteCabec, Brushes.Black, left + 600, 170, New StringFormat())

        ' Gives the page's capacity in line slots: the margin height divided by the line height,
        ' minus 20. For example, a height of 900 with a line height of 13 gives about 49.2 slots.
        alturapaper = CSng(e.MarginBounds.Height) / FonteF.GetHeight(e.Graphics) - 20.0F
        ' topSpec is still 0 at this point, so this rule is drawn across the very top of the page.
        e.Graphics.DrawLine(caneta, left, topSpec, right, topSpec)
        linhas = linhas + 1
        topSpec = 170
        ' Each product uses three slots: product line, reference line and separator. Starting at
        ' slot 3 with 49.2 slots, products are drawn at slots 3, 6, …, 48, which is 16 per page.
        Do While (linhas < alturapaper) AndAlso wDados <= (dgv.RowCount - 1)

            topSpec = top + (linhas * FonteF.GetHeight(e.Graphics))

            'salvando os cabeçalhos
            totalLinhas = totalLinhas + 1
            ' These cells are assigned straight to String variables, so their values must convert
            ' to text.
            SCBarras = dgv.Rows(wDados).Cells(0).Value
            SPrd = dgv.Rows(wDados).Cells(1).Value
            sRef = dgv.Rows(wDados).Cells(2).Value
            SFamilia = dgv.Rows(wDados).Cells(3).Value
            SForneced = dgv.Rows(wDados).Cells(4).Value
            SEstoque = dgv.Rows(wDados).Cells(5).Value
            ' Cell 7 is printed under the "Custo" heading.
            sCusto = dgv.Rows(wDados).Cells(7).Value
            ' Cell 1 is drawn at x = 80 under the "Ref." heading, and cell 2 is drawn on the line
            ' below it; each is cut to 15 characters so it does not run into the next column.
            If SPrd.Length > 15 Then
                SPrd = SPrd.Substring(0, 15)
            End If
            If sRef.Length > 15 Then
                sRef = sRef.Substring(0, 15)
            End If
            e.Graphics.DrawString(SCBarras, FonteTotalItens, Brushes.Black, left + 10, topSpec, New StringFormat())
            e.Graphics.DrawString(SPrd, FonteTotalItens, Brushes.Black, left + 80, topSpec, New StringFormat())
            e.Graphics.DrawString(SFamilia, FonteTotalItens, Brushes.Black, left + 140, topSpec, New StringFormat())
            e.Graphics.DrawString(SForneced, FonteTotalItens, Brushes.Black, left + 320, topSpec, New StringFormat())
            ' fmt has Far alignment, so stock is right-aligned against the edge of a 90-unit box
            ' ending at x = 610. The cost box is the next 90 units, ending at x = 700.
            e.Graphics.DrawString(SEstoque, FonteTotalItens, Brushes.Black, New RectangleF(left + 480, topSpec, 90, FonteF.Height), fmt)
            e.Graphics.DrawString(FormatCurrency(sCusto, 2), FonteTotalItens, Brushes.Black, New RectangleF(left + 570, topSpec, 90, FonteF.Height), fmt)
            linhas = linhas + 1
            'Para imprimir a Referencia na linha debaixo do produto
            topSpec += 20.0F
            ' Recomputing from the slot count overrides the += 20 above, so the reference line
            ' sits exactly one line height below the product line.
            topSpec = top + (linhas * FonteF.GetHeight(e.Graphics))
            e.Graphics.DrawString(sRef, FonteTotalItens, Brushes.Black, left + 10, topSpec, New StringFormat())
            linhas = linhas + 1
            topSpec += 20.0F

            'linha separadora dos itens
            e.Graphics.DrawLine(caneta, left, topSpec, right, topSpec)
            linhas = linhas + 1
            topSpec += 20.0F

            wDados = wDados + 1

        Loop
        topSpec = top + (linhas * FonteF.GetHeight(e.Graphics))


        topSpec = topSpec + 20
        linhas = linhas + 1

        Try
            'logotipo da empresa
            Using logo As Image = Image.FromFile(Application.StartupPath & "\logo.jpg")
                e.Graphics.DrawImage(logo, 30, 20, 100, 80)
            End Using
        Catch ex As Exception

        End Try


        ' The footer sits on the bottom margin, below the area that the slot count allows the item
        ' rows to use.
        e.Graphics.DrawLine(caneta, left, bottom, right, bottom)
        e.Graphics.DrawString("Exemplo Sistemas - suporte@exemplo.example", FonteTotalItens, Brushes.Black, left, bottom, New StringFormat())
        linhas += CInt(FonteF.GetHeight(e.Graphics))
        linhas = linhas + 1
        e.Graphics.DrawString("Pg : " & paginaAtual, FonteTotalItens, Brushes.Black, right - 50, bottom, New StringFormat())
        paginaAtual = paginaAtual + 1
        ' More pages are requested only while some grid rows are still unprinted.
        If wDados >= dgv.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
    End Sub

    ''' <summary>
    ''' Yes sends the stock report straight to the printer; No opens page setup and then a preview
    ''' of the same document.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        'Imprimir Direto
        wDados = 0
        paginaAtual = 1
        Dim answer As String
        ' The dialog result is stored as a string of its number and then compared with vbYes,
        ' whose value is the same as DialogResult.Yes.
        answer = CInt(MessageBox.Show("Deseja Realmente Imprimir? ", "Relatório de Fatura", MessageBoxButtons.YesNo))

        If answer = vbYes Then
            m_PrintDocument = New PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            ' Portrait orientation is set both on the printer defaults and through the page-setup
            ' dialog's settings.
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument
            PageSetupDialog1.Document = m_PrintDocument
            PageSetupDialog1.PageSettings.Landscape = False
            m_PrintDocument.Print()
        Else
            m_PrintDocument = New PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument
            PageSetupDialog1.Document = m_PrintDocument
            PageSetupDialog1.PageSettings.Landscape = False
            PageSetupDialog1.ShowDialog()
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens the price-edit panel for the double-clicked row, copying its code from cell 0 and its
    ''' six prices from cells 11 to 16.
    ''' </summary>
    Private Sub dgv_DoubleClick(sender As Object, e As EventArgs) Handles dgv.DoubleClick
        GroupBox2.Visible = True
        Try
            lblBarras.Text = dgv.CurrentRow.Cells(0).Value
            ' Convert.ToString turns a DBNull cell into an empty string instead of throwing.
            txtPr1.Text = Convert.ToString(dgv.CurrentRow.Cells(11).Value)
            txtPr2.Text = Convert.ToString(dgv.CurrentRow.Cells(12).Value)
            txtPr3.Text = Convert.ToString(dgv.CurrentRow.Cells(13).Value)
            txtPrF1.Text = Convert.ToString(dgv.CurrentRow.Cells(14).Value)
            txtPrF2.Text = Convert.ToString(dgv.CurrentRow.Cells(15).Value)
            txtPrF3.Text = Convert.ToString(dgv.CurrentRow.Cells(16).Value)
        Catch ex As Exception
            ' If there is no current row to read, the code label is set to 0.
            lblBarras.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Saves the edited prices for the code shown in lblBarras, then reloads the grid so the new
    ''' values appear.
    ''' </summary>
    Private Sub btnAtualiza_Click(sender As Object, e As EventArgs) Handles btnAtualiza.Click
        GroupBox2.Visible = False
        'Convertendo a vírgula em ponto
        txtPr1.Text = Replace(txtPr1.Text, ",", ".")
        txtPr2.Text = Replace(txtPr2.Text, ",", ".")
        txtPr3.Text = Replace(txtPr3.Text, ",", ".")
        txtPrF1.Text = Replace(txtPrF1.Text, ",", ".")
        txtPrF2.Text = Replace(txtPrF2.Text, ",", ".")
        txtPrF3.Text = Replace(txtPrF3.Text, ",", ".")

        Dim oProd As New ClnProduto

        With oProd
            .Venda = Trim(txtPr1.Text)
            .Venda2 = Trim(txtPr2.Text)
            .Venda3 = Trim(txtPr3.Text)
            ' The update date is written as day/month/year text.
            .Atualiza = Trim(Format(Date.Now(), "dd/MM/yyyy"))
            .VlFran1 = Trim(txtPrF1.Text)
            .VlFran2 = Trim(txtPrF2.Text)
            .VlFran3 = Trim(txtPrF3.Text)
            .Usuario = Login.UsernameTextBox.Text
        End With

        ' Store and franchise prices are saved independently, each only when its box is checked.
        ' If a save fails, a message is shown.
        If CBLoja.Checked = True Then
            Try
                oProd.MudaPLojas(Trim(lblBarras.Text))
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Preços Lojas")
            End Try
        End If

        If CBFranq.Checked = True Then
            Try
                oProd.MudaPFranq(Trim(lblBarras.Text))
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Preços Franquias")
            End Try
        End If


        ' The grid reloads even when neither box is checked and nothing was saved; the duplicate
        ' scan and total are not rerun here.
        CarregaGrid()

    End Sub
    ''' <summary>
    ''' Works like btnImprimir_Click but drives the price-list document.
    ''' </summary>
    Private Sub btnListPre_Click(sender As Object, e As EventArgs) Handles btnListPre.Click
        wDados = 0
        paginaAtual = 1
        Dim answer As String
        answer = CInt(MessageBox.Show("Deseja Realmente Imprimir? ", "Lista de Preços", MessageBoxButtons.YesNo))

        If answer = vbYes Then
            m_PrintDocument2 = New PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument2.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument2
            PageSetupDialog1.Document = m_PrintDocument2
            PageSetupDialog1.PageSettings.Landscape = False
            m_PrintDocument2.Print()
        Else
            m_PrintDocument2 = New PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument2.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument2
            PageSetupDialog1.Document = m_PrintDocument2
            PageSetupDialog1.PageSettings.Landscape = False
            PageSetupDialog1.ShowDialog()
            PrintPreviewDialog1.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Draws one page of the price list, sharing wDados and paginaAtual with the stock report in
    ''' the same way.
    ''' </summary>
    Private Sub m_PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument2.PrintPage
        'Variaveis de Posição
        Dim aReimp As String

        Dim alturapaper As Single = 0.0F
        Dim left As Single = e.MarginBounds.Left 'posicao inicial na margem esquerda
        Dim top As Single = e.MarginBounds.Top + 100 ' e 10 linhas no corpo
        Dim right As Single = e.MarginBounds.Right
        Dim bottom As Single = e.MarginBounds.Bottom
        Dim topSpec As Single = 0.0F
        Dim totalLinhas As Integer
        Dim linhas As Integer = 0
        Dim c As Integer = 0
        'Pen
        Dim caneta As New Pen(Color.Black, 1)
        'Imprimindo Cabeçalho

        left = 40
        aReimp = ""

        'Fontes
        Dim FonteCabec As New Font("Tahoma", 9, FontStyle.Bold)
        Dim FonteEmp As New Font("Tahoma", 15, FontStyle.Bold)
        Dim FonteItens As New Font("Tahoma", 12, FontStyle.Bold)
        Dim FonteTotalItens As New Font("Tahoma", 7, FontStyle.Regular)
        Dim FonteF As New Font("Tahoma", 8, FontStyle.Regular)

        linhas = 2
        totalLinhas = 0
        Dim fmt As New StringFormat
        fmt.Alignment = StringAlignment.Far

        e.Graphics.DrawString("* Lista de Preço dos Produtos *", FonteCabec, Brushes.Black, left + 250, 25, New StringFormat())
        e.Graphics.DrawString(Login.wEmpreNome, FonteCabec, Brushes.Black, left + 170, 45, New StringFormat())
        e.Graphics.DrawString(Login.wEmpEnder, FonteF, Brushes.Black, left + 170, 65, New StringFormat())

        e.Graphics.DrawString("Usuario.:", FonteF, Brushes.Blue, left + 460, 115, New StringFormat())
        e.Graphics.DrawString(Login.UsernameTextBox.Text, FonteF, Brushes.Green, left + 520, 115, New StringFormat())

        e.Graphics.DrawString(cmbEmpresa.Text, FonteF, Brushes.Black, left + 10, 135, New StringFormat())
        e.Graphics.DrawString(cmbFornecedor.Text, FonteF, Brushes.Black, left + 160, 135, New StringFormat())
        e.Graphics.DrawString(Date.Now(), FonteF, Brushes.Brown, left + 460, 135, New StringFormat())

        ' The column headings sit inside the 60-unit price boxes drawn below: Pç_1 at x = 360 lies
        ' within the box from 340 to 400.
        e.Graphics.DrawString("Barras", FonteF, Brushes.Black, left + 10, 160, New StringFormat())
        e.Graphics.DrawString("Descrição", FonteF, Brushes.Black, left + 80, 160, New StringFormat())
        e.Graphics.DrawString("Pç_1", FonteF, Brushes.Black, left + 320, 160, New StringFormat())
        e.Graphics.DrawString("Pç_2", FonteF, Brushes.Black, left + 380, 160, New StringFormat())
        e.Graphics.DrawString("Pç_3", FonteF, Brushes.Black, left + 440, 160, New StringFormat())
        e.Graphics.DrawString("PçF_1", FonteF, Brushes.Black, left + 500, 160, New StringFormat())
        e.Graphics.DrawString("PçF_2", FonteF, Brushes.Black, left + 560, 160, New StringFormat())
        e.Graphics.DrawString("PçF_3", FonteF, Brushes.Black, left + 620, 160, New StringFormat())

        ' Uses the same slot capacity as the stock report, but each product here uses two slots.
        ' With 49.2 slots that means slots 3, 5, …, 49, which is 24 products per page.
        alturapaper = CSng(e.MarginBounds.Height) / FonteF.GetHeight(e.Graphics) - 20.0F
        e.Graphics.DrawLine(caneta, left, topSpec, right, topSpec)
        linhas = linhas + 1
        ' Like the 170 in the stock report, this value is replaced by the first row's computed
        ' position before it is used.
        topSpec = 180
        Do While (linhas < alturapaper) AndAlso wDados <= (dgv.RowCount - 1)

            topSpec = top + (linhas * FonteF.GetHeight(e.Graphics))

            'salvando os cabeçalhos
            totalLinhas = totalLinhas + 1
            Dim SCBarraz As String = dgv.Rows(wDados).Cells(0).Value
            ' Cell 2 is the description here, cut to 25 characters because the price columns begin
            ' at x = 340.
            Dim sPrdz As String = dgv.Rows(wDados).Cells(2).Value
            Dim sPC1z As String = dgv.Rows(wDados).Cells(11).Value
            Dim sPC2z As String = dgv.Rows(wDados).Cells(12).Value
            Dim sPC3z As String = dgv.Rows(wDados).Cells(13).Value
            Dim sPCF1z As String = dgv.Rows(wDados).Cells(14).Value
            Dim sPCF2z As String = dgv.Rows(wDados).Cells(15).Value
            Dim sPCF3z As String = dgv.Rows(wDados).Cells(16).Value

            If sPrdz.Length > 25 Then
                sPrdz = sPrdz.Substring(0, 25)
            End If
            e.Graphics.DrawString(SCBarraz, FonteTotalItens, Brushes.Black, left + 10, topSpec, New StringFormat())
            e.Graphics.DrawString(sPrdz, FonteTotalItens, Brushes.Black, left + 80, topSpec, New StringFormat())

            'Para imprimir o valor dos items do Preço
            e.Graphics.DrawString(FormatCurrency(sPC1z, 2), FonteTotalItens, Brushes.Black, New RectangleF(left + 300, topSpec, 60, FonteF.Height), fmt)
            e.Graphics.DrawString(FormatCurrency(sPC2z, 2), FonteTotalItens, Brushes.Black, New RectangleF(left + 360, topSpec, 60, FonteF.Height), fmt)
            e.Graphics.DrawString(FormatCurrency(sPC3z, 2), FonteTotalItens, Brushes.Black, New RectangleF(left + 420, topSpec, 60, FonteF.Height), fmt)
            e.Graphics.DrawString(FormatCurrency(sPCF1z, 2), FonteTotalItens, Brushes.Black, New RectangleF(left + 480, topSpec, 60, FonteF.Height), fmt)
            e.Graphics.DrawString(FormatCurrency(sPCF2z, 2), FonteTotalItens, Brushes.Black, New RectangleF(left + 540, topSpec, 60, FonteF.Height), fmt)
            e.Graphics.DrawString(FormatCurrency(sPCF3z, 2), FonteTotalItens, Brushes.Black, New RectangleF(left + 600, topSpec, 60, FonteF.Height), fmt)

            linhas = linhas + 1
            ' The separator is drawn 20 units below the product line, and the next product then
            ' starts two slots further down.
            topSpec += 20.0F

            'linha separadora dos itens
            e.Graphics.DrawLine(caneta, left, topSpec, right, topSpec)
            linhas = linhas + 1
            topSpec += 20.0F

            wDados = wDados + 1

        Loop
        topSpec = top + (linhas * FonteF.GetHeight(e.Graphics))


        topSpec = topSpec + 20
        linhas = linhas + 1

        Try
            'logotipo da empresa
            Using logo As Image = Image.FromFile(Application.StartupPath & "\logo.jpg")
                e.Graphics.DrawImage(logo, 30, 20, 100, 80)
            End Using
        Catch ex As Exception

        End Try


        ' The footer and page-number logic is the same as in the stock report: more pages are
        ' requested while wDados is below RowCount.
        e.Graphics.DrawLine(caneta, left, bottom, right, bottom)
        e.Graphics.DrawString("Exemplo Sistemas - suporte@exemplo.example", FonteTotalItens, Brushes.Black, left, bottom, New StringFormat())
        linhas += CInt(FonteF.GetHeight(e.Graphics))
        linhas = linhas + 1
        e.Graphics.DrawString("Pg : " & paginaAtual, FonteTotalItens, Brushes.Black, right - 50, bottom, New StringFormat())
        paginaAtual = paginaAtual + 1
        If wDados >= dgv.RowCount Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
    End Sub


End Class
