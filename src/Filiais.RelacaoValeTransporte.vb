' Loads a branch picked from the branch grid into the form, unlocks it for editing by access
' level, and prints two reports from the employee grid dgvFunc: a staff roster with schedules and
' a transport-voucher receipt. A branch is loaded on double-click and on every change of the name
' filter; both paths query ClnFiliais.ListarUsuario with column 3 of dgv's current row and fill
' the same controls in the same order. Each print button resets the form-level row cursor wdados
' and the page counter, then calls Print on a new PrintDocument. That document's PrintPage handler
' walks dgvFunc from wdados and runs one clnFuncionarios query per row. Report headers are read
' from the form's text boxes, so a branch should be loaded before printing.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class Filiais
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the branch whose key is in column 3 of the selected row. Fields are filled in order,
    ''' so an exception part way through, such as a null column, is shown and the code is cleared
    ''' so the branch cannot be edited. The earlier fields stay set and the later ones keep their
    ''' previous values.
    ''' </summary>
    Private Sub dgv_DoubleClick(sender As Object, e As System.EventArgs) Handles dgv.DoubleClick
        ' Declared outside the Try so the Finally can reach it; it stays Nothing when
        ' ListarUsuario throws before returning, which is why the Finally checks it.
        Dim l As SqlDataReader = Nothing
        Try
            Dim clnObj As New ClnFiliais

            ' When the grid has no current row, CurrentRow is Nothing and this throws; the Catch
            ' then clears the code, so the Alter button does nothing.
            l = clnObj.ListarUsuario(dgv.CurrentRow.Cells(3).Value)

            ' Only the first returned row is used. When no row comes back, every control keeps the
            ' values of the branch shown before.
            If l.Read = True Then
                txtCodigo.Text = l.Item("cod_fil")
                txtMesCalc.Text = l.Item("mescalc")
                txtRazao.Text = l.Item("razao")
                txtNomFant.Text = l.Item("nomefantasia")
                txtEndereco.Text = l.Item("endereco")
                txtBairro.Text = l.Item("bairro")
                txtCidade.Text = l.Item("cidade")
                txtSocio.Text = l.Item("socio")
                cmbEstado.Text = l.Item("estado")
                mskcnpj.Text = l.Item("cnpj")
                txtInscEst.Text = l.Item("inscest")
                txtInscMun.Text = l.Item("inscmun")
                txtRg.Text = l.Item("rg")
                mskCEP.Text = l.Item("cep")
                mskCpf.Text = l.Item("cpf")
                mskTelefone.Text = l.Item("telefone")
                txtIP.Text = l.Item("numip")
                txtSenha.Text = l.Item("senhaip")
                txtPerc.Text = l.Item("percente")
                txtDias.Text = l.Item("AvisoCont")
                dtpIniCont.Text = l.Item("DataIniCont")
                dtpTerCont.Text = l.Item("DataTerCont")
                txtValCota.Text = l.Item("vendas")
                txtDiasSeg.Text = l.Item("AvisoSegu")
                dtpSeg.Text = l.Item("DataIniSegu")
                dtpVenSeg.Text = l.Item("DataTerSegu")
                txtNumNFe.Text = l.Item("NumNotaE")
                txtICMS.Text = l.Item("icms")
                txtPIS.Text = l.Item("pis")
                txtCOFINS.Text = l.Item("cofins")
                ' Any value other than exactly "A", lower-case "a" included, shows as inactive.
                If CStr(l.Item("estatus")) = "A" Then
                    cmbEstatus.Text = "Ativo"
                Else
                    cmbEstatus.Text = "Inativo"
                End If
                ' Likewise, anything other than "P" is shown as a franchise.
                If CStr(l.Item("pro_fra")) = "P" Then
                    cmbProFra.Text = "Própria"
                Else
                    cmbProFra.Text = "Franquia"
                End If


            End If


        Catch ex As Exception
            ' An empty code makes Val return 0 in btnAlterar_Click, which blocks editing of a
            ' partly loaded branch.
            txtCodigo.Text = ""
            MessageBox.Show(ex.Message)
        Finally
            ' Runs on success and on failure, so the reader is closed even when a column
            ' conversion threw.
            If l IsNot Nothing Then l.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Unlocks the loaded branch for editing and switches the buttons so that saving is the only
    ''' action left.
    ''' </summary>
    Private Sub btnAlterar_Click(sender As System.Object, e As System.EventArgs) Handles btnAlterar.Click

        ' Val reads only the leading digits, so "12abc" gives 12 and an empty code gives 0; a
        ' failed load therefore leaves every control locked.
        If Val(txtCodigo.Text) > 0 Then
            dtpSeg.Enabled = True
            dtpVenSeg.Enabled = True
            txtDiasSeg.Enabled = True
            txtDias.Enabled = True
            dtpIniCont.Enabled = True
            dtpTerCont.Enabled = True
            txtMesCalc.Enabled = True
            txtRazao.Enabled = True
            txtEndereco.Enabled = True
            txtBairro.Enabled = True
            txtCidade.Enabled = True
            txtNomFant.Enabled = True
            txtSocio.Enabled = True
            cmbEstado.Enabled = True
            txtRg.Enabled = True
            mskcnpj.Enabled = True
            txtInscEst.Enabled = True
            txtInscMun.Enabled = True
            mskCEP.Enabled = True
            mskCpf.Enabled = True
            mskTelefone.Enabled = True
            cmbEstado.Enabled = True
            ' The two access checks are independent: level 9 or more unlocks both groups, levels 6
            ' to 8 unlock only the tax and invoice fields, and lower levels unlock neither.
            If Login.wAcesso >= 9 Then
                txtIP.Enabled = True
                txtSenha.Enabled = True
            End If
            If Login.wAcesso >= 6 Then
                txtNumNFe.Enabled = True
                cmbProFra.Enabled = True
                txtCOFINS.Enabled = True
                txtPIS.Enabled = True
                txtICMS.Enabled = True
            End If

            txtPerc.Enabled = True
            cmbEstatus.Enabled = True
            btnGravar.Enabled = True
            ' Alter, delete and new stay disabled while an edit is open, which leaves Save as the
            ' only way forward.
            btnAlterar.Enabled = False
            btnExcluir.Enabled = False
            btnNovo.Enabled = False
            mskcnpj.Focus()
            ' Sets the state to the first list item only when the record left it empty.
            If cmbEstado.Text = "" Then cmbEstado.SelectedIndex = 0
            ' This handler sets mode 2 only when a branch code is loaded.
            V_TipoGravacao = 2

        End If


    End Sub

    ''' <summary>
    ''' Runs on every keystroke in the filter box: both grids are reloaded, then the branch on dgv's
    ''' current row is loaded again, costing one query per change.
    ''' </summary>
    Private Sub txtNomes_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtNomes.TextChanged
        CarregaGrid()
        CarregaGrid2()
        Try
            Dim l As SqlDataReader
            Dim clnObj As New ClnFiliais

            ' After the reload the current row may be the first match or none at all; with no
            ' match, this line throws and the Catch handles it.
            l = clnObj.ListarUsuario(dgv.CurrentRow.Cells(3).Value)

            If l.Read = True Then
                txtCodigo.Text = l.Item("cod_fil")
                txtMesCalc.Text = l.Item("mescalc")
                txtRazao.Text = l.Item("razao")
                txtNomFant.Text = l.Item("nomefantasia")
                txtEndereco.Text = l.Item("endereco")
                txtBairro.Text = l.Item("bairro")
                txtCidade.Text = l.Item("cidade")
                txtSocio.Text = l.Item("socio")
                cmbEstado.Text = l.Item("estado")
                mskcnpj.Text = l.Item("cnpj")
                txtInscEst.Text = l.Item("inscest")
                txtInscMun.Text = l.Item("inscmun")
                txtRg.Text = l.Item("rg")
                mskCEP.Text = l.Item("cep")
                mskCpf.Text = l.Item("cpf")
                mskTelefone.Text = l.Item("telefone")
                txtIP.Text = l.Item("numip")
                txtSenha.Text = l.Item("senhaip")
                txtPerc.Text = l.Item("percente")
                txtDias.Text = l.Item("AvisoCont")
                dtpIniCont.Text = l.Item("DataIniCont")
                dtpTerCont.Text = l.Item("DataTerCont")
                txtValCota.Text = l.Item("vendas")
                txtDiasSeg.Text = l.Item("AvisoSegu")
                dtpSeg.Text = l.Item("DataIniSegu")
                dtpVenSeg.Text = l.Item("DataTerSegu")
                txtNumNFe.Text = l.Item("NumNotaE")
                txtICMS.Text = l.Item("icms")
                txtPIS.Text = l.Item("pis")
                txtCOFINS.Text = l.Item("cofins")
                If CStr(l.Item("estatus")) = "A" Then
                    cmbEstatus.Text = "Ativo"
                Else
                    cmbEstatus.Text = "Inativo"
                End If
                If CStr(l.Item("pro_fra")) = "P" Then
                    cmbProFra.Text = "Própria"
                Else
                    cmbProFra.Text = "Franquia"
                End If
            End If

        Catch ex As Exception
            txtCodigo.Text = ""
            ' With no current row the code is cleared without a message, so a filter that matches
            ' nothing shows no error.
            If dgv.CurrentRow IsNot Nothing Then MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnRelacao_Click(sender As System.Object, e As System.EventArgs) Handles btnRelacao.Click
        ' wdados, paginaAtual and the roster's totals are form-level, carried from page to page and
        ' shared by every PrintPage handler. They are reset here because the handlers advance them.
        wdados = 0
        paginaAtual = 1
        totalRegistrados = 0
        totalExtras = 0
        ' The dialog caption is the branch code. Yes prints the roster with schedules and No
        ' prints through m_PrintDocument4. Cancel prints nothing, but the counters above are
        ' already reset.
        Dim msg As Integer = MessageBox.Show("Deseja Imprimir a Relação com Horário? " & txtRazao.Text, txtCodigo.Text, MessageBoxButtons.YesNoCancel)
        If msg = DialogResult.Yes Then
            ' Assigning the WithEvents field attaches the Handles handler below. Print runs that
            ' handler once per page before it returns.
            m_PrintDocument = New System.Drawing.Printing.PrintDocument()
            Me.PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            m_PrintDocument.Print()

        ElseIf msg = DialogResult.No Then
            m_PrintDocument4 = New System.Drawing.Printing.PrintDocument()
            Me.PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument4.PrinterSettings.DefaultPageSettings.Landscape = False
            m_PrintDocument4.Print()
        End If

    End Sub

    ''' <summary>
    ''' Draws one roster page per call. Where to start and what has been counted so far come from
    ''' the form-level wdados and totals, so the pages of one print job share them.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage


        Dim yPos As Single = 0
        Dim textoImpress As Single = 0
        Dim linesPerPage As Integer
        Dim yPosAnterior As Integer
        Dim pen As System.Drawing.Pen
        Dim currentX As Single
        Dim currentY As Single
        Dim rightMargin As Single
        Dim bottomMargin As Single
        Dim lineCont As Integer

        linesPerPage = 0
        yPosAnterior = 0

        ' currentX is overwritten with a fixed 20 before any drawing, so only the top, right and
        ' bottom margins take effect.
        currentX = e.MarginBounds.Left
        ' Employee rows start 100 units below the top margin; with a 100-unit margin the first row
        ' sits at y = 200.
        currentY = e.MarginBounds.Top + 100
        rightMargin = e.MarginBounds.Right
        bottomMargin = e.MarginBounds.Bottom


        pen = New System.Drawing.Pen(Color.Black, 1)

        currentX = 20

        '_______CONFIGURA AS VARIAVEIS DA MENSAGEM___________
        Dim messageCod As String
        Dim messageNome As String
        Dim messageFunc As String
        Dim messageSexo As String
        Dim messageEntrada1 As String
        Dim messageEntrada1I As String
        Dim messageEntrada2 As String
        Dim messageEntrada2I As String
        Dim messageEntrada3 As String
        Dim messageEntrada3I As String


        Dim fontBoldStyle As New Font("Tahoma", 9, FontStyle.Bold)
        Dim fontTitleStyle As New Font("Tahoma", 15, FontStyle.Bold)
        Dim fontTitle2Style As New Font("Tahoma", 12, FontStyle.Bold)
        Dim fontStyleLine As New Font("Tahoma", 6)
        Dim fontStyle2 As New Font("Tahoma", 9)


        linesPerPage = 0
        lineCont = 0

        ' The header is drawn on every page from whatever the form's controls hold at print time.
        e.Graphics.DrawString(txtRazao.Text, fontTitle2Style, System.Drawing.Brushes.Black, currentX + 90, 45, New StringFormat)

        e.Graphics.DrawString("Usuario.:", fontStyle2, System.Drawing.Brushes.Blue, currentX + 510, 25, New StringFormat)
        e.Graphics.DrawString(Login.UsernameTextBox.Text.ToLower, fontStyle2, System.Drawing.Brushes.Blue, currentX + 590, 25, New StringFormat)

        e.Graphics.DrawString("Nome Fantasia: ", fontStyle2, System.Drawing.Brushes.Black, currentX, 95, New StringFormat)
        e.Graphics.DrawString(txtNomFant.Text, fontStyle2, System.Drawing.Brushes.Black, currentX + 110, 95, New StringFormat)

        e.Graphics.DrawString("CNPJ: ", fontStyle2, System.Drawing.Brushes.Black, currentX + 430, 95, New StringFormat)
        e.Graphics.DrawString(mskcnpj.Text, fontStyle2, System.Drawing.Brushes.Black, currentX + 470, 95, New StringFormat)

        e.Graphics.DrawString("Endereço:", fontStyle2, System.Drawing.Brushes.Black, currentX, 115, New StringFormat)
        e.Graphics.DrawString(txtEndereco.Text, fontStyle2, System.Drawing.Brushes.Black, currentX + 70, 115, New StringFormat)

        e.Graphics.DrawString("Bairro:", fontStyle2, System.Drawing.Brushes.Black, currentX, 135, New StringFormat)
        e.Graphics.DrawString(txtBairro.Text, fontStyle2, System.Drawing.Brushes.Black, currentX + 60, 135, New StringFormat)


        e.Graphics.DrawString("Cidade:", fontStyle2, System.Drawing.Brushes.Black, currentX + 250, 135, New StringFormat)
        e.Graphics.DrawString(txtCidade.Text, fontStyle2, System.Drawing.Brushes.Black, currentX + 320, 135, New StringFormat)

        e.Graphics.DrawString("CEP:", fontStyle2, System.Drawing.Brushes.Black, currentX + 460, 135, New StringFormat)
        e.Graphics.DrawString(mskCEP.Text, fontStyle2, System.Drawing.Brushes.Black, currentX + 500, 135, New StringFormat)

        e.Graphics.DrawString("Estado:", fontStyle2, System.Drawing.Brushes.Black, currentX + 600, 135, New StringFormat)
        e.Graphics.DrawString(cmbEstado.Text, fontStyle2, System.Drawing.Brushes.Black, currentX + 680, 135, New StringFormat)

        e.Graphics.DrawLine(pen, currentX, 160, rightMargin, 160)
        e.Graphics.DrawString("Funcionário Ativos Registrados na Unidade", fontBoldStyle, System.Drawing.Brushes.Black, currentX + 200, 170, New StringFormat)


        ' Seeded below the bottom limit so the first row always passes the check in the loop.
        textoImpress = 180


        While (wdados <= dgvFunc.RowCount - 1)

            ' The check uses the position of the row drawn last, so a page stops once its previous
            ' row ended within 30 units of the bottom margin.
            If textoImpress > bottomMargin - 30 Then Exit While
            lineCont += 1

            messageCod = dgvFunc.Rows(wdados).Cells(0).Value
            messageNome = dgvFunc.Rows(wdados).Cells(1).Value
            messageFunc = dgvFunc.Rows(wdados).Cells(2).Value

            Dim oReader As SqlDataReader
            Dim clnObj As New clnFuncionarios

            ' Column 4 holds the employee key; there is one query per printed row, and a missing
            ' record prints blank schedule columns.
            oReader = clnObj.ListarUsuario(dgvFunc.Rows(wdados).Cells(4).Value)

            If oReader.Read = True Then
                messageSexo = oReader.Item("sexo")
                messageEntrada1 = oReader.Item("horario1")
                messageEntrada1I = oReader.Item("almoco1")
                messageEntrada2 = oReader.Item("horario2")
                messageEntrada2I = oReader.Item("almoco2")
                messageEntrada3 = oReader.Item("horario3")
                messageEntrada3I = oReader.Item("almoco3")


            Else
                messageSexo = ""
                messageEntrada1 = ""
                messageEntrada1I = ""
                messageEntrada2 = ""
                messageEntrada2I = ""
                messageEntrada3 = ""
                messageEntrada3I = ""

            End If
            oReader.Close()

            ' linesPerPage rises by 2 per row, so row n lands at currentY + 2·n·h for a font
            ' height h; with currentY 200 and h 15, rows fall at 200, 230, 260.
            textoImpress = currentY + linesPerPage * fontStyle2.GetHeight(e.Graphics)

            e.Graphics.DrawString(messageCod, fontStyleLine, System.Drawing.Brushes.Black, currentX, textoImpress, New StringFormat)
            e.Graphics.DrawString(messageNome, fontStyleLine, System.Drawing.Brushes.Black, currentX + 200, textoImpress, New StringFormat)
            e.Graphics.DrawString(messageEntrada1, fontStyleLine, System.Drawing.Brushes.Black, currentX + 300, textoImpress, New StringFormat)
            e.Graphics.DrawString(messageEntrada1I, fontStyleLine, System.Drawing.Brushes.Black, currentX + 360, textoImpress, New StringFormat)
            e.Graphics.DrawString(messageEntrada2, fontStyleLine, System.Drawing.Brushes.Black, currentX + 420, textoImpress, New StringFormat)
            e.Graphics.DrawString(messageEntrada2I, fontStyleLine, System.Drawing.Brushes.Black, currentX + 480, textoImpress, New StringFormat)
            e.Graphics.DrawString(messageEntrada3, fontStyleLine, System.Drawing.Brushes.Black, currentX + 540, textoImpress, New StringFormat)
            e.Graphics.DrawString(messageEntrada3I, fontStyleLine, System.Drawing.Brushes.Black, currentX + 600, textoImpress, New StringFormat)

            ' Only rows marked "R" show column 2 and count as registered; every other row is
            ' counted as extra with that column left blank.
            If CStr(dgvFunc.Rows(wdados).Cells(3).Value) = "R" Then
                e.Graphics.DrawString(messageFunc, fontStyleLine, System.Drawing.Brushes.Black, currentX + 660, textoImpress, New StringFormat)
                ' The totals are not reset per page, so each footer shows running totals up to and
                ' including that page.
                totalRegistrados = totalRegistrados + 1

            Else
                totalExtras = totalExtras + 1


            End If


            linesPerPage = linesPerPage + 1
            ' The rule is drawn 20 units under the text of the row.
            textoImpress = textoImpress + 20
            e.Graphics.DrawLine(pen, currentX, textoImpress, rightMargin, textoImpress)

            linesPerPage = linesPerPage + 1

            wdados += 1


        End While
        ' Saves the index of the first row not printed, because the filler loop below keeps
        ' advancing wdados.
        Dim proximaLinha As Integer = wdados

        ' Fills the rest of the page with empty ruled lines; on a page with no rows, drawing
        ' starts from the seeded 180.
        While (textoImpress <= bottomMargin - 30)

            lineCont += 1
            textoImpress = currentY + linesPerPage * fontStyle2.GetHeight(e.Graphics)
            linesPerPage = linesPerPage + 1
            textoImpress = textoImpress + 20
            e.Graphics.DrawLine(pen, currentX, textoImpress, rightMargin, textoImpress)

            linesPerPage = linesPerPage + 1

            wdados += 1


        End While

        Try

            ' The logo is read from the program folder on each page. The Using block releases the
            ' file, and the empty Catch lets a missing or unreadable image leave the page without
            ' a logo.
            Using logo As Image = Image.FromFile(Application.StartupPath & "\logo.jpg")
                e.Graphics.DrawImage(logo, 30, 20, 80, 60)
            End Using
        Catch ex As Exception

        End Try


        e.Graphics.DrawLine(pen, currentX, bottomMargin, rightMargin, bottomMargin)
        ' Str puts a leading space before non-negative numbers, so 5 registered prints as "R:  5".
        e.Graphics.DrawString("Empresa Exemplo Sistemas - suporte@exemplo.example / Totais -> R: " & Str(totalRegistrados) & " E: " & Str(totalExtras), fontStyleLine, System.Drawing.Brushes.Black, currentX, bottomMargin, New StringFormat)

        linesPerPage = linesPerPage + fontStyle2.GetHeight(e.Graphics)

        linesPerPage = linesPerPage + 1
        e.Graphics.DrawString("Pg : " & paginaAtual, fontStyleLine, System.Drawing.Brushes.Black, rightMargin - 50, bottomMargin, New StringFormat)

        ' Counts up across the pages of one job; btnRelacao_Click sets it back to 1 before each
        ' job.
        paginaAtual = paginaAtual + 1

        ' Rows that do not fit above the bottom margin continue on the next page.
        e.HasMorePages = proximaLinha <= dgvFunc.RowCount - 1
        ' Rewinds the cursor past the filler increments so the next page resumes at the first
        ' unprinted row. With no rows at all, one page of empty lines is printed.
        If e.HasMorePages Then wdados = proximaLinha


    End Sub

    ''' <summary>
    ''' The month name goes into the receipt heading, and the day count multiplies each daily value.
    ''' Cancelling the month prompt returns an empty string, and printing still goes ahead; a day
    ''' count that is not a number prints nothing.
    ''' </summary>
    Private Sub btnValeT_Click(sender As System.Object, e As System.EventArgs) Handles btnValeT.Click

        ' Default_Renamed is a String, so the later 24 is stored as "24"; MyValue and MyValue2 are
        ' untyped and hold what InputBox returns.
        Dim Message, Message2, Title, Default_Renamed As String
        Dim MyValue, MyValue2

        ' Define o Messagem de Prompt.   
        Message = "Informe o Nome do Mês do Vale Transporte"
        ' Define o Título
        Title = "Mês"
        ' Define o valor padrão. 
        Default_Renamed = " "

        ' Display the message, title, and default value.
        MyValue = InputBox(Message, Title, Default_Renamed, 200, 200)

        ' Define o Messagem de Prompt.   
        Message2 = "Informe a Quantidade de Dias"
        ' Define o Título
        Title = "Dias"
        ' Define o valor padrão. 
        Default_Renamed = 24

        ' Exibir as Messagems, o título, e valor padrão.
        MyValue2 = InputBox(Message2, Title, Default_Renamed, 200, 200)
        If Not IsNumeric(MyValue2) Then Exit Sub
        ' Both values are form-level and are read by m_PrintDocument2's handler, the month for its
        ' heading and the day count as a multiplier.
        wwdesc = MyValue
        wqtd = MyValue2
        ' Only the cursor and page number are reset; the roster totals play no part in this
        ' receipt.
        wdados = 0
        paginaAtual = 1

        m_PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1.Text = "Vizualizando Impressão"
        m_PrintDocument2.PrinterSettings.DefaultPageSettings.Landscape = False
        m_PrintDocument2.Print()

    End Sub

    ''' <summary>
    ''' Draws the voucher receipt. It lists active employees flagged for the voucher, with the
    ''' voucher type's name and daily value, the day count and their product.
    ''' </summary>
    Private Sub m_PrintDocument2_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument2.PrintPage


        Dim yPos As Single = 0
        Dim textoImpress As Single = 0
        Dim linesPerPage As Integer
        Dim yPosAnterior As Integer
        Dim pen As System.Drawing.Pen
        Dim currentX As Single
        Dim currentY As Single
        Dim rightMargin As Single
        Dim bottomMargin As Single
        Dim lineCont As Integer

        linesPerPage = 0
        yPosAnterior = 0

        currentX = e.MarginBounds.Left
        currentY = e.MarginBounds.Top + 100
        rightMargin = e.MarginBounds.Right
        bottomMargin = e.MarginBounds.Bottom


        pen = New System.Drawing.Pen(Color.Black, 1)

        currentX = 20

        '_______CONFIGURA AS VARIAVEIS DA MENSAGEM___________
        Dim messageCod As String
        Dim messageNome As String
        Dim messageFunc As String

        Dim fontBoldStyle As New Font("Tahoma", 9, FontStyle.Bold)
        Dim fontTitleStyle As New Font("Tahoma", 15, FontStyle.Bold)
        Dim fontTitle2Style As New Font("Tahoma", 12, FontStyle.Bold)
        Dim fontStyleLine As New Font("Tahoma", 8)
        Dim fontStyle2 As New Font("Tahoma", 9)


        linesPerPage = 0
        lineCont = 0

        ' This header sits higher than the roster's, and its rule at y 110 sits just above the
        ' receipt heading.
        e.Graphics.DrawString(txtRazao.Text, fontTitle2Style, System.Drawing.Brushes.Black, currentX, 35, New StringFormat)

        e.Graphics.DrawString("CNPJ: ", fontStyle2, System.Drawing.Brushes.Black, currentX, 55, New StringFormat)
        e.Graphics.DrawString(mskcnpj.Text, fontStyle2, System.Drawing.Brushes.Black, currentX + 70, 55, New StringFormat)

        e.Graphics.DrawString("Endereço:", fontStyle2, System.Drawing.Brushes.Black, currentX, 75, New StringFormat)
        e.Graphics.DrawString(txtEndereco.Text, fontStyle2, System.Drawing.Brushes.Black, currentX + 70, 75, New StringFormat)


        e.Graphics.DrawString("Bairro:", fontStyle2, System.Drawing.Brushes.Black, currentX, 95, New StringFormat)
        e.Graphics.DrawString(txtBairro.Text, fontStyle2, System.Drawing.Brushes.Black, currentX + 60, 95, New StringFormat)

        e.Graphics.DrawString("Cidade:", fontStyle2, System.Drawing.Brushes.Black, currentX + 250, 95, New StringFormat)
        e.Graphics.DrawString(txtCidade.Text, fontStyle2, System.Drawing.Brushes.Black, currentX + 320, 95, New StringFormat)

        e.Graphics.DrawString("CEP:", fontStyle2, System.Drawing.Brushes.Black, currentX + 460, 95, New StringFormat)
        e.Graphics.DrawString(mskCEP.Text, fontStyle2, System.Drawing.Brushes.Black, currentX + 500, 95, New StringFormat)

        e.Graphics.DrawString("Estado:", fontStyle2, System.Drawing.Brushes.Black, currentX + 600, 95, New StringFormat)
        e.Graphics.DrawString(cmbEstado.Text, fontStyle2, System.Drawing.Brushes.Black, currentX + 680, 95, New StringFormat)
        e.Graphics.DrawLine(pen, currentX, 110, rightMargin, 110)

        ' The period comes from dtpInicio and dtpFinal as displayed, not from the branch record.
        e.Graphics.DrawString("Comprovante de entrega de Vale Transporte referente: " & wwdesc & " no Periodo de: " & dtpInicio.Text & " a " & dtpFinal.Text, fontBoldStyle, System.Drawing.Brushes.Black, currentX + 20, 120, New StringFormat)
        ' Seeded at the heading's own position, so a receipt with no qualifying rows fills empty
        ' lines from just below the heading.
        textoImpress = 120

        ' This loop has no bottom-margin check and HasMorePages is set to False, so every row is
        ' drawn on one page.
        While (wdados <= dgvFunc.RowCount - 1)

            lineCont = lineCont + 1

            messageCod = dgvFunc.Rows(wdados).Cells(0).Value
            messageNome = dgvFunc.Rows(wdados).Cells(1).Value
            messageFunc = dgvFunc.Rows(wdados).Cells(2).Value


            Dim Status As String = ""
            Dim tipovt As String = ""
            Dim vale As String = ""
            Dim centrocusto As String = ""
            ' Declared as String, so the 0 is held as "0" until the voucher query replaces it.
            Dim valcentro As String = 0

            Dim oReader As SqlDataReader
            Dim clnObj As New clnFuncionarios


            '___________________________________________
            oReader = clnObj.ListarUsuario(dgvFunc.Rows(wdados).Cells(4).Value)

            If oReader.Read = True Then
                ' A conversion failure on any column stops the remaining assignments; a failure on
                ' estatus leaves Status empty, so the row is not printed.
                Try
                    Status = oReader.Item("estatus")
                    tipovt = oReader.Item("tipovt")
                    vale = oReader.Item("valetransp")

                Catch ex As Exception

                End Try

            End If

            oReader.Close()
            ' Runs for every employee, even when tipovt is still empty. When no voucher type is
            ' found, the name stays empty and the value stays "0".
            oReader = clnObj.ListarVale(tipovt)

            If oReader.Read = True Then
                centrocusto = oReader.Item("nome")
                valcentro = oReader.Item("valor")

            End If
            oReader.Close()

            '___________________________________________
            If Status = "A" And vale = "S" Then

                textoImpress = currentY + linesPerPage * fontStyle2.GetHeight(e.Graphics)

                e.Graphics.DrawString(messageCod, fontStyleLine, System.Drawing.Brushes.Black, currentX, textoImpress, New StringFormat)
                e.Graphics.DrawString(centrocusto, fontStyleLine, System.Drawing.Brushes.Black, currentX + 280, textoImpress, New StringFormat)
                e.Graphics.DrawString(wqtd, fontStyleLine, System.Drawing.Brushes.Black, currentX + 400, textoImpress, New StringFormat)
                e.Graphics.DrawString(valcentro, fontStyleLine, System.Drawing.Brushes.Black, currentX + 430, textoImpress, New StringFormat)
                ' Both operands are converted to numbers before multiplying; a value of 5 over 24
                ' days gives 120, formatted as currency with two decimals in the current culture.
                e.Graphics.DrawString(Format(valcentro * wqtd, "c2"), fontStyleLine, System.Drawing.Brushes.Black, currentX + 500, textoImpress, New StringFormat)
                linesPerPage = linesPerPage + 1

                textoImpress = textoImpress + 20
                e.Graphics.DrawLine(pen, currentX, textoImpress, rightMargin, textoImpress)
                linesPerPage = linesPerPage + 1

            End If
            wdados += 1

        End While

        ' Adds empty ruled lines down to 30 units above the bottom margin, in the same
        ' two-font-heights step as the rows.
        While (textoImpress <= bottomMargin - 30)

            lineCont += 1
            textoImpress = currentY + linesPerPage * fontStyle2.GetHeight(e.Graphics)
            linesPerPage = linesPerPage + 1
            textoImpress = textoImpress + 20
            e.Graphics.DrawLine(pen, currentX, textoImpress, rightMargin, textoImpress)

            linesPerPage = linesPerPage + 1

            wdados += 1


        End While

        e.Graphics.DrawLine(pen, currentX, bottomMargin, rightMargin, bottomMargin)

        linesPerPage = linesPerPage + fontStyle2.GetHeight(e.Graphics)

        linesPerPage = linesPerPage + 1
        paginaAtual = paginaAtual + 1
        ' The receipt always ends after this page, so advancing wdados in the filler loop has no
        ' effect on the output.
        e.HasMorePages = False


    End Sub


End Class
