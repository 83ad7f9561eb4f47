' Lists hour-bank entries for a company and date range in a grid and lets the user change an
' entry's status or its times. The company combo and both date pickers each reload the grid
' through CarregaGrid whenever they change. A single click copies the selected row's sequence,
' date and status into labels and fetches that entry's hour and minute fields into text boxes. The
' update button then writes those boxes back under the stored sequence. A double click instead
' toggles the row's status, and both write paths reload the grid afterwards.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System
Public Class ConfBcoHoras

    ''' <summary>
    ''' Any exception, including one from Substring when the combo text is shorter than two
    ''' characters, is swallowed and leaves the grid as it was.
    ''' </summary>
    Sub CarregaGrid()
        Try
            Dim clase As New clnFuncionarios
            With clase
                .Data = Trim(dtpDatFin.Text)
                ' The company code is the first two characters of the combo item, so "01   Matriz"
                ' gives "01", while "    Geral" gives two spaces that Trim reduces to "".
                .Empresa = Trim(cmbEmpresa.Text.Substring(0, 2))
            End With
            ' The start date goes in as an argument and the end date as a property; only the first
            ' table of the returned set is bound.
            dgvBcoH.DataSource = clase.ListaBcoHorP(dtpDatIni.Text).Tables(0)
            dgvBcoH.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            dgvBcoH.Columns("Data").Width = 70
            dgvBcoH.Columns("Entrada").Width = 60
            dgvBcoH.Columns("Intervalo").Width = 110
            dgvBcoH.Columns("Saida").Width = 60
            dgvBcoH.Columns("Nome").Width = 240
            dgvBcoH.Columns("St").Width = 30
            dgvBcoH.Columns("Usuario").Width = 90
            dgvBcoH.Columns("Seq").Width = 50
            ' Columns 0, 1, 2, 3, 5 and 7 are centred by position, and the click handlers also
            ' read cells 0, 5 and 7 by position, so the query's column order must stay fixed.
            With dgvBcoH.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvBcoH.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvBcoH.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvBcoH.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvBcoH.Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgvBcoH.Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ConfBcoHoras_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The update button stays off until a grid click has loaded an entry to edit.
        btnAtualizar.Enabled = False
        cmbEmpresa.Items.Clear()
        Dim lista As SqlDataReader
        Dim cln As New ClnFiliais
        If Login.wUnidadeAcesso = "" Then 'SE USUARIO POSSUI PERMISSAO PARA OUTRAS UNIDADES
            lista = cln.ListarFiliais("")
            cmbEmpresa.Enabled = True
            cmbEmpresa.Items.Add("    Geral")
        Else 'SE USUARIO POSSUI PERMISSAO APENAS A UNIDADE DE SEU CADASTRO
            lista = cln.ListarUsuario(Login.wUnidadeAcesso)
            cmbEmpresa.Enabled = False
        End If
        While lista.Read
            ' Each item starts with cod_fil, which CarregaGrid later cuts back out as the first
            ' two characters.
            cmbEmpresa.Items.Add(lista.Item("cod_fil") & "   " & lista.Item("nomefantasia"))
        End While
        lista.Close()
        ' This raises cmbEmpresa.SelectedIndexChanged, so the grid loads here and again below. If a
        ' restricted user's query returns no rows, the list is empty and this throws.
        cmbEmpresa.SelectedIndex = 0

        ' This reload does not depend on the combo's event having fired.
        CarregaGrid()

    End Sub

    ''' <summary>
    ''' Every change of either date picker requeries the database.
    ''' </summary>
    Private Sub dtpDatIni_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDatIni.ValueChanged
        CarregaGrid()
    End Sub

    Private Sub dtpDatFin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDatFin.ValueChanged
        CarregaGrid()
    End Sub

    Private Sub dgvBcoH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvBcoH.Click
        ' With no rows, CurrentRow is Nothing and there is nothing to load.
        If dgvBcoH.CurrentRow Is Nothing Then Exit Sub
        btnAtualizar.Enabled = True
        lblSequencia.Text = Trim(dgvBcoH.CurrentRow.Cells(7).Value)
        lblData.Text = Trim(dgvBcoH.CurrentRow.Cells(0).Value)
        Try
            ' If the cell holds DBNull, converting it for Trim throws, and the status falls back
            ' to "A".
            cmbEstatus.Text = Trim(dgvBcoH.CurrentRow.Cells(5).Value)
        Catch ex As Exception
            cmbEstatus.Text = "A"
        End Try
        Dim clase As New clnFuncionarios
        Dim dt As SqlDataReader = clase.PesBcoHor(Trim(lblSequencia.Text))
        ' Only the first returned row is read; if none comes back, the boxes keep the values of
        ' the previously clicked entry.
        If dt.Read = True Then
            txtHEnt.Text = dt.Item("horent")
            txtMEnt.Text = dt.Item("minent")
            txtHIEnt.Text = dt.Item("horient")
            txtMIEnt.Text = dt.Item("minient")
            txtHISai.Text = dt.Item("horisai")
            txtMISai.Text = dt.Item("minisai")
            txtHSai.Text = dt.Item("horsai")
            txtMSai.Text = dt.Item("minsai")
            txtMotivo.Text = dt.Item("classificacao")
        End If
        dt.Close()
    End Sub

    Private Sub dgvBcoH_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvBcoH.DoubleClick
        Dim resposta As Integer
        Dim stat As String = ""
        Try
            ' If the status cell cannot be read, stat stays "" and the toggle below turns it into
            ' "A".
            stat = Trim(dgvBcoH.CurrentRow.Cells(5).Value)
        Catch ex As Exception

        End Try
        Dim seq As String = Trim(dgvBcoH.CurrentRow.Cells(7).Value)
        resposta = MessageBox.Show("Confirma Alteração do Estatus de Lançamento? " & Trim(dgvBcoH.CurrentRow.Cells(0).Value), "Alteração de Estatus de Lanaçamento", MessageBoxButtons.YesNo)
        If resposta = vbYes Then
            ' The status toggles only between "A" and "", so any other value becomes "A".
            If stat = "A" Then
                stat = ""
            Else
                stat = "A"
            End If
            Dim clase As New clnFuncionarios
            With clase
                .Estatus = stat
                .Sequencia = seq
                ' The change is recorded under the name typed in the login form.
                .Usuario = Login.UsernameTextBox.Text
            End With
            clase.AltLanBcoHor()
            MessageBox.Show("Alteração Realizada", "Ok..", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The grid reloads whether or not the user confirmed.
        CarregaGrid()
    End Sub

    Private Sub btnAtualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualizar.Click
        ' The button is disabled at once, so each further update needs a new grid click.
        btnAtualizar.Enabled = False
        Dim resposta As Integer
        Dim stat As String = ""
        ' The sequence is read from lblSequencia, set by the last grid click.
        Dim seq As String = Trim(lblSequencia.Text)
        resposta = MessageBox.Show("Confirma Atualização de Lançamento? " & Trim(lblData.Text), "Atualização de Lanaçamento", MessageBoxButtons.YesNo)
        If resposta = vbYes Then
            Dim clase As New clnFuncionarios
            With clase
                .Sequencia = seq
                .Classificacao = txtMotivo.Text
                .HorEnt = txtHEnt.Text
                .MinEnt = txtMEnt.Text
                .HoriEnt = txtHIEnt.Text
                .MinIEnt = txtMIEnt.Text
                .HorISai = txtHISai.Text
                .MinIsai = txtMISai.Text
                .HorSai = txtHSai.Text
                .MinSai = txtMSai.Text
                ' The status is taken from the combo, which may have been edited since the click.
                .Estatus = cmbEstatus.Text
            End With
            clase.AltRegBcoHor()
            MessageBox.Show("Alteração Realizada", "Ok..", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        CarregaGrid()

    End Sub

    ''' <summary>
    ''' Despite its name, this handler runs on SelectedIndexChanged, so typing in the combo does not
    ''' reload the grid.
    ''' </summary>
    Private Sub cmbEmpresa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEmpresa.SelectedIndexChanged
        CarregaGrid()
    End Sub
End Class
