''' <summary>
''' Form that lists a period's sales movements, the future credits already generated and those
''' credits for one payment form, and that generates or deletes those credits. The period comes from
''' dtpInicio and dtpFinal; each data call builds a new ClnVendas, sets Data to the end date and
''' passes the start date as the argument. CarregaGrid fills dgv with movements, CarregaGrid2 fills
''' dgv2 with all credits, and CarregaGrid3 fills dgv3 with the credits of the form whose code is
''' the first two characters of cmbForma. Generating walks dgv row by row, reads each payment form's
''' day slots, fee and flags through ClnFormaPgt, and writes one credit per slot. After generating
''' or deleting, dgv2 and dgv3 are reloaded so the grids follow the database.
''' </summary>
Public Class LancCreditos
    ''' <summary>
    ''' Row index into dgv used by btnGerar_Click; reset to 0 at the start of each generation.
    ''' </summary>
    Private wdados As Integer = 0
    ''' <summary>
    ''' Rows processed since the progress label was last reset; it is not reset when a new
    ''' generation starts, so the count carries over between runs.
    ''' </summary>
    Private wEspereUmpouco As Integer = 0

    Private Sub CarregaGrid()
        Try
            Dim Cx As New ClnVendas
            With Cx
                .Data = Me.dtpFinal.Text
            End With
            ' Named-column setup below throws if the query result lacks any of these names, and
            ' the Catch shows the message.
            dgv.DataSource = Cx.ListaFCaixa3(Me.dtpInicio.Text).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv.Columns("Data").Width = 80
            dgv.Columns("Cod").Width = 50
            dgv.Columns("forma").Width = 100
            ' C2 shows Valor as currency with two decimals in the current culture.
            dgv.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgv.Columns("Valor").Width = 100
            dgv.Columns("Filial").Width = 150
            dgv.Columns("Und").Width = 30
            dgv.Columns("Doc").Width = 60
            ' Alignment goes by position (1, 3 and 5), so it depends on the column order the query
            ' returns, not on the names above.
            With dgv.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch ex As Exception
            MessageBox.Show("Erro ao carregar a movimentação: " & ex.Message)
        End Try
    End Sub

    Private Sub CarregaGrid2()
        Try
            Dim Cx As New ClnVendas
            With Cx
                .Data = Me.dtpFinal.Text
            End With
            ' btnGerar_Click reads dgv2.RowCount to decide whether credits already exist for the
            ' period.
            dgv2.DataSource = Cx.ListaCredFut(Me.dtpInicio.Text).Tables(0)
            dgv2.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            dgv2.Columns("sequencia").Width = 60
            dgv2.Columns("forma").Width = 220
            dgv2.Columns("credito").Width = 80
            dgv2.Columns("valor").DefaultCellStyle.Format = "C2"
            dgv2.Columns("valor").Width = 90
            dgv2.Columns("Documento").Width = 85
            With dgv2.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv2.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv2.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv2.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
            MessageBox.Show("Erro ao carregar os créditos: " & ex.Message)
        End Try
    End Sub

    Private Sub CarregaGrid3()
        Try
            Dim Cx As New ClnVendas
            With Cx
                .Data = Me.dtpFinal.Text
                ' Only the first two characters of the selected item are sent, i.e. the codigo
                ' part that LancCreditos_Load writes before the two spaces, so codes are taken as
                ' two characters long.
                .formapgto = Me.cmbForma.Text.Substring(0, 2)
            End With
            ' If the Substring or the query fails, the empty Catch below leaves dgv3 as it was,
            ' with no message.
            dgv3.DataSource = Cx.ListaCredFutFpgt(Me.dtpInicio.Text).Tables(0)
            dgv3.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGreen
            dgv3.Columns("sequencia").Width = 60
            dgv3.Columns("forma").Width = 220
            dgv3.Columns("credito").Width = 80
            dgv3.Columns("valor").DefaultCellStyle.Format = "C2"
            dgv3.Columns("valor").Width = 90
            dgv3.Columns("Documento").Width = 85
            With dgv3.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv3.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv3.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv3.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub LancCreditos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' cmbForma is filled before the grids because CarregaGrid3 reads its selected code.
        Me.cmbForma.Items.Clear()
        With New ClnFormaPgt()
            Dim mdados As SqlClient.SqlDataReader = .ListarForma("")
            While mdados.Read
                ' Only forms with estatus A and tipoforma V are offered; each item is codigo, two
                ' spaces, forma.
                If mdados("estatus") = "A" And mdados("tipoforma") = "V" Then
                    Me.cmbForma.Items.Add(mdados("codigo") & "  " & mdados("forma"))
                End If
            End While
            mdados.Close()
            ' Needs at least one qualifying form; setting the index also raises
            ' SelectedValueChanged, which reloads dgv3 before the explicit call below.
            Me.cmbForma.SelectedIndex = 0
        End With
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
    End Sub

    ''' <summary>
    ''' Any change of either date reloads all three grids, so changing both dates causes two full
    ''' reloads.
    ''' </summary>
    Private Sub dtpFinal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFinal.ValueChanged
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
    End Sub

    Private Sub dtpInicio_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpInicio.ValueChanged
        CarregaGrid()
        CarregaGrid2()
        CarregaGrid3()
    End Sub

    ''' <summary>
    ''' Deletes the period's credits through ExcluirPerCred, then reloads only the credit grids,
    ''' whether or not the deletion succeeded.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Try
            Dim mretorno As Integer = CStr(MessageBox.Show("Deseja realmente Excluir os Creditos? ", "Atenção", MessageBoxButtons.YesNo))
            ' Any answer other than Yes leaves the data unchanged.
            If mretorno = vbYes Then
                With New ClnVendas()
                    .Data = Me.dtpFinal.Text
                    .ExcluirPerCred(Me.dtpInicio.Text)
                    MessageBox.Show("Creditos excluídos com sucesso", "Ok", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End With
            End If

        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
        CarregaGrid2()
        CarregaGrid3()
    End Sub

    ''' <summary>
    ''' Refuses to run when dgv2 already shows credits for the period or dgv is empty, so credits
    ''' are generated once per period. Otherwise, for each movement row, it splits the value, net of
    ''' the form's fee, into one credit per day slot, calls GravarCredito for each, then runs the
    ''' two date adjustments and reloads the credit grids.
    ''' </summary>
    Private Sub btnGerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGerar.Click
        ' The grids have no new-row line (AllowUserToAddRows off): RowCount is the number of rows.
        If dgv2.RowCount > 0 Then
            MessageBox.Show("Ja existem Créditos para este período", "Esta operação não pode ser Realizada")
        ElseIf dgv.RowCount <= 0 Then
            MessageBox.Show("Perído sem Movimentação", "Impossivel")
        Else
            Dim mretorno As Integer = CStr(MessageBox.Show("Deseja Gerar os Creditos? ", "Créditos do Periodo de :" & dtpInicio.Text & " a " & dtpFinal.Text, MessageBoxButtons.YesNo))
            If mretorno = vbYes Then
                wdados = 0
                Do While wdados <= dgv.RowCount - 1
                    Dim wData As String = dgv.Rows(wdados).Cells(0).Value
                    Dim wcreditos As String = ""
                    Dim wdsporc As String = ""
                    Dim wcredbco As String = ""
                    Dim wtaxa As String = CStr(0)
                    Dim wc1 As String = CStr(0)
                    Dim wc2 As String = CStr(0)
                    Dim wc3 As String = CStr(0)
                    Dim wc4 As String = CStr(0)
                    Dim wc5 As String = CStr(0)
                    Dim wc6 As String = CStr(0)
                    Dim wc7 As String = CStr(0)
                    Dim wc8 As String = CStr(0)
                    Dim wc9 As String = CStr(0)
                    Dim wc10 As String = CStr(0)
                    Dim wValor As String = dgv.Rows(wdados).Cells(3).Value
                    Dim xnValor As String = dgv.Rows(wdados).Cells(3).Value
                    ' Turns comma-decimal text into dot-decimal text by dropping thousands dots
                    ' and changing the comma to a dot, e.g. 1.234,56 becomes 1234.56; it is sent
                    ' as the row's total value.
                    xnValor = Replace(xnValor, ".", "")
                    xnValor = Replace(xnValor, ",", ".")
                    With New ClnFormaPgt
                        ' Looks up the row's payment form by the code in column 1; if nothing is
                        ' found the four values keep their defaults, and the empty wcreditos makes
                        ' the first Substring throw, so the row is reported and skipped.
                        Dim mcreditos As SqlClient.SqlDataReader = .PesqForma(dgv.Rows(wdados).Cells(1).Value)
                        If mcreditos.Read Then
                            ' credito holds up to ten three-character day offsets at steps of four
                            ' characters (offsets 0, 4, …, 36); the seven padding spaces let a
                            ' value of 32 or more characters reach the last slot, while a shorter
                            ' one makes a Substring throw before anything is written.
                            wcreditos = CStr(mcreditos("credito")) & "       "
                            wtaxa = CStr(mcreditos("taxa"))
                            wcredbco = CStr(mcreditos("banco"))
                            wdsporc = CStr(mcreditos("disporc"))
                        End If
                        mcreditos.Close()
                    End With
                    ' Any exception while parsing or writing is shown, and processing moves to
                    ' the next row.
                    Try
                        Dim x As Integer = 0
                        ' x counts the non-blank slots; e.g. 030 060 090 followed by blanks gives
                        ' wc1 to wc3 = 030, 060, 090 and x = 3.
                        If Trim(wcreditos.Substring(0, 3)).Length > 0 Then
                            wc1 = wcreditos.Substring(0, 3)
                            x += 1
                        End If
                        If Trim(wcreditos.Substring(4, 3)).Length > 0 Then
                            wc2 = wcreditos.Substring(4, 3)
                            x += 1
                        End If
                        If Trim(wcreditos.Substring(8, 3)).Length > 0 Then
                            wc3 = wcreditos.Substring(8, 3)
                            x += 1
                        End If
                        If Trim(wcreditos.Substring(12, 3)).Length > 0 Then
                            wc4 = wcreditos.Substring(12, 3)
                            x += 1
                        End If
                        If Trim(wcreditos.Substring(16, 3)).Length > 0 Then
                            wc5 = wcreditos.Substring(16, 3)
                            x += 1
                        End If
                        If Trim(wcreditos.Substring(20, 3)).Length > 0 Then
                            wc6 = wcreditos.Substring(20, 3)
                            x += 1
                        End If
                        If Trim(wcreditos.Substring(24, 3)).Length > 0 Then
                            wc7 = wcreditos.Substring(24, 3)
                            x += 1
                        End If
                        If Trim(wcreditos.Substring(28, 3)).Length > 0 Then
                            wc8 = wcreditos.Substring(28, 3)
                            x += 1
                        End If
                        If Trim(wcreditos.Substring(32, 3)).Length > 0 Then
                            wc9 = wcreditos.Substring(32, 3)
                            x += 1
                        End If
                        If Trim(wcreditos.Substring(36, 3)).Length > 0 Then
                            wc10 = wcreditos.Substring(36, 3)
                            x += 1
                        End If
                        Dim xnDiasAdd As Integer = 0
                        Dim c As Integer = 1
                        ' c runs over the first x slots in order, so the offsets used are wc1 to
                        ' wcx; a blank slot inside that range keeps its CStr(0) and adds 0 days.
                        Do While c <= x
                            Dim xwValor As String = wValor
                            Select Case c
                                Case 1
                                    xnDiasAdd = CInt(wc1)
                                Case 2
                                    xnDiasAdd = CInt(wc2)
                                Case 3
                                    xnDiasAdd = CInt(wc3)
                                Case 4
                                    xnDiasAdd = CInt(wc4)
                                Case 5
                                    xnDiasAdd = CInt(wc5)
                                Case 6
                                    xnDiasAdd = CInt(wc6)
                                Case 7
                                    xnDiasAdd = CInt(wc7)
                                Case 8
                                    xnDiasAdd = CInt(wc8)
                                Case 9
                                    xnDiasAdd = CInt(wc9)
                                Case 10
                                    xnDiasAdd = CInt(wc10)
                            End Select
                            ' Each installment is the value less taxa percent, divided by the slot
                            ' count: value 1000, taxa 3 and x = 3 give (1000 − 30) / 3 ≈ 323.33.
                            ' The two replaces then make dot-decimal text, as done for xnValor.
                            xwValor = CStr((CDbl(wValor) - (CDbl(wValor) * (CDbl(wtaxa / 100)))) / x)
                            xwValor = Replace(xwValor, ".", "")
                            xwValor = Replace(xwValor, ",", ".")
                            With New ClnVendas()
                                ' Data is the movement date and DataCred that date plus the slot's
                                ' offset, both as dd/MM/yyyy text.
                                .Data = Trim(Format(CDate(wData), "dd/MM/yyyy"))
                                .DataCred = Trim(Format(CDate(wData).AddDays(xnDiasAdd), "dd/MM/yyyy"))
                                .ValorCred = xwValor
                                .NumPedido = CStr(dgv.Rows(wdados).Cells(6).Value)
                                .formapgto = CStr(dgv.Rows(wdados).Cells(1).Value)
                                .valor = xnValor
                                .Empresa = CStr(dgv.Rows(wdados).Cells(5).Value)
                                ' Forms with disporc N go through the loop but write nothing.
                                If Not wdsporc = "N" Then .GravarCredito()
                            End With
                            c = c + 1
                        Loop
                    Catch ex As Exception
                        MessageBox.Show("Erro ao gerar os créditos da linha " & CStr(wdados + 1) & ": " & ex.Message)
                    End Try
                    ' Every 20 rows the label shows a waiting text and a garbage collection is
                    ' forced; in between it shows the running count.
                    wdados = wdados + 1
                    wEspereUmpouco = wEspereUmpouco + 1
                    lblEspereUmPouco.Text = CStr(wEspereUmpouco)
                    lblEspereUmPouco.Refresh()
                    If wEspereUmpouco >= 20 Then
                        wEspereUmpouco = 0
                        lblEspereUmPouco.Text = "...Aguardando..."
                        GC.Collect()
                    End If
                Loop
                ' Runs once after all rows are written, with an empty argument, before the credit
                ' grids are reloaded.
                With New ClnVendas
                    .AjustaDataCrDom("")
                    .AjustaDataCrSab("")
                    CarregaGrid2()
                    CarregaGrid3()
                    MessageBox.Show("Processo Finalizado", "Créditos do Periodo :" & dtpInicio.Text & " a " & dtpFinal.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as btnExcluir_Click but limited to the payment form whose two-character code is
    ''' selected in cmbForma; the caption shows the full item so the user sees which form is
    ''' affected.
    ''' </summary>
    Private Sub btnExcCred_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcCred.Click
        Try
            Dim mretorno As Integer = CStr(MessageBox.Show("Deseja realmente Excluir os Creditos?  ", "Atenção ( " & Me.cmbForma.Text & " )", MessageBoxButtons.YesNo))
            If mretorno = vbYes Then
                With New ClnVendas()
                    .Data = Me.dtpFinal.Text
                    .formapgto = Me.cmbForma.Text.Substring(0, 2)
                    .ExcPerCredFpgt(Me.dtpInicio.Text)
                    MessageBox.Show("Creditos excluídos com sucesso", "Ok", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End With
            End If

        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try
        CarregaGrid2()
        CarregaGrid3()
    End Sub

    ''' <summary>
    ''' Changing the form reloads only dgv3, the one grid filtered by it.
    ''' </summary>
    Private Sub cmbForma_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbForma.SelectedValueChanged
        CarregaGrid3()
    End Sub
End Class
