' Lets a user look up a product, view its details, photo and sizes, and print price labels for the
' quantities entered per size. Pressing Enter in the reference box runs the product, size-range
' and supplier lookups, fills the size labels and loads the grid through CarregaGrid. Printing
' then walks every grid row and each of its ten quantity cells. The size text for each label comes
' from the size labels filled by the last search. Each label job is built as one text command
' stream, written to Texto.txt under Login.wLocalImp, and then sent to the selected port. Two
' handlers keep a running total of all grid quantities in lblTot.
Imports System.Data.SqlClient
Imports System.IO

Public Class Etiquetas
    ''' <summary>
    ''' Row cursor shared by the total handlers and the print loop; each of them resets it to 0
    ''' before walking the grid, so none can rely on its value from an earlier call.
    ''' </summary>
    Dim wDados As Integer = 0
    ''' <summary>
    ''' wFornec is set from the product row during a search and is then read by the supplier lookup;
    ''' it is not cleared between searches.
    ''' </summary>
    Dim wRefer As String = "", wFornec As String = ""
    ''' <summary>
    ''' Fills the grid from the same search mode as the product lookup, then sets widths, currency
    ''' formats and alignments. Any exception, such as a column name the result lacks, ends the
    ''' formatting at that point with no message, and the grid keeps whatever data source was
    ''' already assigned.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim objGrd As New ClnProduto
            ' The combo text picks the query: "Referencia" uses ListaEtiqueta and any other choice
            ' uses ListaEtiqueta2, the same split the Enter search makes between PesqRef and
            ' Pesqui.
            If cmbPesquisa.Text = "Referencia" Then
                dgv.DataSource = objGrd.ListaEtiqueta(Trim(txtReferencia.Text)).Tables(0)
            Else
                dgv.DataSource = objGrd.ListaEtiqueta2(Trim(txtReferencia.Text)).Tables(0)
            End If
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

            ' Columns are looked up by name here, so these lines depend on the result set using
            ' exactly these column names.
            dgv.Columns("CodBarras").Width = 70
            dgv.Columns("Referencia").Width = 60
            dgv.Columns("Digcor").Width = 30
            dgv.Columns("Descricao").Width = 90
            dgv.Columns("qtd01").Width = 40
            dgv.Columns("qtd02").Width = 40
            dgv.Columns("qtd03").Width = 40
            dgv.Columns("qtd04").Width = 40
            dgv.Columns("qtd05").Width = 40
            dgv.Columns("qtd06").Width = 40
            dgv.Columns("qtd07").Width = 40
            dgv.Columns("qtd08").Width = 40
            dgv.Columns("qtd09").Width = 40
            dgv.Columns("qtd10").Width = 40

            ' "C2" shows the value as currency with two decimals in the current culture, for
            ' example 59.9 as a two-decimal amount with the local currency sign.
            dgv.Columns("venda").DefaultCellStyle.Format = "C2"
            dgv.Columns("venda").Width = 80
            dgv.Columns("Venda2").DefaultCellStyle.Format = "C2"
            dgv.Columns("Venda2").Width = 80
            dgv.Columns("Venda3").DefaultCellStyle.Format = "C2"
            dgv.Columns("Venda3").Width = 80

            ' Alignment is set by position rather than by name: positions 0, 1 and 4 to 13 are
            ' bottom-centred, and 14, 17 and 18 are bottom-right. These are the same positions the
            ' print and total code read, so a change in the query's column order moves all of them
            ' together.
            Dim columnCenter As DataGridViewColumn = dgv.Columns.Item(0)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            columnCenter = Nothing
            columnCenter = dgv.Columns.Item(1)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            columnCenter = Nothing
            columnCenter = dgv.Columns.Item(4)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            columnCenter = Nothing
            columnCenter = dgv.Columns.Item(5)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            columnCenter = Nothing
            columnCenter = dgv.Columns.Item(6)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            columnCenter = Nothing
            columnCenter = dgv.Columns.Item(7)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            columnCenter = Nothing
            columnCenter = dgv.Columns.Item(8)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            columnCenter = Nothing
            columnCenter = dgv.Columns.Item(9)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            columnCenter = Nothing
            columnCenter = dgv.Columns.Item(10)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            columnCenter = Nothing
            columnCenter = dgv.Columns.Item(11)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            columnCenter = Nothing
            columnCenter = dgv.Columns.Item(12)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            columnCenter = Nothing
            columnCenter = dgv.Columns.Item(13)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            columnCenter = Nothing
            columnCenter = dgv.Columns.Item(14)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            columnCenter = Nothing
            columnCenter = dgv.Columns.Item(17)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            columnCenter = Nothing
            columnCenter = dgv.Columns.Item(18)
            columnCenter.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            columnCenter = Nothing

        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs only on Enter, and marks the key as handled. It clears the description and size labels,
    ''' then loads the product, its size range, its supplier name and its photo, and finally reloads
    ''' the grid.
    ''' </summary>
    Private Sub txtReferencia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReferencia.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            Dim objETI As New ClnProduto
            Dim wGrade, wRef As String
            wGrade = ""
            ' Description and the ten size labels are cleared so a search that finds nothing does
            ' not leave the previous product's sizes behind; lblPreco is not cleared here and
            ' keeps its last value in that case.
            lblDescricao.Text = ""
            lblGra01.Text = ""
            lblGra02.Text = ""
            lblGra03.Text = ""
            lblGra04.Text = ""
            lblGra05.Text = ""
            lblGra06.Text = ""
            lblGra07.Text = ""
            lblGra08.Text = ""
            lblGra09.Text = ""
            lblGra10.Text = ""
            ' Shows the text exactly as typed, while the queries below receive it trimmed.
            lblRef.Text = txtReferencia.Text
            Dim DrREf As SqlDataReader
            Dim wFoto As Object = Nothing
            ' Same mode split as CarregaGrid: "Referencia" searches with PesqRef, and any other
            ' combo text uses Pesqui.
            If cmbPesquisa.Text = "Referencia" Then
                DrREf = objETI.PesqRef(Trim(txtReferencia.Text))
            Else
                DrREf = objETI.Pesqui(Trim(txtReferencia.Text))
            End If
            ' Only the first returned row is used. With no row, wGrade stays empty, wFoto stays
            ' Nothing and wFornec keeps the supplier of the previous search.
            If DrREf.Read Then
                lblDescricao.Text = DrREf("descricao")
                ' The price is turned to text and then formatted as currency with two decimals.
                lblPreco.Text = FormatCurrency(CStr(DrREf("venda")), 2)
                wGrade = DrREf("grade")
                wFornec = DrREf("fornecedor")
                wFoto = DrREf("FotoProduto")
            End If
            ' The size range code read from the product selects the row whose Tam01 to Tam10
            ' values become the ten size labels. Those labels are what the print loop later uses
            ' as the size text for quantity columns 1 to 10.
            DrREf = objETI.PesqGra(Trim(wGrade))

            If DrREf.Read Then
                lblGra01.Text = DrREf("Tam01")
                lblGra02.Text = DrREf("Tam02")
                lblGra03.Text = DrREf("Tam03")
                lblGra04.Text = DrREf("Tam04")
                lblGra05.Text = DrREf("Tam05")
                lblGra06.Text = DrREf("Tam06")
                lblGra07.Text = DrREf("Tam07")
                lblGra08.Text = DrREf("Tam08")
                lblGra09.Text = DrREf("Tam09")
                lblGra10.Text = DrREf("Tam10")
            End If


            '**** le Nome Fornecedor ***
            Dim objFor As New clnFornecedor
            Dim DrFor1 As SqlDataReader
            ' Looks up the supplier from the field set above, so the product lookup must run
            ' first. Only the display name is shown.
            DrFor1 = objFor.PesquisaFornec(Me.wFornec)
            If DrFor1.Read Then
                lblFornec.Text = DrFor1("nomefantasia")
            End If
            ' The photo is the one read with the product. A null value or bytes that are not an
            ' image end in the placeholder icon.
            Try
                Dim data As Byte() = CType(wFoto, Byte())
                Dim ms As New MemoryStream(data)
                picFoto.Image = Image.FromStream(ms)
            Catch ex As Exception
                picFoto.Image = My.Resources.icon_perguntas
            End Try
            ' The grid is loaded last, after the size labels are filled. Printing reads both, so
            ' printing expects this search to have run for the product now shown in the grid.
            CarregaGrid()
            txtReferencia.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the grand total on any key press that reaches the form. Each row adds the values
    ''' at positions 4 to 13. For example, rows with 2 and 3 in two cells and a row with 1 give 6.
    ''' </summary>
    Private Sub Etiquetas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        wDados = 0
        lblTot.Text = 0
        ' Not wDados > RowCount - 1 is the same as wDados < RowCount, so every row is visited, and
        ' with an empty grid the body never runs.
        While Not wDados > dgv.RowCount - 1
            ' The label text is used as the running sum, so the total depends on Visual Basic
            ' converting the text and the cell values to numbers when they are added.
            lblTot.Text = lblTot.Text + dgv.Rows(wDados).Cells(4).Value + dgv.Rows(wDados).Cells(5).Value + dgv.Rows(wDados).Cells(6).Value + dgv.Rows(wDados).Cells(7).Value + dgv.Rows(wDados).Cells(8).Value + dgv.Rows(wDados).Cells(9).Value + dgv.Rows(wDados).Cells(10).Value + dgv.Rows(wDados).Cells(11).Value + dgv.Rows(wDados).Cells(12).Value + dgv.Rows(wDados).Cells(13).Value
            wDados += 1
        End While
        Exit Sub
    End Sub
    ''' <summary>
    ''' Sets the defaults used by printing: first price option, zero total, the two default footer
    ''' lines, an empty third line, and the first entry of the search, port and model lists.
    ''' </summary>
    Private Sub Etiquetas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RBPreco1.Checked = True
        lblTot.Text = 0
        txtTexto.Text = "Manter Etiqueta p/troca"
        TextBox1.Text = "Prazo maximo 30 dias"
        TextBox2.Text = ""
        ' The shop-name box is shown only when Login.wLinha1 is "02", but its text is filled from
        ' Login.wEmpreNome in every case and is always printed.
        If Login.wLinha1 = "02" Then txtEtiqueta.Visible = True
        cmbPesquisa.SelectedIndex = 0
        txtReferencia.Focus()
        cmbPorta.SelectedIndex = 0
        cmbModeloEtiq.SelectedIndex = 0

        txtEtiqueta.Text = Login.wEmpreNome
    End Sub
    ''' <summary>
    ''' After a Yes answer, each grid row is checked at its ten quantity cells. Every cell above
    ''' zero produces one separate print job whose label count is that quantity. A row with
    ''' quantities in three sizes therefore sends three jobs.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        ' MessageBox.Show returns a DialogResult, and DialogResult.Yes has the same value as
        ' vbYes, which makes the integer comparison work.
        Dim wConf As Integer = MessageBox.Show("Confirma Impressão de Etiquetas? ", "Emissão de Etiquetas", MessageBoxButtons.YesNo)
        If wConf = vbYes Then
            Dim wBar1, wBar2, wNumGra, wEti As String
            Dim X As Integer
            Dim Varia, wQtd As String
            wDados = 0
            ' Math.Max keeps the maximum from becoming -1 when the grid is empty, and in that case
            ' the loop below does not run at all.
            ProgressBar1.Maximum = Math.Max(dgv.RowCount - 1, 0)
            While Not wDados > dgv.RowCount - 1
                ProgressBar1.Value = wDados
                X = 0

                ' X runs from 0 to 9 and selects quantity position 4 + X, so positions 4 to 13 map
                ' to size labels 1 to 10.
                While X < 10
                    ' The value at position 15 feeds three texts. wBar1 is its first 22 characters
                    ' and is printed by the first three models. wEti and wBar2 are two pieces of
                    ' it that only the last model prints.
                    wBar1 = dgv.Rows(wDados).Cells(15).Value
                    wEti = ""
                    wBar2 = ""
                    If wBar1.Length > 22 Then
                        wBar1 = wBar1.Substring(0, 22)
                    End If
                    ' Values longer than 24 characters are split: wEti takes indices 0 to 22. A
                    ' value of exactly 24 characters goes to the else branch and is kept whole in
                    ' wEti.
                    If CStr(dgv.Rows(wDados).Cells(15).Value).Length > 24 Then
                        wEti = CStr(dgv.Rows(wDados).Cells(15).Value).Substring(0, 23)
                        ' At 48 or more characters, wBar2 is the 24 characters from index 23.
                        ' Below that, it takes Length - 24 characters from index 23. For example,
                        ' a 30-character value gives 6 characters, indices 23 to 28.
                        If CStr(dgv.Rows(wDados).Cells(15).Value).Length >= 48 Then
                            wBar2 = CStr(dgv.Rows(wDados).Cells(15).Value).Substring(23, 24)
                        Else
                            wBar2 = CStr(dgv.Rows(wDados).Cells(15).Value).Substring(23, CStr(dgv.Rows(wDados).Cells(15).Value).Length - 24)
                        End If
                    Else
                        wEti = dgv.Rows(wDados).Cells(15).Value
                    End If
                    Varia = ""
                    wNumGra = ""
                    Dim wEtiq As Integer = 4
                    ' Zero or negative quantities are skipped, so those sizes produce no job.
                    If CDbl(dgv.Rows(wDados).Cells(wEtiq + X).Value) > 0 Then
                        wQtd = dgv.Rows(wDados).Cells(wEtiq + X).Value
                        ' X picks both the size text and the two-digit size number. For example, X
                        ' = 2 gives the text of lblGra03 and the number "03".
                        If X = 0 Then
                            Varia = Me.lblGra01.Text
                            wNumGra = "01"
                        ElseIf X = 1 Then
                            Varia = Me.lblGra02.Text
                            wNumGra = "02"
                        ElseIf X = 2 Then
                            Varia = Me.lblGra03.Text
                            wNumGra = "03"
                        ElseIf X = 3 Then
                            Varia = Me.lblGra04.Text
                            wNumGra = "04"
                        ElseIf X = 4 Then
                            Varia = Me.lblGra05.Text
                            wNumGra = "05"
                        ElseIf X = 5 Then
                            Varia = Me.lblGra06.Text
                            wNumGra = "06"
                        ElseIf X = 6 Then
                            Varia = Me.lblGra07.Text
                            wNumGra = "07"
                        ElseIf X = 7 Then
                            Varia = Me.lblGra08.Text
                            wNumGra = "08"
                        ElseIf X = 8 Then
                            Varia = Me.lblGra09.Text
                            wNumGra = "09"
                        ElseIf X = 9 Then
                            Varia = Me.lblGra10.Text
                            wNumGra = "10"
                        End If
                        ' Shows the code, the description text at position 3 and the quantity
                        ' being printed, and refreshes each label so the values appear while the
                        ' loop still holds the UI thread.
                        Label1.Text = Trim(dgv.Rows(wDados).Cells(0).Value)
                        Label2.Text = Trim(dgv.Rows(wDados).Cells(3).Value)
                        Label3.Text = wQtd
                        Label1.Refresh()
                        Label2.Refresh()
                        Label3.Refresh()
                        '*********************************************************************
                        Dim objEtq As New SaveFileDialog
                        Dim DesEti As String = ""
                        ' Opening the writer creates or overwrites Texto.txt, so each job replaces
                        ' the previous one. Every model branch closes it before the file is sent
                        ' on.
                        Dim streamW As New StreamWriter(Login.wLocalImp & "\Texto.txt")

                        '*******************  1 etiqueta  **************************************
                        If cmbModeloEtiq.Text = "Padrão 1 Etiqueta" Then
                            ' Every command line starts with Chr(2), the ASCII STX control
                            ' character, and ends with CR LF. The opening commands are the same in
                            ' the first two models.
                            DesEti = DesEti & Chr(2) & "O0220" & vbCrLf
                            DesEti = DesEti & Chr(2) & "O0220" & vbCrLf
                            DesEti = DesEti & Chr(2) & "f260" & vbCrLf
                            DesEti = DesEti & Chr(2) & "L" & vbCrLf
                            DesEti = DesEti & Chr(2) & "C0000" & vbCrLf
                            DesEti = DesEti & Chr(2) & "H10" & vbCrLf
                            DesEti = DesEti & Chr(2) & "D11" & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1005" & "0155" & "0010" & Trim(txtEtiqueta.Text) & vbCrLf
                            ' The code printed on the label joins, with no separators, the trimmed
                            ' value at position 0, the size number and the trimmed value at
                            ' position 2. Different sizes of one item therefore get different
                            ' codes.
                            DesEti = DesEti & Chr(2) & "1d74" & "0350" & "0119" & "0005" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0110" & "0055" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & " { " & Login.wEmpNumer & " }" & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1003" & "0090" & "0010" & Trim(dgv.Rows(wDados).Cells(3).Value) & vbCrLf
                            ' When CheckBox2 is ticked, the size line is left out; the text at
                            ' position 3 on the line above is still printed.
                            If Not CheckBox2.Checked = True Then
                                DesEti = DesEti & Chr(2) & "191" & "1003" & "0090" & "0110" & "TAM: " & Varia & vbCrLf
                            End If
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0080" & "0010" & "" & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0080" & "0010" & Trim(dgv.Rows(wDados).Cells(16).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0080" & "0115" & Trim(dgv.Rows(wDados).Cells(1).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0070" & "0010" & wBar1 & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0060" & "0010" & txtTexto.Text & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0050" & "0010" & TextBox1.Text & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0040" & "0010" & TextBox2.Text & vbCrLf

                            ' The price comes from position 14 for the first option, 17 for the
                            ' second and 18 otherwise. It is formatted with two decimals. All four
                            ' models use this same choice.
                            If RBPreco1.Checked = True Then
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0010" & "0060" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(14).Value), 2) & vbCrLf
                            ElseIf RBPreco2.Checked = True Then
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0010" & "0060" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(17).Value), 2) & vbCrLf
                            Else
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0010" & "0060" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(18).Value), 2) & vbCrLf
                            End If

                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0015" & "0140" & "Loja Modelo" & vbCrLf
                            ' The label count is zero-padded to four digits after "Q". For
                            ' example, "7" becomes Q0007, "12" becomes Q0012 and "150" becomes
                            ' Q0150.
                            If wQtd.Length = 1 Then
                                DesEti = DesEti & Chr(2) & "Q000" & wQtd & vbCrLf
                            ElseIf wQtd.Length = 2 Then
                                DesEti = DesEti & Chr(2) & "Q00" & wQtd & vbCrLf
                            Else
                                DesEti = DesEti & Chr(2) & "Q0" & wQtd & vbCrLf
                            End If
                            DesEti = DesEti & Chr(2) & "E" & vbCrLf
                            ' The whole command text is written in one call, and the writer is
                            ' closed before the file is checked and sent below.
                            streamW.Write(DesEti)
                            streamW.Close()
                            '*******************  2 etiqueta  **************************************
                        ElseIf cmbModeloEtiq.Text = "Modelo 2 Dupla" Then
                            DesEti = DesEti & Chr(2) & "O0220" & vbCrLf
                            DesEti = DesEti & Chr(2) & "O0220" & vbCrLf
                            DesEti = DesEti & Chr(2) & "f260" & vbCrLf
                            DesEti = DesEti & Chr(2) & "L" & vbCrLf
                            DesEti = DesEti & Chr(2) & "C0000" & vbCrLf
                            DesEti = DesEti & Chr(2) & "H10" & vbCrLf
                            DesEti = DesEti & Chr(2) & "D11" & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1005" & "0155" & "0030" & Trim(txtEtiqueta.Text.ToUpper) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1005" & "0155" & "0190" & Trim(txtEtiqueta.Text.ToUpper) & vbCrLf
                            DesEti = DesEti & Chr(2) & "1d53" & "0350" & "0119" & "0005" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "1d53" & "0350" & "0119" & "0170" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0110" & "0055" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0110" & "0215" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            ' In this model, CheckBox2 suppresses both the text from position 3
                            ' and the size line on both labels.
                            If Not CheckBox2.Checked = True Then
                                DesEti = DesEti & Chr(2) & "191" & "1003" & "0090" & "0010" & Trim(dgv.Rows(wDados).Cells(3).Value) & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "1003" & "0090" & "0090" & "TAM: " & Varia & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "1003" & "0090" & "0170" & Trim(dgv.Rows(wDados).Cells(3).Value) & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "1003" & "0090" & "0250" & "TAM: " & Varia & vbCrLf
                            End If
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0080" & "0010" & "" & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0080" & "0010" & Trim(dgv.Rows(wDados).Cells(16).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0080" & "0170" & Trim(dgv.Rows(wDados).Cells(16).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0080" & "0100" & Trim(dgv.Rows(wDados).Cells(1).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0080" & "0260" & Trim(dgv.Rows(wDados).Cells(1).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0070" & "0010" & wBar1 & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0070" & "0170" & wBar1 & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0060" & "0010" & txtTexto.Text & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0060" & "0170" & txtTexto.Text & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0050" & "0040" & TextBox1.Text & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0050" & "0200" & TextBox1.Text & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0040" & "0030" & TextBox2.Text & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0040" & "0190" & TextBox2.Text & vbCrLf

                            If RBPreco1.Checked = True Then
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0000" & "0040" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(14).Value), 2) & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0000" & "0190" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(14).Value), 2) & vbCrLf
                            ElseIf RBPreco2.Checked = True Then
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0000" & "0040" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(17).Value), 2) & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0000" & "0190" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(17).Value), 2) & vbCrLf
                            Else
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0000" & "0040" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(18).Value), 2) & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0000" & "0190" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(18).Value), 2) & vbCrLf
                            End If
                            ' Login.wEmpNumer is printed as its own footer line on each label
                            ' here, where the first model instead puts it inside braces after the
                            ' code line.
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0005" & "0010" & Login.wEmpNumer & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0005" & "0170" & Login.wEmpNumer & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0005" & "0100" & "Loja Modelo" & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0005" & "0260" & "Loja Modelo" & vbCrLf


                            If wQtd.Length = 1 Then
                                DesEti = DesEti & Chr(2) & "Q000" & wQtd & vbCrLf
                            ElseIf wQtd.Length = 2 Then
                                DesEti = DesEti & Chr(2) & "Q00" & wQtd & vbCrLf
                            Else
                                DesEti = DesEti & Chr(2) & "Q0" & wQtd & vbCrLf
                            End If
                            DesEti = DesEti & Chr(2) & "E" & vbCrLf
                            streamW.Write(DesEti)
                            streamW.Close()
                        ElseIf cmbModeloEtiq.Text = "Modelo 3 Triplo" Then
                            '*******************  3 etiqueta  **************************************
                            DesEti = DesEti & Chr(2) & "O0250" & vbCrLf
                            ' Three labels across: uses different opening values from the first
                            ' two models and repeats each field three times.
                            DesEti = DesEti & Chr(2) & "O0250" & vbCrLf
                            DesEti = DesEti & Chr(2) & "f360" & vbCrLf
                            DesEti = DesEti & Chr(2) & "L" & vbCrLf
                            DesEti = DesEti & Chr(2) & "C0000" & vbCrLf
                            DesEti = DesEti & Chr(2) & "H15" & vbCrLf
                            DesEti = DesEti & Chr(2) & "D11" & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1002" & "0175" & "0010" & Trim(txtEtiqueta.Text.ToUpper) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1002" & "0175" & "0150" & Trim(txtEtiqueta.Text.ToUpper) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1002" & "0175" & "0290" & Trim(txtEtiqueta.Text.ToUpper) & vbCrLf
                            DesEti = DesEti & Chr(2) & "1d42" & "0350" & "0139" & "0015" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "1d42" & "0350" & "0139" & "0155" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "1d42" & "0350" & "0139" & "0295" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0120" & "0025" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0120" & "0165" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0120" & "0305" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0100" & "0005" & Trim(dgv.Rows(wDados).Cells(16).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0100" & "0145" & Trim(dgv.Rows(wDados).Cells(16).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0100" & "0285" & Trim(dgv.Rows(wDados).Cells(16).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0090" & "0005" & "Ref." & Trim(dgv.Rows(wDados).Cells(1).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0090" & "0145" & "Ref." & Trim(dgv.Rows(wDados).Cells(1).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0090" & "0285" & "Ref." & Trim(dgv.Rows(wDados).Cells(1).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0080" & "0005" & wBar1 & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0080" & "0145" & wBar1 & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0080" & "0285" & wBar1 & vbCrLf
                            ' This model prints fixed texts here and does not use txtTexto or
                            ' TextBox1, so editing those boxes has no effect on its labels.
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0060" & "0020" & "Etiqueta p/troca." & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0060" & "0160" & "Etiqueta p/troca." & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0060" & "0300" & "Etiqueta p/troca." & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0050" & "0020" & "Prazo maximo 7 dias" & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0050" & "0160" & "Prazo maximo 7 dias" & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0050" & "0300" & "Prazo maximo 7 dias" & vbCrLf
                            If RBPreco1.Checked = True Then
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0010" & "0035" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(14).Value), 2) & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0010" & "0165" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(14).Value), 2) & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0010" & "0295" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(14).Value), 2) & vbCrLf
                            ElseIf RBPreco2.Checked = True Then
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0010" & "0035" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(17).Value), 2) & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0010" & "0165" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(17).Value), 2) & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0010" & "0295" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(17).Value), 2) & vbCrLf
                            Else
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0010" & "0035" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(18).Value), 2) & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0010" & "0165" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(18).Value), 2) & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "2003" & "0010" & "0295" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(18).Value), 2) & vbCrLf
                            End If
                            ' The short store text "LM" is used here, where the first two models
                            ' print "Loja Modelo".
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0005" & "0100" & "LM" & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0005" & "0240" & "LM" & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0005" & "0380" & "LM" & vbCrLf

                            If wQtd.Length = 1 Then
                                DesEti = DesEti & Chr(2) & "Q000" & wQtd & vbCrLf
                            ElseIf wQtd.Length = 2 Then
                                DesEti = DesEti & Chr(2) & "Q00" & wQtd & vbCrLf
                            Else
                                DesEti = DesEti & Chr(2) & "Q0" & wQtd & vbCrLf
                            End If
                            DesEti = DesEti & Chr(2) & "E" & vbCrLf
                            streamW.Write(DesEti)
                            streamW.Close()
                        Else
                            ' Fallback layout for any other model text: two labels across. It
                            ' prints wEti and wBar2 instead of wBar1, and the size and the text
                            ' from position 3 together on one line. The size is always printed
                            ' here; CheckBox2 has no effect.
                            DesEti = DesEti & Chr(2) & "O0250" & vbCrLf
                            DesEti = DesEti & Chr(2) & "O0250" & vbCrLf
                            DesEti = DesEti & Chr(2) & "f360" & vbCrLf
                            DesEti = DesEti & Chr(2) & "L" & vbCrLf
                            DesEti = DesEti & Chr(2) & "C0000" & vbCrLf
                            DesEti = DesEti & Chr(2) & "H15" & vbCrLf
                            DesEti = DesEti & Chr(2) & "D11" & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1002" & "0190" & "0050" & Trim(txtEtiqueta.Text.ToUpper) & vbCrLf
                            DesEti = DesEti & Chr(2) & Chr(2) & "191" & "1002" & "0190" & "0220" & Trim(txtEtiqueta.Text.ToUpper) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0165" & "0020" & wEti & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0165" & "0190" & wEti & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0155" & "0020" & wBar2 & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0155" & "0190" & wBar2 & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0135" & "0020" & "Tam." & Varia & " Cor: " & Trim(dgv.Rows(wDados).Cells(3).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0135" & "0190" & "Tam." & Varia & " Cor: " & Trim(dgv.Rows(wDados).Cells(3).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0125" & "0020" & txtTexto.Text & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "1001" & "0125" & "0190" & txtTexto.Text & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0115" & "0020" & TextBox1.Text & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0115" & "0190" & TextBox1.Text & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0105" & "0020" & TextBox2.Text & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0105" & "0190" & TextBox2.Text & vbCrLf
                            ' The joined code is printed at three levels per label: at two of them
                            ' with the "1d32" prefix, and at a third in the middle as a plain text
                            ' field.
                            DesEti = DesEti & Chr(2) & "1d32" & "0200" & "0065" & "0040" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "1d32" & "0200" & "0065" & "0210" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0055" & "0050" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "191" & "0001" & "0055" & "0220" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "1d32" & "0200" & "0020" & "0040" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf
                            DesEti = DesEti & Chr(2) & "1d32" & "0200" & "0020" & "0210" & Trim(dgv.Rows(wDados).Cells(0).Value) & wNumGra & Trim(dgv.Rows(wDados).Cells(2).Value) & vbCrLf

                            '*******************  4 etiqueta  **************************************

                            If RBPreco1.Checked = True Then
                                DesEti = DesEti & Chr(2) & "191" & "1002" & "0005" & "0040" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(14).Value), 2) & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "1002" & "0005" & "0210" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(14).Value), 2) & vbCrLf
                            ElseIf RBPreco2.Checked = True Then
                                DesEti = DesEti & Chr(2) & "191" & "1002" & "0005" & "0040" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(17).Value), 2) & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "1002" & "0005" & "0210" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(17).Value), 2) & vbCrLf
                            Else
                                DesEti = DesEti & Chr(2) & "191" & "1002" & "0005" & "0040" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(18).Value), 2) & vbCrLf
                                DesEti = DesEti & Chr(2) & "191" & "1002" & "0005" & "0210" & FormatCurrency(CStr(dgv.Rows(wDados).Cells(18).Value), 2) & vbCrLf
                            End If
                            If wQtd.Length = 1 Then
                                DesEti = DesEti & Chr(2) & "Q000" & wQtd & vbCrLf
                            ElseIf wQtd.Length = 2 Then
                                DesEti = DesEti & Chr(2) & "Q00" & wQtd & vbCrLf
                            Else
                                DesEti = DesEti & Chr(2) & "Q0" & wQtd & vbCrLf
                            End If
                            DesEti = DesEti & Chr(2) & "E" & vbCrLf
                            streamW.Write(DesEti)
                            streamW.Close()
                        End If
                        ' Sending happens only if the file exists.
                        If System.IO.File.Exists(Login.wLocalImp & "\Texto.txt") Then
                            ' PRN hands the job to impre.bat, found from the working directory.
                            ' Shell waits for it to finish. Every other choice copies the
                            ' file to the path named by the port text, such as "LPT1".
                            If cmbPorta.Text = "PRN" Then
                                Shell("impre.bat", AppWinStyle.MinimizedFocus, True)
                            Else
                                System.IO.File.Copy(Login.wLocalImp & "\Texto.txt", Trim(Me.cmbPorta.Text), True)
                            End If
                        End If
                        ' After each job, the last label shows "Impresso". This loop runs 61
                        ' times, and each pass forces a garbage collection and repaints that
                        ' label.
                        Dim tempo As Integer = 0
                        While tempo <= 60
                            GC.Collect()
                            Label3.Text = "Impresso"
                            Label3.Refresh()
                            tempo += 1
                        End While
                    End If
                    X += 1
                End While
                ' The next row starts after all ten quantity cells of the current row have been
                ' handled.
                wDados += 1
            End While
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the same quantity total as the form key handler whenever a grid cell value
    ''' changes. It reuses the shared row cursor from zero.
    ''' </summary>
    Private Sub dgv_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellValueChanged
        wDados = 0
        lblTot.Text = 0
        While Not wDados > dgv.RowCount - 1
            lblTot.Text = lblTot.Text + dgv.Rows(wDados).Cells(4).Value + dgv.Rows(wDados).Cells(5).Value + dgv.Rows(wDados).Cells(6).Value + dgv.Rows(wDados).Cells(7).Value + dgv.Rows(wDados).Cells(8).Value + dgv.Rows(wDados).Cells(9).Value + dgv.Rows(wDados).Cells(10).Value + dgv.Rows(wDados).Cells(11).Value + dgv.Rows(wDados).Cells(12).Value + dgv.Rows(wDados).Cells(13).Value
            wDados += 1
        End While
    End Sub


    ''' <summary>
    ''' Sets the third footer line to the "troca somente nesta Loja" text when the first price
    ''' option is not selected, and clears it when it is. That line is printed in every model except
    ''' the three-label one.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If RBPreco1.Checked = False Then
            TextBox2.Text = "* * Troca somente nesta Loja * *"
        Else
            TextBox2.Text = ""
        End If

    End Sub
End Class
