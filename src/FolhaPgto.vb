Imports System.Data.SqlClient
''' <summary>
''' Payroll of one company and period: its active employees, and for the selected one the sums
''' of ContasFun paid in the period by description, type and percent, with the salary and sales
''' sums of ClnContas. "13º Salário" switches to the thirteenth-salary lists. Every amount comes
''' from those queries; the form only adds the credit (T = "C") and debit lines.
''' </summary>
Public Class FolhaPgto

    ''' <summary>
    ''' Fills the employee list for the company whose code is the first three characters of
    ''' cmbEmpresa, then refreshes both the selected employee's lines and the general list. If the
    ''' list query or a column lookup throws, the error is swallowed and the grid keeps whatever it
    ''' had.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim cln As New clnFuncionarios
            dgvFunc.DataSource = cln.ListaFolha(Trim(cmbEmpresa.Text.Substring(0, 3))).Tables(0)
            dgvFunc.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgvFunc.Columns("Nome").Width = 170
            dgvFunc.Columns("cargo").Width = 80
            dgvFunc.Columns("salario").Width = 70
            dgvFunc.Columns("salario").DefaultCellStyle.Format = "C2"
            dgvFunc.Columns("cod_fun").Width = 45
            dgvFunc.Columns("Registro").Width = 75
            dgvFunc.Columns("Registro").DefaultCellStyle.Format = "dd/MM/yyyy"
            ' Column 3 (cod_fun) is the key CarregaCalc reads.
            With dgvFunc.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvFunc.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try
        ' These two calls sit outside the Try, so they run even when loading dgvFunc failed; each
        ' has its own Try.
        CarregaCalc()
        CarregaGeral()
    End Sub

    ''' <summary>The lines and sums of the employee in dgvFunc's current row.</summary>
    Private Sub CarregaCalc()
        ' Every label and the lines grid are reset before the Try, so a failure shows zeros rather
        ' than the previous employee's figures.
        lblSalario.Text = FormatCurrency(0)
        lblVendas.Text = FormatCurrency(0)
        lblParcela.Text = FormatCurrency(0)
        lblCreditos.Text = FormatCurrency(0)
        lblDebitos.Text = FormatCurrency(0)
        lblLiquido.Text = FormatCurrency(0)
        dgvCalc.DataSource = Nothing
        Try
            ' With no current row this throws, and the catch leaves the zeroed labels in place.
            Dim vCod As String = CStr(dgvFunc.CurrentRow.Cells(3).Value)
            Dim eal As New clnFuncionarios
            With eal
                .DataIni = dtpIni.Text
                .DataFin = dtpFin.Text
            End With
            ' rdbNormal picks ListaCalcu, rdb13 picks ListaDecimo, and any other state, rdb13F
            ' included, picks ListaDecimo2.
            If rdbNormal.Checked Then
                dgvCalc.DataSource = eal.ListaCalcu(vCod).Tables(0)
            ElseIf rdb13.Checked Then
                dgvCalc.DataSource = eal.ListaDecimo(vCod).Tables(0)
            Else
                dgvCalc.DataSource = eal.ListaDecimo2(vCod).Tables(0)
            End If
            dgvCalc.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgvCalc.Columns("Descricao").Width = 200
            dgvCalc.Columns("T").Width = 20
            dgvCalc.Columns("Perc").Width = 50
            dgvCalc.Columns("Total").DefaultCellStyle.Format = "C2"
            dgvCalc.Columns("Total").Width = 100
            With dgvCalc.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgvCalc.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

            Dim wCred As Decimal = 0
            Dim wDeb As Decimal = 0
            For Each lin As DataGridViewRow In dgvCalc.Rows
                ' Rows whose Total (cell 3) is NULL are left out of both sums.
                If Not IsDBNull(lin.Cells(3).Value) Then
                    ' Only a T of "C" counts as credit; every other value, blank included, is
                    ' summed as debit. Example: lines C 1000 and D 150 give credits 1000, debits
                    ' 150 and net 850.
                    If Trim(lin.Cells(1).Value.ToString) = "C" Then
                        wCred += lin.Cells(3).Value
                    Else
                        wDeb += lin.Cells(3).Value
                    End If
                End If
            Next
            lblCreditos.Text = FormatCurrency(wCred)
            lblDebitos.Text = FormatCurrency(wDeb)
            lblLiquido.Text = FormatCurrency(wCred - wDeb)

            Dim cc As New ClnContas
            With cc
                .DataIni = dtpIni.Text
                .DataFin = dtpFin.Text
            End With
            ' Both thirteenth-salary options use the same Calc13S, Calc13V and Valor1Par sums;
            ' lblParcela is filled only there and stays at zero in normal mode.
            If rdbNormal.Checked Then
                lblSalario.Text = Soma(cc.SomaSalario(vCod))
                lblVendas.Text = Soma(cc.SomaVenda(vCod))
            Else
                lblSalario.Text = Soma(cc.Calc13S(vCod))
                lblVendas.Text = Soma(cc.Calc13V(vCod))
                lblParcela.Text = Soma(cc.Valor1Par(vCod))
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>Reads the one-row sum (column valor, NULL when nothing matched) as money.</summary>
    Private Function Soma(ByVal dr As SqlDataReader) As String
        ' Starts at 0 so that an empty result and a NULL sum both show as zero money.
        Dim v As Decimal = 0
        If dr.Read Then
            If Not IsDBNull(dr("valor")) Then v = dr("valor")
        End If
        ' Closes the reader whether or not a row was read.
        dr.Close()
        Return FormatCurrency(v)
    End Function

    ''' <summary>Every employee's lines for the period, largest first.</summary>
    Private Sub CarregaGeral()
        Try
            Dim eal As New clnFuncionarios
            With eal
                .DataIni = dtpIni.Text
                .DataFin = dtpFin.Text
            End With
            ' No company is passed to these lists from here; the rows carry their own Empresa
            ' column. Both thirteenth-salary options share LCalcuG13.
            If rdbNormal.Checked Then
                dgvGeral.DataSource = eal.ListaCalcuG("").Tables(0)
            Else
                dgvGeral.DataSource = eal.LCalcuG13("").Tables(0)
            End If
            dgvGeral.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgvGeral.Columns("Descricao").Width = 180
            dgvGeral.Columns("Codigo").Width = 50
            dgvGeral.Columns("T").Width = 20
            dgvGeral.Columns("Perc").Width = 50
            dgvGeral.Columns("Total").DefaultCellStyle.Format = "C2"
            dgvGeral.Columns("Total").Width = 100
            dgvGeral.Columns("Nome").Width = 250
            dgvGeral.Columns("Empresa").Width = 60
            With dgvGeral.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FolhaPgto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbEmpresa.Items.Clear()
        Dim lista As SqlDataReader
        Dim cln As New ClnFiliais
        If Login.wUnidadeAcesso = "" Then 'SE USUARIO POSSUI PERMISSAO PARA OUTRAS UNIDADES
            lista = cln.ListarFiliais("")
        Else 'SE USUARIO POSSUI PERMISSAO APENAS A UNIDADE DE SEU CADASTRO
            lista = cln.ListarUsuario(Login.wUnidadeAcesso)
        End If
        While lista.Read
            cmbEmpresa.Items.Add(lista.Item("cod_fil") & "   " & lista.Item("nomefantasia"))
        End While
        ' The current month.
        dtpIni.Value = DateSerial(Today.Year, Today.Month, 1)
        ' Day 0 of the next month is the last day of this one. In month 12, month 13 rolls into
        ' January of the next year, and day 0 steps back to 31 December.
        dtpFin.Value = DateSerial(Today.Year, Today.Month + 1, 0)
        ' Setting SelectedIndex raises cmbEmpresa_SelectedIndexChanged, which already runs
        ' CarregaGrid; the call below then runs it once more. With no companies, CarregaGrid's
        ' Substring on the empty text throws and is swallowed.
        If cmbEmpresa.Items.Count > 0 Then cmbEmpresa.SelectedIndex = 0
        CarregaGrid()
    End Sub

    Private Sub cmbEmpresa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEmpresa.SelectedIndexChanged
        CarregaGrid()
    End Sub

    ''' <summary>
    ''' The employee list does not depend on the dates, so only the two period lists are reloaded.
    ''' </summary>
    Private Sub dtpIni_ValueChanged(sender As Object, e As EventArgs) Handles dtpIni.ValueChanged, dtpFin.ValueChanged
        CarregaCalc()
        CarregaGeral()
    End Sub

    ''' <summary>
    ''' Changing the option raises this once for the radio that is unchecked and once for the one
    ''' that is checked, so the lists load twice.
    ''' </summary>
    Private Sub rdbNormal_CheckedChanged(sender As Object, e As EventArgs) Handles rdbNormal.CheckedChanged, rdb13.CheckedChanged, rdb13F.CheckedChanged
        CarregaCalc()
        CarregaGeral()
    End Sub

    ''' <summary>
    ''' Only a mouse click reloads the lines; moving the current row with the keyboard does not.
    ''' </summary>
    Private Sub dgvFunc_Click(sender As Object, e As EventArgs) Handles dgvFunc.Click
        CarregaCalc()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
