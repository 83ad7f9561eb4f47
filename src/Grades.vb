' Maintains grid rows made of a codigo, ten tam values, ten peso values and a sequencia, reading
' and writing them through ClnProduto. On load the grid is filled by CarregaGrid. A row click
' loads that row's record into the text boxes and lblSeq. Novo or Alterar unlocks the fields and
' records the mode in V_TipoGravacao, which Gravar then reads to choose an insert or an update.
' Gravar and Cancel both lock the fields again. Excluir deletes whatever sequence lblSeq holds, so
' Alterar and Excluir depend on a prior row click having filled it.
Imports System.Data.OleDb.OleDbConnection
Imports System.Data.SqlClient
Public Class Grades

    ''' <summary>
    ''' Holds the save mode: Novo sets 1 and Alterar sets 2. It stays 0 until one of them runs.
    ''' Gravar inserts only when it is 1 and updates for any other value. Gravar and Cancel
    ''' re-enable Excluir and Alterar for every value except 1.
    ''' </summary>
    Private V_TipoGravacao As Integer

    ''' <summary>
    ''' Binds the full grid list and formats it. The column names must match what ListaGra returns.
    ''' A missing name throws, and the catch then shows the error and leaves the remaining columns unformatted.
    ''' </summary>
    Private Sub CarregaGrid()

        '-------> DataGrid
        Try
            Dim cln As ClnProduto = New ClnProduto
            ' Reassigning DataSource to the first table of the returned DataSet replaces the whole
            ' grid contents, which is how saves and deletes become visible.
            dgv.DataSource = cln.ListaGra("").Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            dgv.Columns("codigo").Width = 40
            dgv.Columns("tam01").Width = 40
            dgv.Columns("tam02").Width = 40
            dgv.Columns("tam03").Width = 40
            dgv.Columns("tam04").Width = 40
            dgv.Columns("tam05").Width = 40
            dgv.Columns("tam06").Width = 40
            dgv.Columns("tam07").Width = 40
            dgv.Columns("tam08").Width = 40
            dgv.Columns("tam09").Width = 40
            dgv.Columns("tam10").Width = 40
            dgv.Columns("sequencia").Width = 40

            ' Alignment is set by column position 1 through 10, not by name, so it depends on the
            ' order of columns in the returned table. Columns 0 and 11 keep the default alignment.
            With dgv.Columns(1)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv.Columns(2)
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
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv.Columns(8)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv.Columns(9)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

            With dgv.Columns(10)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Close()
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click

        ' Locking the grid stops a row click from overwriting the fields while a new row is being
        ' typed.
        dgv.Enabled = False
        V_TipoGravacao = 1 '1-NOVO
        btnAlterar.Enabled = False
        btnNovo.Enabled = False
        btnExcluir.Enabled = False
        btnGravar.Enabled = True
        txtCodigo.Clear()
        txtTam01.Clear()
        txtTam02.Clear()
        txtTam03.Clear()
        txtTam04.Clear()
        txtTam05.Clear()
        txtTam06.Clear()
        txtTam07.Clear()
        txtTam08.Clear()
        txtTam09.Clear()
        txtTam10.Clear()
        ' The peso boxes restart at 0 rather than empty; the Integer is converted to the text "0".
        txtPeso01.Text = 0
        txtPeso02.Text = 0
        txtPeso03.Text = 0
        txtPeso04.Text = 0
        txtPeso05.Text = 0
        txtPeso06.Text = 0
        txtPeso07.Text = 0
        txtPeso08.Text = 0
        txtPeso09.Text = 0
        txtPeso10.Text = 0
        txtCodigo.Enabled = True
        txtTam01.Enabled = True
        txtTam02.Enabled = True
        txtTam03.Enabled = True
        txtTam04.Enabled = True
        txtTam05.Enabled = True
        txtTam06.Enabled = True
        txtTam07.Enabled = True
        txtTam08.Enabled = True
        txtTam09.Enabled = True
        txtTam10.Enabled = True
        txtPeso01.Enabled = True
        txtPeso02.Enabled = True
        txtPeso03.Enabled = True
        txtPeso04.Enabled = True
        txtPeso05.Enabled = True
        txtPeso06.Enabled = True
        txtPeso07.Enabled = True
        txtPeso08.Enabled = True
        txtPeso09.Enabled = True
        txtPeso10.Enabled = True
        btnNovo.Enabled = False

        txtCodigo.Focus()

    End Sub

    Private Sub btnAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        ' The fields keep the values a row click loaded, and lblSeq keeps that row's sequence,
        ' which Gravar sends with the update.
        V_TipoGravacao = 2
        dgv.Enabled = False
        txtCodigo.Enabled = True
        txtTam01.Enabled = True
        txtTam02.Enabled = True
        txtTam03.Enabled = True
        txtTam04.Enabled = True
        txtTam05.Enabled = True
        txtTam06.Enabled = True
        txtTam07.Enabled = True
        txtTam08.Enabled = True
        txtTam09.Enabled = True
        txtTam10.Enabled = True
        txtPeso01.Enabled = True
        txtPeso02.Enabled = True
        txtPeso03.Enabled = True
        txtPeso04.Enabled = True
        txtPeso05.Enabled = True
        txtPeso06.Enabled = True
        txtPeso07.Enabled = True
        txtPeso08.Enabled = True
        txtPeso09.Enabled = True
        txtPeso10.Enabled = True
        btnNovo.Enabled = False
        btnGravar.Enabled = True
        btnExcluir.Enabled = False
        txtCodigo.Focus()

    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click

        ' Only codigo is checked. Empty tam and peso boxes are still sent, as empty trimmed
        ' strings.
        If txtCodigo.Text = "" Then
            MessageBox.Show("Digite o Codigo")
            txtCodigo.Focus()
            Exit Sub
        End If


        Dim cln As ClnProduto = New ClnProduto
        With cln
            .Tam01 = Trim(txtTam01.Text)
            .Tam02 = Trim(txtTam02.Text)
            .Tam03 = Trim(txtTam03.Text)
            .Tam04 = Trim(txtTam04.Text)
            .Tam05 = Trim(txtTam05.Text)
            .Tam06 = Trim(txtTam06.Text)
            .Tam07 = Trim(txtTam07.Text)
            .Tam08 = Trim(txtTam08.Text)
            .Tam09 = Trim(txtTam09.Text)
            .Tam10 = Trim(txtTam10.Text)
            .Peso01 = Trim(txtPeso01.Text)
            .Peso02 = Trim(txtPeso02.Text)
            .Peso03 = Trim(txtPeso03.Text)
            .Peso04 = Trim(txtPeso04.Text)
            .Peso05 = Trim(txtPeso05.Text)
            .Peso06 = Trim(txtPeso06.Text)
            .Peso07 = Trim(txtPeso07.Text)
            .Peso08 = Trim(txtPeso08.Text)
            .Peso09 = Trim(txtPeso09.Text)
            .Peso10 = Trim(txtPeso10.Text)
            .Codigo = Trim(txtCodigo.Text) 'Codigo da linha grade
            ' On an insert this carries whatever lblSeq last held, from an earlier row click or
            ' its initial text.
            .Sequencia = Trim(lblSeq.Text)
        End With

        ' For example, after Novo the value is 1 and GravarGra runs. After Alterar it is 2 and
        ' AlterarGrades runs.
        If V_TipoGravacao = 1 Then
            cln.GravarGra()
        Else
            cln.AlterarGrades()
        End If

        ' This restores the read-only state, as btnCancel_Click does, so the next action
        ' starts from a row click or Novo. After an insert, Excluir and Alterar wait for a row click.
        dgv.Enabled = True
        txtCodigo.Enabled = False
        txtTam01.Enabled = False
        txtTam02.Enabled = False
        txtTam03.Enabled = False
        txtTam04.Enabled = False
        txtTam05.Enabled = False
        txtTam06.Enabled = False
        txtTam07.Enabled = False
        txtTam08.Enabled = False
        txtTam09.Enabled = False
        txtTam10.Enabled = False
        txtPeso01.Enabled = False
        txtPeso02.Enabled = False
        txtPeso03.Enabled = False
        txtPeso04.Enabled = False
        txtPeso05.Enabled = False
        txtPeso06.Enabled = False
        txtPeso07.Enabled = False
        txtPeso08.Enabled = False
        txtPeso09.Enabled = False
        txtPeso10.Enabled = False
        btnGravar.Enabled = False
        btnNovo.Enabled = True
        ' After an insert (mode 1) both buttons become False. After an update (mode 2) they become
        ' True, because lblSeq still names the edited row.
        btnExcluir.Enabled = (V_TipoGravacao <> 1)
        btnAlterar.Enabled = (V_TipoGravacao <> 1)

        CarregaGrid()

    End Sub

    Private Sub Grades_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CarregaGrid()
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Try
            Dim stProduto As String = (txtCodigo.Text)
            Dim StResultado As Integer
            ' MessageBox.Show returns a DialogResult, which is stored as an Integer. The
            ' comparison with vbYes works because DialogResult.Yes and MsgBoxResult.Yes both have
            ' the value 6.
            StResultado = MessageBox.Show("Deseja excluir o registro? " & txtCodigo.Text, txtCodigo.Text, MessageBoxButtons.YesNo)

            If StResultado = vbYes Then
                Dim cln As ClnProduto = New ClnProduto
                ' The prompt shows txtCodigo, but the delete is keyed only by the sequence in
                ' lblSeq.
                cln.ExcluirGra(lblSeq.Text)
                MessageBox.Show("Registro excluído com sucesso", lblSeq.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Excluir stays off after a delete until the next row click turns it back on.
                btnExcluir.Enabled = False
            Else
                btnExcluir.Enabled = True
            End If

            ' The grid is reloaded whether or not the user confirmed.
            CarregaGrid()

        Catch ex As Exception
            ' Every exception, from the delete or from the reload, produces this same fixed
            ' message, and the exception text is dropped.
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")

        End Try
    End Sub

    Private Sub dgv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv.Click
        Dim dr As SqlDataReader = Nothing
        Try
            ' The sequence is read from the cell at position 11, so the grid must keep sequencia
            ' as its twelfth column. An empty grid leaves CurrentRow as Nothing, and the resulting
            ' exception goes to the empty Catch.
            Dim sequencia As String = dgv.CurrentRow.Cells(11).Value

            Dim cln As ClnProduto = New ClnProduto

            ' The reader comes back open and belongs to this method. The Finally block closes it.
            dr = cln.PesqGrade(sequencia)

            ' Only the first returned row is used. A DBNull in any field fails the string
            ' conversion, jumps to the Catch, and leaves the fields partly filled and the buttons
            ' unchanged.
            If dr.Read() = True Then
                lblSeq.Text = dr("sequencia")
                txtCodigo.Text = dr("codigo")
                txtTam01.Text = dr("tam01")
                txtTam02.Text = dr("tam02")
                txtTam03.Text = dr("tam03")
                txtTam04.Text = dr("tam04")
                txtTam05.Text = dr("tam05")
                txtTam06.Text = dr("tam06")
                txtTam07.Text = dr("tam07")
                txtTam08.Text = dr("tam08")
                txtTam09.Text = dr("tam09")
                txtTam10.Text = dr("tam10")
                txtPeso01.Text = dr("peso01")
                txtPeso02.Text = dr("peso02")
                txtPeso03.Text = dr("peso03")
                txtPeso04.Text = dr("peso04")
                txtPeso05.Text = dr("peso05")
                txtPeso06.Text = dr("peso06")
                txtPeso07.Text = dr("peso07")
                txtPeso08.Text = dr("peso08")
                txtPeso09.Text = dr("peso09")
                txtPeso10.Text = dr("peso10")
            Else
                txtCodigo.Clear()
                txtTam01.Clear()
                txtTam02.Clear()
                txtTam03.Clear()
                txtTam04.Clear()
                txtTam05.Clear()
                txtTam06.Clear()
                txtTam07.Clear()
                txtTam08.Clear()
                txtTam09.Clear()
                txtTam10.Clear()
                txtPeso01.Text = 0
                txtPeso02.Text = 0
                txtPeso03.Text = 0
                txtPeso04.Text = 0
                txtPeso05.Text = 0
                txtPeso06.Text = 0
                txtPeso07.Text = 0
                txtPeso08.Text = 0
                txtPeso09.Text = 0
                txtPeso10.Text = 0
            End If

            ' All three buttons are enabled after either branch, so Excluir can act on a stale
            ' lblSeq when nothing was found.
            btnExcluir.Enabled = True
            btnAlterar.Enabled = True
            btnNovo.Enabled = True

        Catch ex As Exception

        Finally
            ' Closing here runs on success, on no match, and after a swallowed exception alike.
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Typed values are not reverted. They stay on screen until the next row click or Novo, and
        ' V_TipoGravacao keeps its mode.
        dgv.Enabled = True
        txtCodigo.Enabled = False
        txtTam01.Enabled = False
        txtTam02.Enabled = False
        txtTam03.Enabled = False
        txtTam04.Enabled = False
        txtTam05.Enabled = False
        txtTam06.Enabled = False
        txtTam07.Enabled = False
        txtTam08.Enabled = False
        txtTam09.Enabled = False
        txtTam10.Enabled = False
        txtPeso01.Enabled = False
        txtPeso02.Enabled = False
        txtPeso03.Enabled = False
        txtPeso04.Enabled = False
        txtPeso05.Enabled = False
        txtPeso06.Enabled = False
        txtPeso07.Enabled = False
        txtPeso08.Enabled = False
        txtPeso09.Enabled = False
        txtPeso10.Enabled = False
        btnNovo.Enabled = True
        ' This follows the same rule as Gravar: with mode 1 both buttons stay off, and with 0 or 2
        ' they are turned on.
        btnExcluir.Enabled = (V_TipoGravacao <> 1)
        btnAlterar.Enabled = (V_TipoGravacao <> 1)
        btnGravar.Enabled = False

    End Sub
End Class
