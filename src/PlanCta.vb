' Maintains a chart of accounts and prints a statement of it for a chosen period. dgv2 lists the
' accounts; clicking one loads it into the editors, and the Incluir, Alterar and Gravar buttons
' write it back through ClnContas, with V_TipoGravacao choosing between insert and update. dgv
' holds one row per account for the dates in dtpDataIn and dtpDataFi, with nine unit columns, a
' total and two flag columns. After every load or date change, the VENDAS row's unit cells are
' replaced by sales sums and the row totals are recomputed. Two PrintDocument pipelines, one for
' all units in landscape and one for the unit picked in cmbEmpresa, walk dgv page by page through
' the shared cursor wdados and the SomCol running sums, which their BeginPrint handlers reset.
Imports System.Drawing.Printing


Public Class PlanCta

    ''' <summary>
    ''' When this is 1, btnGravar inserts a new account, and any other value makes it update.
    ''' btnIncluir sets 1, btnAlterar sets 2, and a finished save sets it back to 1.
    ''' </summary>
    Private V_TipoGravacao As Integer

    Private wTotLinha As String = CStr(0)
    ''' <summary>
    ''' Declared WithEvents so that each new PrintDocument assigned in btnImprimir_Click is wired
    ''' automatically to the BeginPrint and PrintPage handlers below that name this field.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument
    ''' <summary>
    ''' Same wiring for the single-unit report built in btnImpUni_Click.
    ''' </summary>
    Private WithEvents m_PrintDocument2 As PrintDocument
    ''' <summary>
    ''' Page number drawn in each footer. It goes up by one per PrintPage call and is set back to 1
    ''' by BeginPrint.
    ''' </summary>
    Private paginaAtual As Integer = 1

    ''' <summary>
    ''' Row cursor into dgv. The load and date handlers use it as a loop index, and PrintPage keeps
    ''' it between pages so each page resumes at the first row not yet handled.
    ''' </summary>
    Private wdados As Integer = 0
    Private wLinhas As Integer = 0
    Private wqtd As Integer = 0

    ''' <summary>
    ''' Running sums for the printed statement: SomCol4 to SomCol12 pair with the unit cells 3 to
    ''' 11, and SomCol13 pairs with the total in cell 12. They are strings, so each update goes
    ''' through VB's late-bound conversion to a number and back, e.g. "0" - 120.5 stores "-120.5".
    ''' </summary>
    Private SomCol4 As String = CStr(0)
    Private SomCol5 As String = CStr(0)
    Private SomCol6 As String = CStr(0)
    Private SomCol7 As String = CStr(0)
    Private SomCol8 As String = CStr(0)
    Private SomCol9 As String = CStr(0)
    Private SomCol10 As String = CStr(0)
    Private SomCol11 As String = CStr(0)
    Private SomCol12 As String = CStr(0)
    Private SomCol13 As String = CStr(0)


    ''' <summary>
    ''' Binds the account list to dgv2 and sizes its columns by name. The names must match the
    ''' columns LstPlanCta returns: the first missing one throws, and the empty Catch then leaves
    ''' the rest of the layout unapplied without any message.
    ''' </summary>
    Private Sub CarregaGrid()
        Try

            Dim Lst As New ClnContas
            ' The empty filter string is passed as is, and only the first table of the returned
            ' set is shown.
            dgv2.DataSource = Lst.LstPlanCta("").Tables(0)
            dgv2.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgv2.Columns("Seq").Width = 40
            dgv2.Columns("Ref").Width = 80
            dgv2.Columns("Grupo").Width = 160
            dgv2.Columns("Classificacao").Width = 180
            dgv2.Columns("Nome").Width = 210
            dgv2.Columns("Tipo").Width = 60
            dgv2.Columns("Condicao").Width = 60
            dgv2.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Replaces dgv2's source with the list ListaFunc returns for the value in cell 3 of dgv's
    ''' current row, then sizes its columns. Any failure ends in the empty Catch. If the failure
    ''' comes before the assignment, for example when dgv has no current row, dgv2 stays as it was.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try
            Dim Lst As New ClnFiliais
            dgv2.DataSource = Lst.ListaFunc(CStr(dgv.CurrentRow.Cells(3).Value)).Tables(0)
            dgv2.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            dgv2.Columns("Nome").Width = 200
            dgv2.Columns("Cargo").Width = 120
            dgv2.Columns("registro").Width = 90
            dgv2.Columns("codigo").Width = 50
            dgv2.Columns("controle").Width = 30
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the statement grid dgv for the period in the two date pickers. It then formats the
    ''' nine unit columns, named "1" to "9", and the total as currency, and right-aligns columns 3
    ''' to 12 by position. The rows arrive with the query's amounts; the callers put in the VENDAS
    ''' sums and row totals afterwards.
    ''' </summary>
    Private Sub CarregaGrid3()
        Try
            Dim Lst As New ClnContas
            With Lst
                ' The pickers' Text, not their Value, is passed, so the dates reach ClnContas as
                ' formatted strings.
                .DataIni = dtpDataIn.Text
                .DataFin = dtpDataFi.Text
            End With
            dgv.DataSource = Lst.LstResPCta("").Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue
            dgv.Columns("Referencia").Width = 65
            dgv.Columns("Grupo").Width = 110
            dgv.Columns("Classificacao").Width = 100

            ' "C2" shows each unit amount as currency with two decimals in the current culture.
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

            dgv.Columns("Total Cta").DefaultCellStyle.Format = "C2"
            dgv.Columns("Total Cta").Width = 90

            dgv.Columns("Tp").Width = 20
            dgv.Columns("Mo").Width = 20

            dgv.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            ' Columns 3 to 12 are aligned by index, so these lines rely on the query returning the
            ' nine units and the total right after Referencia, Grupo and Classificacao, which
            ' PrintPage also reads as cells 0 to 2.
            dgv.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgv.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        Catch ex As Exception
        End Try

        ' Run after every reload: a new DataSource rebuilds the columns with the query's names.
        Dim c As New ClnFiliais
        ' Renames the unit column headers. For each y from 0 to 9, the header at index 2 + y takes
        ' the name ListarUsuario returns for that number, cut to eight characters; a 12-letter
        ' name keeps its first 8. Each pass has its own Try, so a failed query skips only that
        ' header.
        For y As Integer = 0 To 9
            Try
                Dim dr3 As SqlClient.SqlDataReader
                dr3 = c.ListarUsuario(CStr(y))
                ' When no row comes back, the header keeps the column name the query gave.
                If dr3.Read Then
                    If CStr(dr3("nomefantasia")).Length > 8 Then

                        dgv.Columns(2 + y).HeaderText = CStr(dr3("nomefantasia")).Substring(0, 8)
                    Else
                        dgv.Columns(2 + y).HeaderText = CStr(dr3("nomefantasia"))
                    End If
                End If
                dr3.Close()
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Order matters. Both grids are loaded first, since the group list and the totals below read
    ''' dgv and dgv2.
    ''' </summary>
    Private Sub PlanCta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CarregaGrid()
        Call CarregaGrid3()

        ' Fills the unit picker with the units whose estatus is "A", in the order ListarFiliais
        ' returns them. The unit print later uses the picked index as an offset into dgv's unit
        ' columns, so this order has to match the order of those columns.
        cmbEmpresa.Items.Clear()
        Dim dr As SqlClient.SqlDataReader
        Dim Lt As New ClnFiliais
        dr = Lt.ListarFiliais("")
        While dr.Read
            If dr("estatus") = "A" Then
                cmbEmpresa.Items.Add(dr("nomefantasia"))
            End If
        End While
        dr.Close()
        ' Starts on the first listed unit, so the unit print has a selection from the start.
        cmbEmpresa.SelectedIndex = 0




        Dim wcmb As New ClnContas
        Dim dr2 As SqlClient.SqlDataReader
        ' FiltroPlanCta receives the combo's current text before the list is cleared.
        dr2 = wcmb.FiltroPlanCta(cmbTDoc.Text)
        cmbTDoc.Items.Clear()

        ' A blank first entry makes index 0 mean no group chosen. Because it holds only spaces,
        ' btnGravar's blank check rejects it if it is left selected.
        cmbTDoc.Items.Add("                     ")
        While dr2.Read
            cmbTDoc.Items.Add(dr2("Grupo"))
        End While
        dr2.Close()
        Try
            cmbTDoc.SelectedIndex = 0
        Catch ex As Exception

        End Try

        ' Shows the account under dgv2's current row in the editors, as dgv2_Click does. The Try
        ' covers an empty list, where CurrentRow is Nothing.
        Try
            txtSeq.Text = CStr(dgv2.CurrentRow.Cells(0).Value)
            Dim dr4 As SqlClient.SqlDataReader
            Dim Lst7 As New ClnContas
            dr4 = Lst7.PesqPlanCta(txtSeq.Text)

            If dr4.Read Then
                txtSeq.Text = dr4("sequencia")
                txtClassifica.Text = dr4("classificacao")
                txtReferencia.Text = dr4("referencia")
                cmbTDoc.Text = dr4("grupo")
                ' Stored codes map to combo texts. Condicao "C" gives "Crédito" and any other code
                ' gives "Débito". Tipo "F" gives "Fixo" and anything else gives "Variavel". Modelo
                ' 1 to 3 give models A to C and anything else gives "4..Modelo A & B". btnGravar
                ' turns these back into codes by their first character.
                If CStr(dr4("condicao")) = "C" Then
                    cmbCondicao.Text = "Crédito"
                Else
                    cmbCondicao.Text = "Débito"
                End If
                If CStr(dr4("tipo")) = "F" Then
                    cmbTipo.Text = "Fixo"
                Else
                    cmbTipo.Text = "Variavel"
                End If
                If CStr(dr4("Modelo")) = "1" Then
                    cmbTImp2.Text = "1..Modelo A"
                ElseIf CStr(dr4("Modelo")) = "2" Then
                    cmbTImp2.Text = "2..Modelo B"
                ElseIf CStr(dr4("Modelo")) = "3" Then
                    cmbTImp2.Text = "3..Modelo C"
                Else
                    cmbTImp2.Text = "4..Modelo A & B"
                End If

            End If
            dr4.Close()
        Catch ex As Exception

        End Try
        ' The period from the two pickers is set on the ClnVendas object before the sales sums are
        ' asked for.
        Dim PlaCta As New ClnVendas
        With PlaCta
            .Data = dtpDataIn.Text
            .Data2 = dtpDataFi.Text
        End With

        wdados = 0
        ' Fills the VENDAS row with one sales sum per unit: unit w, from 1 to 9, goes to cell 2 +
        ' w, so unit 1 lands in cell 3 and unit 9 in cell 11.
        While wdados <= dgv.RowCount - 1
            ' Cell 2 is compared in upper case, so "Vendas" and "vendas" match as well.
            If CType(dgv.Rows(wdados).Cells(2).Value, String).ToUpper = "VENDAS" Then
                For w As Integer = 1 To 9
                    Dim drv As SqlClient.SqlDataReader
                    drv = PlaCta.SomaVendasPCta(CStr(w))
                    If drv.Read Then
                        ' The sum replaces the query's value for that unit. A unit for which no
                        ' row comes back keeps the query's value.
                        dgv.Rows(wdados).Cells(2 + w).Value = CStr(drv("total"))
                    End If
                    drv.Close()
                Next
            End If
            ' Cells(12) holds the row total of the nine unit cells 3 to 11, e.g. 100 + 0 + 50 +
            ' ... + 0 = 150, taken after the VENDAS row got its sales sums, as the date handlers do.
            dgv.Rows(wdados).Cells(12).Value = dgv.Rows(wdados).Cells(3).Value + dgv.Rows(wdados).Cells(4).Value + dgv.Rows(wdados).Cells(5).Value + dgv.Rows(wdados).Cells(6).Value + dgv.Rows(wdados).Cells(7).Value + dgv.Rows(wdados).Cells(8).Value + dgv.Rows(wdados).Cells(9).Value + dgv.Rows(wdados).Cells(10).Value + dgv.Rows(wdados).Cells(11).Value
            wdados += 1
        End While

        ' The first report type is preselected. Both PrintPage handlers read the first character
        ' of cmbTImp's text to filter rows, so the combo must have a selection before printing.
        cmbTImp.SelectedIndex = 0


    End Sub

    Private Sub btnIncluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIncluir.Click
        ' Opens the editors for a new account. Reference and classification are emptied, Gravar is
        ' enabled and Alterar disabled so the two modes cannot overlap, and condition and type
        ' start at their first entries. Group and model keep whatever was last shown.
        btnIncluir.Enabled = False

        txtReferencia.Clear()
        txtClassifica.Clear()

        cmbTDoc.Enabled = True
        txtReferencia.Enabled = True
        txtClassifica.Enabled = True
        cmbCondicao.Enabled = True
        cmbTipo.Enabled = True
        cmbTImp2.Enabled = True
        btnGravar.Enabled = True
        btnAlterar.Enabled = False
        cmbTDoc.Focus()
        cmbCondicao.SelectedIndex = 0
        cmbTipo.SelectedIndex = 0

        V_TipoGravacao = 1
    End Sub

    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click

        ' Val gives 0 for an empty or non-numeric txtSeq, so editing starts only once an account
        ' has been loaded. Unlike insert, the reference stays locked.
        If Val(txtSeq.Text) > 0 Then
            txtClassifica.Enabled = True
            cmbCondicao.Enabled = True
            cmbTDoc.Enabled = True
            cmbTipo.Enabled = True
            cmbTImp2.Enabled = True
            btnGravar.Enabled = True
            btnAlterar.Enabled = False
            btnIncluir.Enabled = False

            cmbTDoc.Focus()
            V_TipoGravacao = 2
        End If
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click

        ' The editors are locked first and unlocked again only when the blank check fails, so a
        ' completed save leaves them read-only.
        txtClassifica.Enabled = False
        txtReferencia.Enabled = False
        cmbCondicao.Enabled = False
        cmbTipo.Enabled = False
        cmbTDoc.Enabled = False
        cmbTImp2.Enabled = False
        ' Group and classification are required. A group of only spaces, like the blank first
        ' entry, counts as empty.
        If Trim(cmbTDoc.Text) = "" Or Trim(txtClassifica.Text) = "" Then
            MessageBox.Show("Existem Campos em Branco")
            txtClassifica.Enabled = True
            txtReferencia.Enabled = True
            cmbCondicao.Enabled = True
            cmbTipo.Enabled = True
            cmbTDoc.Enabled = True
            cmbTImp2.Enabled = True
            cmbTDoc.Focus()
            Exit Sub
        Else

            Dim wLst As New ClnContas
            With wLst
                .Grupo = Trim(cmbTDoc.Text)
                .Classifica = Trim(txtClassifica.Text)
                ' The account name is stored as the group text.
                .Nome = Trim(cmbTDoc.Text)
                .Referencia = Trim(txtReferencia.Text)
                ' Each code is the first character of its combo's text: "Fixo" gives "F",
                ' "Crédito" gives "C" and "2..Modelo B" gives "2". These are the same codes the
                ' record load maps back to texts.
                .Tipo = cmbTipo.Text.Substring(0, 1)
                .Condicao = cmbCondicao.Text.Substring(0, 1)
                .Modelo = cmbTImp2.Text.Substring(0, 1)
                ' txtSeq is passed in both modes. btnIncluir does not clear it, so on insert it
                ' still holds the last loaded sequence.
                .Sequencia = txtSeq.Text
            End With
            If V_TipoGravacao = 1 Then
                wLst.GravarPlanCta()
            Else
                wLst.AlterarPlanCta()
            End If

            ' Returns to insert mode and the idle button states. Only dgv2 is reloaded, so dgv
            ' keeps its amounts until a date changes.
            V_TipoGravacao = 1
            btnIncluir.Enabled = True
            btnAlterar.Enabled = True
            btnGravar.Enabled = False

            Call CarregaGrid()

        End If


    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        ' Sums, row cursor and page number are reset in BeginPrint, as PrintPage accumulates them
        ' across pages.
        Dim ret As Integer
        ' CStr of the DialogResult gives its number. Yes sends the job straight to
        ' the printer after page setup; No opens page setup and then the preview.
        ret = CStr(MessageBox.Show("Deseja Realmente Imprimir? ", "Plano de Contas", MessageBoxButtons.YesNo))
        If ret = DialogResult.Yes Then
            ' Setting the same document on the preview and on the page setup dialog makes the page
            ' chosen in setup the one that printing or the preview uses.
            Me.m_PrintDocument = New PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument
            PageSetupDialog1.Document = m_PrintDocument
            ' With its Document set, the dialog's PageSettings are the document's own defaults.
            ' The statement therefore opens in landscape, for columns that reach x 1050, while the
            ' printer default is set to portrait.
            PageSetupDialog1.PageSettings.Landscape = True
            ' The dialog's result is not checked, so cancelling still prints or previews with the
            ' settings as they stand.
            PageSetupDialog1.ShowDialog()

            ' Printing raises BeginPrint once and then PrintPage for each page until HasMorePages
            ' is False.
            m_PrintDocument.Print()
        Else
            Me.m_PrintDocument = New PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument
            PageSetupDialog1.Document = m_PrintDocument
            PageSetupDialog1.PageSettings.Landscape = True
            PageSetupDialog1.ShowDialog()
            ' ShowDialog blocks until the preview window is closed.
            PrintPreviewDialog1.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Each render, from btnImprimir or from the preview's print button, starts from the first row
    ''' with the sums at zero.
    ''' </summary>
    Private Sub m_PrintDocument_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles m_PrintDocument.BeginPrint
        wdados = 0
        paginaAtual = 1
        SomCol4 = CStr(0)
        SomCol5 = CStr(0)
        SomCol6 = CStr(0)
        SomCol7 = CStr(0)
        SomCol8 = CStr(0)
        SomCol9 = CStr(0)
        SomCol10 = CStr(0)
        SomCol11 = CStr(0)
        SomCol12 = CStr(0)
        SomCol13 = CStr(0)
    End Sub

    ''' <summary>
    ''' Draws one page of the statement for all units and is called once per page. State carried
    ''' between pages lives in the fields wdados, paginaAtual and the SomCol sums. wGruAnt is local, so
    ''' the group name is printed again on the first row of each page.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        Dim fnt, fnt2, fnt3, fnt4, fnt5 As Font
        Dim count As Integer
        Dim linesPerPage As Single = 0
        Dim topMargin As Single
        Dim bottomMargin As Single
        Dim leftMargin As Single
        Dim rightMargin As Single
        Dim linespos As Single = 0

        Dim lineCount As Integer = 0
        Dim linha As Integer = 0
        Dim Pen As Pen

        ' Vertical positions come from the margin bounds, but the left edge is then fixed at x 40.
        ' The columns therefore sit at fixed offsets from 40, while the frame's right side and the
        ' footer follow the page's right and bottom margins.
        leftMargin = e.MarginBounds.Left
        topMargin = e.MarginBounds.Top + 10
        rightMargin = e.MarginBounds.Right
        bottomMargin = e.MarginBounds.Bottom
        Pen = New Pen(Color.Black, 1)
        leftMargin = 40

        Dim fil As String = ""
        Dim wEndereco As String = ""
        Dim wGruAnt As String = ""
        Dim Cnpj As String = ""


        ' The company name, address and registration number head every page. If the query throws,
        ' a fixed fallback set is used; if it returns no row, these strings stay empty.
        Try

            Dim c As New ClnVendas
            Dim dr0 As SqlClient.SqlDataReader
            dr0 = c.VerifiEmp("")
            If dr0.Read Then
                fil = dr0("razao")
                wEndereco = dr0("endereco")
                Cnpj = dr0("cnpj")
            End If
            dr0.Close()
        Catch ex As Exception
            fil = "Empresa Modelo Sistemas"
            wEndereco = "Fone: 5555-0100"
            Cnpj = "www.empresa-modelo.example"
        End Try

        fnt = New Font("Tahoma", 9, FontStyle.Bold)
        fnt2 = New Font("Tahoma", 15, FontStyle.Bold)
        fnt3 = New Font("Tahoma", 12, FontStyle.Bold)
        fnt4 = New Font("Tahoma", 7)
        fnt5 = New Font("Tahoma", 8)
        ' count is the line index on the page. Rows start at 11, after the header block, since it
        ' is raised once more below.
        count = 10

        linha = 0

        ' The header block is redrawn at fixed y positions on every page, above the rule at y 160.
        e.Graphics.DrawString("Usuario.:", fnt5, System.Drawing.Brushes.Black, leftMargin + 880, 100, New StringFormat)
        e.Graphics.DrawString(Login.UsernameTextBox.Text, fnt5, System.Drawing.Brushes.Blue, leftMargin + 940, 100, New StringFormat)
        e.Graphics.DrawString(Date.Now, fnt5, System.Drawing.Brushes.Brown, leftMargin + 880, 120, New StringFormat)
        ' cmbTImp's text names the report type being printed.
        e.Graphics.DrawString(cmbTImp.Text, fnt5, System.Drawing.Brushes.Green, leftMargin + 10, 115, New StringFormat)
        e.Graphics.DrawString(System.Environment.MachineName, fnt5, System.Drawing.Brushes.Brown, leftMargin + 10, 135, New StringFormat)
        e.Graphics.DrawString(dtpDataIn.Text & " a " & dtpDataFi.Text, fnt, System.Drawing.Brushes.Black, leftMargin + 350, 135, New StringFormat)

        e.Graphics.DrawString(Cnpj, fnt3, Brushes.Black, leftMargin + 200, 25, New StringFormat)
        e.Graphics.DrawString(fil, fnt, Brushes.Black, leftMargin + 200, 50, New StringFormat)
        e.Graphics.DrawString(wEndereco, fnt, Brushes.Black, leftMargin + 200, 75, New StringFormat)
        e.Graphics.DrawString("Demonstrativo do Plano de Contas", fnt3, Brushes.Brown, leftMargin + 230, 100, New StringFormat)
        e.Graphics.DrawLine(Pen, leftMargin, 160, rightMargin, 160)

        e.Graphics.DrawString("Ref.", fnt, Brushes.Black, leftMargin + 10, 170, New StringFormat)
        ' Column captions come from dgv's header texts, so the unit names set in CarregaGrid3
        ' appear here. Captions and amounts share x offsets 80 apart, from 290 for the first unit
        ' to 930 for the ninth, with the total at 1010.
        e.Graphics.DrawString(dgv.Columns(1).HeaderText, fnt, Brushes.Black, leftMargin + 60, 170, New StringFormat)
        e.Graphics.DrawString(dgv.Columns(2).HeaderText, fnt, Brushes.Black, leftMargin + 170, 170, New StringFormat)
        e.Graphics.DrawString(dgv.Columns(3).HeaderText, fnt, Brushes.Black, leftMargin + 290, 170, New StringFormat)
        e.Graphics.DrawString(dgv.Columns(4).HeaderText, fnt, Brushes.Black, leftMargin + 370, 170, New StringFormat)
        e.Graphics.DrawString(dgv.Columns(5).HeaderText, fnt, Brushes.Black, leftMargin + 450, 170, New StringFormat)
        e.Graphics.DrawString(dgv.Columns(6).HeaderText, fnt, Brushes.Black, leftMargin + 530, 170, New StringFormat)
        e.Graphics.DrawString(dgv.Columns(7).HeaderText, fnt, Brushes.Black, leftMargin + 610, 170, New StringFormat)
        e.Graphics.DrawString(dgv.Columns(8).HeaderText, fnt, Brushes.Black, leftMargin + 690, 170, New StringFormat)
        e.Graphics.DrawString(dgv.Columns(9).HeaderText, fnt, Brushes.Black, leftMargin + 770, 170, New StringFormat)
        e.Graphics.DrawString(dgv.Columns(10).HeaderText, fnt, Brushes.Black, leftMargin + 850, 170, New StringFormat)
        e.Graphics.DrawString(dgv.Columns(11).HeaderText, fnt, Brushes.Black, leftMargin + 930, 170, New StringFormat)

        e.Graphics.DrawString(dgv.Columns(12).HeaderText, fnt, Brushes.Black, leftMargin + 1010, 170, New StringFormat)
        ' This gives the number of 8pt lines that fit, less 10 for the header. For example, a
        ' margin height of 900 with a 15-unit line gives 50. Each printed row uses two lines, so
        ' from count 11 a page holds 20 rows (11, 13 ... 49).
        linesPerPage = e.MarginBounds.Height / fnt5.GetHeight(e.Graphics) - 10
        count += 1

        '********************************************************
        Do While count < linesPerPage AndAlso wdados <= dgv.RowCount - 1
            linha += 1
            Dim wRef As String = CStr(dgv.Rows(wdados).Cells(0).Value)
            Dim wGru As String = CStr(dgv.Rows(wdados).Cells(1).Value)
            Dim wCla As String = CStr(dgv.Rows(wdados).Cells(2).Value)
            Dim wFil1 As String = CStr(dgv.Rows(wdados).Cells(3).Value)
            Dim wFil2 As String = CStr(dgv.Rows(wdados).Cells(4).Value)
            Dim wFil3 As String = CStr(dgv.Rows(wdados).Cells(5).Value)
            Dim wFil4 As String = CStr(dgv.Rows(wdados).Cells(6).Value)
            Dim wFil5 As String = CStr(dgv.Rows(wdados).Cells(7).Value)
            Dim wFil6 As String = CStr(dgv.Rows(wdados).Cells(8).Value)
            Dim wFil7 As String = CStr(dgv.Rows(wdados).Cells(9).Value)
            Dim wFil8 As String = CStr(dgv.Rows(wdados).Cells(10).Value)
            Dim wFil9 As String = CStr(dgv.Rows(wdados).Cells(11).Value)
            Dim wTot As String = CStr(dgv.Rows(wdados).Cells(12).Value)
            ' Cell 13 holds the "D" flag that decides the sign of a row's amounts. Cell 14 holds
            ' the model digit that decides whether the row prints at all.
            Dim wTpm As String = CStr(dgv.Rows(wdados).Cells(14).Value)


            ' Report type 3 prints only model-3 rows. Any other type prints rows of its own model
            ' plus rows of model 4, so type 1 takes models 1 and 4, while type 3 leaves model 4
            ' out. In every case a row also needs a total above zero, compared as a number.
            If cmbTImp.Text.Substring(0, 1) = "3" Then
                If wTot > 0 And wTpm = "3" Then
                    ' Debit rows are subtracted and all others added, on every unit column and on
                    ' the total. A credit of 500 and a debit of 200 in unit 1 therefore end as 300
                    ' in SomCol4.
                    If CStr(dgv.Rows(wdados).Cells(13).Value) = "D" Then
                        SomCol4 = SomCol4 - dgv.Rows(wdados).Cells(3).Value
                        SomCol5 = SomCol5 - dgv.Rows(wdados).Cells(4).Value
                        SomCol6 = SomCol6 - dgv.Rows(wdados).Cells(5).Value
                        SomCol7 = SomCol7 - dgv.Rows(wdados).Cells(6).Value
                        SomCol8 = SomCol8 - dgv.Rows(wdados).Cells(7).Value
                        SomCol9 = SomCol9 - dgv.Rows(wdados).Cells(8).Value
                        SomCol10 = SomCol10 - dgv.Rows(wdados).Cells(9).Value
                        SomCol11 = SomCol11 - dgv.Rows(wdados).Cells(10).Value
                        SomCol12 = SomCol12 - dgv.Rows(wdados).Cells(11).Value
                        SomCol13 = SomCol13 - dgv.Rows(wdados).Cells(12).Value
                    Else
                        SomCol4 = SomCol4 + dgv.Rows(wdados).Cells(3).Value
                        SomCol5 = SomCol5 + dgv.Rows(wdados).Cells(4).Value
                        SomCol6 = SomCol6 + dgv.Rows(wdados).Cells(5).Value
                        SomCol7 = SomCol7 + dgv.Rows(wdados).Cells(6).Value
                        SomCol8 = SomCol8 + dgv.Rows(wdados).Cells(7).Value
                        SomCol9 = SomCol9 + dgv.Rows(wdados).Cells(8).Value
                        SomCol10 = SomCol10 + dgv.Rows(wdados).Cells(9).Value
                        SomCol11 = SomCol11 + dgv.Rows(wdados).Cells(10).Value
                        SomCol12 = SomCol12 + dgv.Rows(wdados).Cells(11).Value
                        SomCol13 = SomCol13 + dgv.Rows(wdados).Cells(12).Value
                    End If
                    ' The row's y comes from its line index, so rows stack down from topMargin
                    ' plus 11 line heights.
                    linespos = topMargin + (count * fnt5.GetHeight(e.Graphics))

                    ' The group name prints only where it differs, ignoring case, from the group
                    ' of the previous row printed on this page.
                    If wGruAnt.ToLower <> wGru.ToLower Then
                        e.Graphics.DrawString(wGru.ToLower, fnt4, Brushes.Black, leftMargin + 50, linespos, New StringFormat)

                        wGruAnt = wGru
                    End If
                    e.Graphics.DrawString(wRef.ToLower, fnt4, Brushes.Black, leftMargin + 10, linespos, New StringFormat)
                    e.Graphics.DrawString(wCla.ToLower, fnt4, Brushes.Black, leftMargin + 160, linespos, New StringFormat)
                    ' Unit amounts of zero or below are left blank, while the row total always
                    ' prints.
                    If wFil1 > 0 Then
                        ' Format with "c2" writes the amount in the current culture's currency
                        ' style with two decimals.
                        e.Graphics.DrawString(Format(CDbl(wFil1), "c2"), fnt4, Brushes.Black, leftMargin + 290, linespos, New StringFormat)
                    End If
                    If wFil2 > 0 Then
                        e.Graphics.DrawString(Format(CDbl(wFil2), "c2"), fnt4, Brushes.Black, leftMargin + 370, linespos, New StringFormat)
                    End If
                    If wFil3 > 0 Then
                        e.Graphics.DrawString(Format(CDbl(wFil3), "c2"), fnt4, Brushes.Black, leftMargin + 450, linespos, New StringFormat)
                    End If
                    If wFil4 > 0 Then
                        e.Graphics.DrawString(Format(CDbl(wFil4), "c2"), fnt4, Brushes.Black, leftMargin + 530, linespos, New StringFormat)
                    End If
                    If wFil5 > 0 Then
                        e.Graphics.DrawString(Format(CDbl(wFil5), "c2"), fnt4, Brushes.Black, leftMargin + 610, linespos, New StringFormat)
                    End If
                    If wFil6 > 0 Then
                        e.Graphics.DrawString(Format(CDbl(wFil6), "c2"), fnt4, Brushes.Black, leftMargin + 690, linespos, New StringFormat)
                    End If
                    If wFil7 > 0 Then
                        e.Graphics.DrawString(Format(CDbl(wFil7), "c2"), fnt4, Brushes.Black, leftMargin + 770, linespos, New StringFormat)
                    End If
                    If wFil8 > 0 Then
                        e.Graphics.DrawString(Format(CDbl(wFil8), "c2"), fnt4, Brushes.Black, leftMargin + 850, linespos, New StringFormat)
                    End If
                    If wFil9 > 0 Then
                        e.Graphics.DrawString(Format(CDbl(wFil9), "c2"), fnt4, Brushes.Black, leftMargin + 930, linespos, New StringFormat)
                    End If
                    e.Graphics.DrawString(Format(CDbl(wTot), "c2"), fnt4, Brushes.Black, leftMargin + 1010, linespos, New StringFormat)
                    count += 1

                    ' The separator sits 20 units below the row's top, and the second count step
                    ' reserves that space.
                    linespos += 20
                    e.Graphics.DrawLine(Pen, leftMargin, linespos, rightMargin, linespos)
                    count += 1
                End If
            Else
                ' Same summing and drawing as the type-3 branch; only the row selection differs.
                If wTpm = cmbTImp.Text.Substring(0, 1) Or wTpm = "4" Then
                    If wTot > 0 Then

                        If CStr(dgv.Rows(wdados).Cells(13).Value) = "D" Then

                            SomCol4 = SomCol4 - dgv.Rows(wdados).Cells(3).Value
                            SomCol5 = SomCol5 - dgv.Rows(wdados).Cells(4).Value
                            SomCol6 = SomCol6 - dgv.Rows(wdados).Cells(5).Value
                            SomCol7 = SomCol7 - dgv.Rows(wdados).Cells(6).Value
                            SomCol8 = SomCol8 - dgv.Rows(wdados).Cells(7).Value
                            SomCol9 = SomCol9 - dgv.Rows(wdados).Cells(8).Value
                            SomCol10 = SomCol10 - dgv.Rows(wdados).Cells(9).Value
                            SomCol11 = SomCol11 - dgv.Rows(wdados).Cells(10).Value
                            SomCol12 = SomCol12 - dgv.Rows(wdados).Cells(11).Value
                            SomCol13 = SomCol13 - dgv.Rows(wdados).Cells(12).Value
                        Else
                            SomCol4 = SomCol4 + dgv.Rows(wdados).Cells(3).Value
                            SomCol5 = SomCol5 + dgv.Rows(wdados).Cells(4).Value
                            SomCol6 = SomCol6 + dgv.Rows(wdados).Cells(5).Value
                            SomCol7 = SomCol7 + dgv.Rows(wdados).Cells(6).Value
                            SomCol8 = SomCol8 + dgv.Rows(wdados).Cells(7).Value
                            SomCol9 = SomCol9 + dgv.Rows(wdados).Cells(8).Value
                            SomCol10 = SomCol10 + dgv.Rows(wdados).Cells(9).Value
                            SomCol11 = SomCol11 + dgv.Rows(wdados).Cells(10).Value
                            SomCol12 = SomCol12 + dgv.Rows(wdados).Cells(11).Value
                            SomCol13 = SomCol13 + dgv.Rows(wdados).Cells(12).Value
                        End If
                        linespos = topMargin + (count * fnt5.GetHeight(e.Graphics))
                        If wGruAnt.ToLower <> wGru.ToLower Then
                            e.Graphics.DrawString(wGru.ToLower, fnt4, Brushes.Black, leftMargin + 50, linespos, New StringFormat)
                            wGruAnt = wGru
                        End If
                        e.Graphics.DrawString(wRef.ToLower, fnt4, Brushes.Black, leftMargin + 10, linespos, New StringFormat)
                        e.Graphics.DrawString(wCla.ToLower, fnt4, Brushes.Black, leftMargin + 160, linespos, New StringFormat)
                        If wFil1 > 0 Then
                            e.Graphics.DrawString(Format(CDbl(wFil1), "c2"), fnt4, Brushes.Black, leftMargin + 290, linespos, New StringFormat)
                        End If
                        If wFil2 > 0 Then
                            e.Graphics.DrawString(Format(CDbl(wFil2), "c2"), fnt4, Brushes.Black, leftMargin + 370, linespos, New StringFormat)
                        End If
                        If wFil3 > 0 Then
                            e.Graphics.DrawString(Format(CDbl(wFil3), "c2"), fnt4, Brushes.Black, leftMargin + 450, linespos, New StringFormat)
                        End If
                        If wFil4 > 0 Then
                            e.Graphics.DrawString(Format(CDbl(wFil4), "c2"), fnt4, Brushes.Black, leftMargin + 530, linespos, New StringFormat)
                        End If
                        If wFil5 > 0 Then
                            e.Graphics.DrawString(Format(CDbl(wFil5), "c2"), fnt4, Brushes.Black, leftMargin + 610, linespos, New StringFormat)
                        End If
                        If wFil6 > 0 Then
                            e.Graphics.DrawString(Format(CDbl(wFil6), "c2"), fnt4, Brushes.Black, leftMargin + 690, linespos, New StringFormat)
                        End If
                        If wFil7 > 0 Then
                            e.Graphics.DrawString(Format(CDbl(wFil7), "c2"), fnt4, Brushes.Black, leftMargin + 770, linespos, New StringFormat)
                        End If
                        If wFil8 > 0 Then
                            e.Graphics.DrawString(Format(CDbl(wFil8), "c2"), fnt4, Brushes.Black, leftMargin + 850, linespos, New StringFormat)
                        End If
                        If wFil9 > 0 Then
                            e.Graphics.DrawString(Format(CDbl(wFil9), "c2"), fnt4, Brushes.Black, leftMargin + 930, linespos, New StringFormat)
                        End If
                        e.Graphics.DrawString(Format(CDbl(wTot), "c2"), fnt4, Brushes.Black, leftMargin + 1010, linespos, New StringFormat)
                        count += 1

                        linespos += 20
                        e.Graphics.DrawLine(Pen, leftMargin, linespos, rightMargin, linespos)
                        count += 1
                    End If
                End If
            End If
            wdados += 1
        Loop

        ' linespos is still 0 when no row was drawn on this page, so it is recomputed from count
        ' to sit below the header before the totals and frame are drawn.
        If linespos <= 170 Then
            count += 3
            linespos += 40
            linespos = topMargin + (count * fnt5.GetHeight(e.Graphics))
        End If
        ' The final sums print only once every row has been read, that is, on the last page. The
        ' total uses FormatCurrency and the units use Format with "c2", both in the current
        ' culture's currency style.
        If wdados > dgv.RowCount - 1 Then
            linespos = linespos + 10
            e.Graphics.DrawString("Resultado Final --> ", fnt4, Brushes.Black, leftMargin + 10, linespos, New StringFormat)
            e.Graphics.DrawString(Format(CDbl(SomCol4), "c2"), fnt4, Brushes.Black, leftMargin + 290, linespos, New StringFormat)
            e.Graphics.DrawString(Format(CDbl(SomCol5), "c2"), fnt4, Brushes.Black, leftMargin + 370, linespos, New StringFormat)
            e.Graphics.DrawString(Format(CDbl(SomCol6), "c2"), fnt4, Brushes.Black, leftMargin + 450, linespos, New StringFormat)
            e.Graphics.DrawString(Format(CDbl(SomCol7), "c2"), fnt4, Brushes.Black, leftMargin + 530, linespos, New StringFormat)
            e.Graphics.DrawString(Format(CDbl(SomCol8), "c2"), fnt4, Brushes.Black, leftMargin + 610, linespos, New StringFormat)
            e.Graphics.DrawString(Format(CDbl(SomCol9), "c2"), fnt4, Brushes.Black, leftMargin + 690, linespos, New StringFormat)
            e.Graphics.DrawString(Format(CDbl(SomCol10), "c2"), fnt4, Brushes.Black, leftMargin + 770, linespos, New StringFormat)
            e.Graphics.DrawString(Format(CDbl(SomCol11), "c2"), fnt4, Brushes.Black, leftMargin + 850, linespos, New StringFormat)
            e.Graphics.DrawString(Format(CDbl(SomCol12), "c2"), fnt4, Brushes.Black, leftMargin + 930, linespos, New StringFormat)
            e.Graphics.DrawString(FormatCurrency(CDbl(SomCol13), , , , ), fnt4, Brushes.Black, leftMargin + 1010, linespos, New StringFormat)

        End If
        ' The frame closes 20 units below the last row or the totals line, and its sides run down
        ' from the header rule at y 160.
        linespos += 20
        e.Graphics.DrawLine(Pen, leftMargin, linespos, rightMargin, linespos)



        e.Graphics.DrawLine(Pen, rightMargin, 160, rightMargin, linespos)


        e.Graphics.DrawLine(Pen, leftMargin, 160, leftMargin, linespos)



        linespos += 20
        count += 1
        ' The footer rule, footer text and page number sit on the bottom margin of every page.
        e.Graphics.DrawLine(Pen, leftMargin, bottomMargin, rightMargin, bottomMargin)
        e.Graphics.DrawString("Empresa Modelo Sistemas - suporte@empresa-modelo.example", fnt4, Brushes.Black, leftMargin, bottomMargin, New StringFormat)
        count += fnt5.GetHeight(e.Graphics)
        count += 1
        e.Graphics.DrawString("Pg : " & CStr(paginaAtual), fnt4, System.Drawing.Brushes.Black, rightMargin - 50, bottomMargin, New StringFormat)
        paginaAtual += 1
        ' Pages continue while unread rows remain. By this point paginaAtual already holds the
        ' next page's number.
        If wdados >= dgv.RowCount Then
            e.HasMorePages = False
            Exit Sub
        Else
            e.HasMorePages = True
        End If
    End Sub

    ''' <summary>
    ''' Reloads dgv for the new period and then works in two passes. The first pass computes each
    ''' row total and fills the VENDAS row with sales sums, but it takes that row's total before its
    ''' cells change. The second pass recomputes every total, so the VENDAS total covers the new
    ''' sums: a VENDAS row loaded with zeros first gets 0, and only the second pass adds its nine
    ''' unit amounts.
    ''' </summary>
    Private Sub dtpDataIn_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDataIn.ValueChanged
        Call CarregaGrid3()
        Dim PlaCta As New ClnVendas
        With PlaCta
            .Data = dtpDataIn.Text
            .Data2 = dtpDataFi.Text
        End With
        ' wdados is also the print cursor. These loops leave it at dgv.RowCount, and BeginPrint
        ' resets it before any render.
        wdados = 0
        While wdados <= dgv.RowCount - 1
            dgv.Rows(wdados).Cells(12).Value = dgv.Rows(wdados).Cells(3).Value + dgv.Rows(wdados).Cells(4).Value + dgv.Rows(wdados).Cells(5).Value + dgv.Rows(wdados).Cells(6).Value + dgv.Rows(wdados).Cells(7).Value + dgv.Rows(wdados).Cells(8).Value + dgv.Rows(wdados).Cells(9).Value + dgv.Rows(wdados).Cells(10).Value + dgv.Rows(wdados).Cells(11).Value

            If CType(dgv.Rows(wdados).Cells(2).Value, String).ToUpper = "VENDAS" Then
                For w As Integer = 1 To 9
                    Dim drv As SqlClient.SqlDataReader
                    drv = PlaCta.SomaVendasPCta(CStr(w))
                    If drv.Read Then
                        dgv.Rows(wdados).Cells(2 + w).Value = CStr(drv("total"))
                    End If
                    drv.Close()
                Next
            End If
            wdados += 1
        End While
        wdados = 0
        While wdados <= dgv.RowCount - 1
            dgv.Rows(wdados).Cells(12).Value = dgv.Rows(wdados).Cells(3).Value + dgv.Rows(wdados).Cells(4).Value + dgv.Rows(wdados).Cells(5).Value + dgv.Rows(wdados).Cells(6).Value + dgv.Rows(wdados).Cells(7).Value + dgv.Rows(wdados).Cells(8).Value + dgv.Rows(wdados).Cells(9).Value + dgv.Rows(wdados).Cells(10).Value + dgv.Rows(wdados).Cells(11).Value
            wdados += 1
        End While
    End Sub
    ''' <summary>
    ''' Same steps as the start-date handler, so a change to either date leaves dgv recomputed for
    ''' the whole period.
    ''' </summary>
    Private Sub dtpDataFi_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDataFi.ValueChanged
        Call CarregaGrid3()
        Dim PlaCta As New ClnVendas
        With PlaCta
            .Data = dtpDataIn.Text
            .Data2 = dtpDataFi.Text
        End With
        wdados = 0
        While wdados <= dgv.RowCount - 1
            dgv.Rows(wdados).Cells(12).Value = dgv.Rows(wdados).Cells(3).Value + dgv.Rows(wdados).Cells(4).Value + dgv.Rows(wdados).Cells(5).Value + dgv.Rows(wdados).Cells(6).Value + dgv.Rows(wdados).Cells(7).Value + dgv.Rows(wdados).Cells(8).Value + dgv.Rows(wdados).Cells(9).Value + dgv.Rows(wdados).Cells(10).Value + dgv.Rows(wdados).Cells(11).Value
            If CType(dgv.Rows(wdados).Cells(2).Value, String).ToUpper = "VENDAS" Then
                For w As Integer = 1 To 9
                    Dim drv As SqlClient.SqlDataReader
                    drv = PlaCta.SomaVendasPCta(CStr(w))
                    If drv.Read Then
                        dgv.Rows(wdados).Cells(2 + w).Value = CStr(drv("total"))
                    End If
                    drv.Close()
                Next
            End If
            wdados += 1
        End While

        wdados = 0
        While wdados <= dgv.RowCount - 1
            dgv.Rows(wdados).Cells(12).Value = dgv.Rows(wdados).Cells(3).Value + dgv.Rows(wdados).Cells(4).Value + dgv.Rows(wdados).Cells(5).Value + dgv.Rows(wdados).Cells(6).Value + dgv.Rows(wdados).Cells(7).Value + dgv.Rows(wdados).Cells(8).Value + dgv.Rows(wdados).Cells(9).Value + dgv.Rows(wdados).Cells(10).Value + dgv.Rows(wdados).Cells(11).Value
            wdados += 1
        End While
    End Sub

    ''' <summary>
    ''' Loads the clicked account into the editors in read-only mode and restores the idle buttons.
    ''' This drops any insert or edit in progress without saving it.
    ''' </summary>
    Private Sub dgv2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv2.Click
        If dgv2.CurrentRow Is Nothing Then Exit Sub

        txtClassifica.Enabled = False
        txtReferencia.Enabled = False
        cmbCondicao.Enabled = False
        cmbTipo.Enabled = False
        cmbTDoc.Enabled = False
        cmbTImp2.Enabled = False
        btnIncluir.Enabled = True
        btnAlterar.Enabled = True
        btnGravar.Enabled = False

        ' Cell 0 of dgv2 is the sequence used as the key for PesqPlanCta. The fields shown are
        ' taken from the record that comes back, not from the grid cells.
        txtSeq.Text = CStr(dgv2.CurrentRow.Cells(0).Value)
        Dim dr2 As SqlClient.SqlDataReader
        Dim Lst3 As New ClnContas
        dr2 = Lst3.PesqPlanCta(txtSeq.Text)

        If dr2.Read Then
            ' If no record matches, the editors keep their previous contents, while txtSeq shows
            ' the clicked sequence.
            txtSeq.Text = dr2("sequencia")
            txtClassifica.Text = dr2("classificacao")
            txtReferencia.Text = dr2("referencia")
            cmbTDoc.Text = dr2("grupo")
            If CStr(dr2("condicao")) = "C" Then
                cmbCondicao.Text = "Crédito"
            Else
                cmbCondicao.Text = "Débito"
            End If
            If CStr(dr2("tipo")) = "F" Then
                cmbTipo.Text = "Fixo"
            Else
                cmbTipo.Text = "Variavel"
            End If
            If CStr(dr2("Modelo")) = "1" Then
                cmbTImp2.Text = "1..Modelo A"
            ElseIf CStr(dr2("Modelo")) = "2" Then
                cmbTImp2.Text = "2..Modelo B"
            ElseIf CStr(dr2("Modelo")) = "3" Then
                cmbTImp2.Text = "3..Modelo C"
            Else
                cmbTImp2.Text = "4..Modelo A & B"
            End If

        End If
        dr2.Close()

    End Sub

    ''' <summary>
    ''' Discards edits by locking the editors and reloading the record under dgv2's current row.
    ''' Button states and V_TipoGravacao are left as they are.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        txtClassifica.Enabled = False
        txtReferencia.Enabled = False
        cmbCondicao.Enabled = False
        cmbTipo.Enabled = False
        cmbTDoc.Enabled = False
        cmbTImp2.Enabled = False

        ' The Try covers an empty dgv2, where CurrentRow is Nothing.
        Try
            txtSeq.Text = CStr(dgv2.CurrentRow.Cells(0).Value)
            Dim dr2 As SqlClient.SqlDataReader
            Dim Lst3 As New ClnContas
            dr2 = Lst3.PesqPlanCta(txtSeq.Text)

            If dr2.Read Then
                txtSeq.Text = dr2("sequencia")
                txtClassifica.Text = dr2("classificacao")
                txtReferencia.Text = dr2("referencia")
                cmbTDoc.Text = dr2("grupo")
                If CStr(dr2("condicao")) = "C" Then
                    cmbCondicao.Text = "Crédito"
                Else
                    cmbCondicao.Text = "Débito"
                End If
                If CStr(dr2("tipo")) = "F" Then
                    cmbTipo.Text = "Fixo"
                Else
                    cmbTipo.Text = "Variavel"
                End If
                If CStr(dr2("Modelo")) = "1" Then
                    cmbTImp2.Text = "1..Modelo A"
                ElseIf CStr(dr2("Modelo")) = "2" Then
                    cmbTImp2.Text = "2..Modelo B"
                ElseIf CStr(dr2("Modelo")) = "3" Then
                    cmbTImp2.Text = "3..Modelo C"
                Else
                    cmbTImp2.Text = "4..Modelo A & B"
                End If

            End If
            dr2.Close()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Prints the statement for the single unit chosen in cmbEmpresa, in portrait. The resets here
    ''' repeat what m_PrintDocument2_BeginPrint does before each render.
    ''' </summary>
    Private Sub btnImpUni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImpUni.Click

        SomCol4 = CStr(0)

        wdados = 0
        paginaAtual = 1
        Dim ret As Integer
        ret = CStr(MessageBox.Show("Deseja Realmente Imprimir? ", "Plano de Contas (Unidade)", MessageBoxButtons.YesNo))
        If ret = DialogResult.Yes Then
            Me.m_PrintDocument2 = New PrintDocument
            PrintPreviewDialog1.Text = "Vizualizando Impressão"
            m_PrintDocument2.PrinterSettings.DefaultPageSettings.Landscape = False
            PrintPreviewDialog1.Document = m_PrintDocument2
            PageSetupDialog1.Document = m_PrintDocument2
            ' Portrait fits this report, which has one amount column drawn at x 590 and its final
            ' sum at 640.
            PageSetupDialog1.PageSettings.Landscape = False
            PageSetupDialog1.ShowDialog()
            m_PrintDocument2.Print()
        Else
            Me.m_PrintDocument2 = New PrintDocument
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
    ''' Only the cursor, the page number and SomCol4 are reset for this report, since SomCol4 is the
    ''' only sum it prints.
    ''' </summary>
    Private Sub m_PrintDocument2_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles m_PrintDocument2.BeginPrint
        wdados = 0
        paginaAtual = 1
        SomCol4 = CStr(0)
    End Sub

    ''' <summary>
    ''' Same page loop as m_PrintDocument_PrintPage, but for one unit. The amount column is the one
    ''' cmbEmpresa points at, a row qualifies by that unit's amount rather than by the row total,
    ''' and the final line shows only SomCol4.
    ''' </summary>
    Private Sub m_PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument2.PrintPage
        Dim fnt, fnt2, fnt3, fnt4, fnt5 As Font
        Dim count As Integer
        Dim linesPerPage As Single = 0
        Dim topMargin As Single
        Dim bottomMargin As Single
        Dim leftMargin As Single
        Dim rightMargin As Single
        Dim linespos As Single = 0

        Dim lineCount As Integer = 0
        Dim linha As Integer = 0
        Dim Pen As Pen

        leftMargin = e.MarginBounds.Left
        topMargin = e.MarginBounds.Top + 10
        rightMargin = e.MarginBounds.Right
        bottomMargin = e.MarginBounds.Bottom
        Pen = New Pen(Color.Black, 1)
        leftMargin = 40

        Dim fil As String = ""
        Dim wEndereco As String = ""
        Dim wGruAnt As String = ""
        Dim Cnpj As String = ""

        Try

            Dim c As New ClnVendas
            Dim dr0 As SqlClient.SqlDataReader
            dr0 = c.VerifiEmp("")
            If dr0.Read Then
                fil = dr0("razao")
                wEndereco = dr0("endereco")
                Cnpj = dr0("cnpj")
            End If
            dr0.Close()
        Catch ex As Exception
            fil = "Empresa Modelo Sistemas"
            wEndereco = "Fone: 5555-0100"
            Cnpj = "www.empresa-modelo.example"
        End Try

        fnt = New Font("Tahoma", 9, FontStyle.Bold)
        fnt2 = New Font("Tahoma", 15, FontStyle.Bold)
        fnt3 = New Font("Tahoma", 12, FontStyle.Bold)
        fnt4 = New Font("Tahoma", 7)
        fnt5 = New Font("Tahoma", 8)
        count = 10

        linha = 0

        ' The header sits at narrower offsets than in the landscape report, to fit a portrait
        ' page.
        e.Graphics.DrawString("Usuario.:", fnt5, System.Drawing.Brushes.Black, leftMargin + 610, 100, New StringFormat)
        e.Graphics.DrawString(Login.UsernameTextBox.Text, fnt5, System.Drawing.Brushes.Blue, leftMargin + 670, 100, New StringFormat)
        e.Graphics.DrawString(Date.Now, fnt5, System.Drawing.Brushes.Brown, leftMargin + 610, 120, New StringFormat)
        e.Graphics.DrawString(cmbTImp.Text, fnt5, System.Drawing.Brushes.Green, leftMargin + 10, 115, New StringFormat)
        e.Graphics.DrawString(System.Environment.MachineName, fnt5, System.Drawing.Brushes.Brown, leftMargin + 10, 135, New StringFormat)
        e.Graphics.DrawString(dtpDataIn.Text & " a " & dtpDataFi.Text, fnt, System.Drawing.Brushes.Black, leftMargin + 250, 135, New StringFormat)

        e.Graphics.DrawString(Cnpj, fnt3, Brushes.Black, leftMargin + 150, 25, New StringFormat)
        e.Graphics.DrawString(fil, fnt, Brushes.Black, leftMargin + 150, 50, New StringFormat)
        e.Graphics.DrawString(wEndereco, fnt, Brushes.Black, leftMargin + 150, 75, New StringFormat)
        ' Both the title and the amount column caption carry the picked unit's name.
        e.Graphics.DrawString("Demonst. do Plano de Contas (" & cmbEmpresa.Text.ToLower & ")", fnt3, Brushes.Brown, leftMargin + 150, 100, New StringFormat)
        e.Graphics.DrawLine(Pen, leftMargin, 160, rightMargin, 160)

        e.Graphics.DrawString("Ref.", fnt, Brushes.Black, leftMargin + 10, 170, New StringFormat)
        e.Graphics.DrawString(dgv.Columns(1).HeaderText, fnt, Brushes.Black, leftMargin + 60, 170, New StringFormat)
        e.Graphics.DrawString(dgv.Columns(2).HeaderText, fnt, Brushes.Black, leftMargin + 190, 170, New StringFormat)
        e.Graphics.DrawString(cmbEmpresa.Text, fnt, Brushes.Black, leftMargin + 560, 170, New StringFormat)

        linesPerPage = e.MarginBounds.Height / fnt5.GetHeight(e.Graphics) - 10
        count += 1
        '********************************************************
        Do While count < linesPerPage AndAlso wdados <= dgv.RowCount - 1
            linha += 1
            Dim wRef As String = CStr(dgv.Rows(wdados).Cells(0).Value)
            Dim wGru As String = CStr(dgv.Rows(wdados).Cells(1).Value)
            Dim wCla As String = CStr(dgv.Rows(wdados).Cells(2).Value)
            ' The unit column is chosen by position: cmbEmpresa index 0 reads cell 3 and index 2
            ' reads cell 5. The combo's order must therefore follow dgv's unit columns.
            Dim wFil1 As String = CStr(dgv.Rows(wdados).Cells(3 + cmbEmpresa.SelectedIndex).Value)
            Dim wTot As String = CStr(dgv.Rows(wdados).Cells(12).Value)
            Dim wTpm As String = CStr(dgv.Rows(wdados).Cells(14).Value)

            If cmbTImp.Text.Substring(0, 1) = "3" Then
                ' Same model filter as the full report, but it tests the unit's amount. With type
                ' 3, only model-3 rows whose amount is above zero print.
                If wFil1 > 0 And wTpm = "3" Then
                    If CStr(dgv.Rows(wdados).Cells(13).Value) = "D" Then
                        SomCol4 = SomCol4 - dgv.Rows(wdados).Cells(3 + cmbEmpresa.SelectedIndex).Value
                    Else
                        SomCol4 = SomCol4 + dgv.Rows(wdados).Cells(3 + cmbEmpresa.SelectedIndex).Value
                    End If
                    linespos = topMargin + (count * fnt5.GetHeight(e.Graphics))

                    If wGruAnt.ToLower <> wGru.ToLower Then
                        e.Graphics.DrawString(wGru.ToLower, fnt4, Brushes.Black, leftMargin + 50, linespos, New StringFormat)

                        wGruAnt = wGru
                    End If
                    e.Graphics.DrawString(wRef.ToLower, fnt4, Brushes.Black, leftMargin + 10, linespos, New StringFormat)
                    e.Graphics.DrawString(wCla.ToLower, fnt4, Brushes.Black, leftMargin + 180, linespos, New StringFormat)

                    If wFil1 > 0 Then
                        e.Graphics.DrawString(Format(CDbl(wFil1), "c2"), fnt4, Brushes.Black, leftMargin + 550, linespos, New StringFormat)
                    End If

                    count += 1

                    linespos += 20
                    e.Graphics.DrawLine(Pen, leftMargin, linespos, rightMargin, linespos)
                    count += 1
                End If
            Else
                If wTpm = cmbTImp.Text.Substring(0, 1) Or wTpm = "4" Then
                    If wFil1 > 0 Then

                        If CStr(dgv.Rows(wdados).Cells(13).Value) = "D" Then
                            SomCol4 = SomCol4 - dgv.Rows(wdados).Cells(3 + cmbEmpresa.SelectedIndex).Value
                            ' SomCol13 gathers the row totals here too, with the same sign rule as
                            ' SomCol4.
                            SomCol13 = SomCol13 - dgv.Rows(wdados).Cells(12).Value
                        Else
                            SomCol4 = SomCol4 + dgv.Rows(wdados).Cells(3 + cmbEmpresa.SelectedIndex).Value
                            SomCol13 = SomCol13 + dgv.Rows(wdados).Cells(12).Value
                        End If
                        linespos = topMargin + (count * fnt5.GetHeight(e.Graphics))
                        If wGruAnt.ToLower <> wGru.ToLower Then
                            e.Graphics.DrawString(wGru.ToLower, fnt4, Brushes.Black, leftMargin + 50, linespos, New StringFormat)
                            wGruAnt = wGru
                        End If
                        e.Graphics.DrawString(wRef.ToLower, fnt4, Brushes.Black, leftMargin + 10, linespos, New StringFormat)
                        e.Graphics.DrawString(wCla.ToLower, fnt4, Brushes.Black, leftMargin + 180, linespos, New StringFormat)

                        If wFil1 > 0 Then
                            e.Graphics.DrawString(Format(CDbl(wFil1), "c2"), fnt4, Brushes.Black, leftMargin + 550, linespos, New StringFormat)
                        End If

                        count += 1

                        linespos += 20
                        e.Graphics.DrawLine(Pen, leftMargin, linespos, rightMargin, linespos)
                        count += 1
                    End If
                End If
            End If
            wdados += 1
        Loop

        ' As in the full report, a page with no drawn rows gets its totals line placed from count.
        If linespos <= 170 Then
            count += 3
            linespos += 40
            linespos = topMargin + (count * fnt5.GetHeight(e.Graphics))
        End If
        If wdados > dgv.RowCount - 1 Then
            linespos = linespos + 10
            e.Graphics.DrawString("Resultado Final --> ", fnt4, Brushes.Black, leftMargin + 10, linespos, New StringFormat)
            ' The unit's final sum is drawn in the bold 9pt font, a little right of the row
            ' amounts.
            e.Graphics.DrawString(Format(CDbl(SomCol4), "c2"), fnt, Brushes.Black, leftMargin + 600, linespos, New StringFormat)

        End If
        linespos += 20
        e.Graphics.DrawLine(Pen, leftMargin, linespos, rightMargin, linespos)

        e.Graphics.DrawLine(Pen, rightMargin, 160, rightMargin, linespos)
        e.Graphics.DrawLine(Pen, leftMargin, 160, leftMargin, linespos)

        linespos += 20
        count += 1
        e.Graphics.DrawLine(Pen, leftMargin, bottomMargin, rightMargin, bottomMargin)
        e.Graphics.DrawString("Empresa Modelo Sistemas - suporte@empresa-modelo.example", fnt4, Brushes.Black, leftMargin, bottomMargin, New StringFormat)
        count += fnt5.GetHeight(e.Graphics)
        count += 1
        e.Graphics.DrawString("Pg : " & CStr(paginaAtual), fnt4, System.Drawing.Brushes.Black, rightMargin - 50, bottomMargin, New StringFormat)
        paginaAtual += 1
        ' Same paging rule as the full report: pages continue while rows remain after wdados.
        If wdados >= dgv.RowCount Then
            e.HasMorePages = False
            Exit Sub
        Else
            e.HasMorePages = True
        End If
    End Sub
End Class
