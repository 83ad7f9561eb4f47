''' <summary>
''' Maintains product families in a Windows form. A grid lists every family, and selecting one loads
''' its code, description, ten weights, type, status and size grade into fields, along with a second
''' grid of that family's attributes. V_TipoGravacao carries the mode chosen in btnNovo or
''' btnAlterar to btnGravar, which then inserts or updates through ClnProduto. Each handler switches
''' the controls between a browsing state and an editing state. After a selection or a save, Alterar
''' and Excluir are enabled only when Val(Login.wAcesso) is at least 3.
''' </summary>
Public Class Familias
    Private wdados As Integer = 0
    ''' <summary>
    ''' Set to 1 by btnNovo_Click and to 2 by btnAlterar_Click, and read by btnGravar_Click to
    ''' choose GravarFam or AlterarFamilias.
    ''' </summary>
    Dim V_TipoGravacao As Integer ' 1 - Inclusão / 2 - Alteração
    Private wtRec As Double = 0
    ''' <summary>
    ''' Rebinds the family grid to the first table returned by ListaFam with an empty filter, then
    ''' sets the column widths by name and centres columns 0 and 2 by index.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim p As New ClnProduto
            dgv.DataSource = p.ListaFam("").Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.Silver
            dgv.Columns("codigo").Width = 40
            dgv.Columns("descricao").Width = 350
            dgv.Columns("sequencia").Width = 70
            With dgv.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro ao carregar as famílias: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the attributes of the family in dgv's current row, keyed by that row's column 0. With
    ''' no current row, the lookup throws inside the Try, and the grid keeps its old contents
    ''' without any message.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try
            Dim p As New ClnProduto
            dgvAtributo.DataSource = p.ListAtrFam(CStr(dgv.CurrentRow.Cells(0).Value)).Tables(0)
            dgvAtributo.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.Silver
            dgvAtributo.Columns("Seq").Width = 40
            dgvAtributo.Columns("Atributo").Width = 170
            With dgvAtributo.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enters insert mode, sets the ten weights to 0, clears code and name, and unlocks the fields.
    ''' The browsing buttons stay disabled until btnGravar or btnCancelar runs.
    ''' </summary>
    Private Sub btnNovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNovo.Click

        V_TipoGravacao = 1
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

        btnAlterar.Enabled = False
        btnNovo.Enabled = False
        btnExcluir.Enabled = False
        btnGravar.Enabled = True
        btnCancelar.Enabled = True
        txtFamilia.Clear()
        txtCodigo.Clear()
        txtFamilia.Enabled = True
        txtCodigo.Enabled = True
        cmbGrade.Enabled = True
        cmbTipo.Enabled = True
        cmdEstatus.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub btnGravar_Click(sender As System.Object, e As System.EventArgs) Handles btnGravar.Click

        ' A new record is sent with sequence 0, so the sequence of the row shown last is not
        ' reused.
        If V_TipoGravacao = 1 Then
            lblSeq.Text = 0
        End If
        If txtFamilia.Text = "" Then
            MessageBox.Show("Digite o Nome do Familia")
            txtFamilia.Focus()
            Exit Sub
        End If
        Dim p As New ClnProduto
        With p
            .Descricao = Trim(txtFamilia.Text)
            .Codigo = Trim(txtCodigo.Text)
            .Sequencia = Trim(lblSeq.Text)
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
            ' Grade items are built in Familias_Load as code, three spaces and sequence, so the
            ' first three characters hold the code. For example, "G1   5" gives "G1 ", which is
            ' trimmed to "G1". Text shorter than three characters makes Substring throw, and no
            ' Try surrounds it here.
            .Grade = Trim(cmbGrade.Text.Substring(0, 3))
            ' Takes the first letter of the shown text, so "Calculavel" stores "C" and "Não
            ' Calculavel" stores "N". These are the codes that Familias_Load and dgv_Click map
            ' back to the text.
            .Tipo = Trim(cmbTipo.Text.Substring(0, 1))
            ' "Ativa" stores "A" and "Inativa" stores "I", which matches the test on estatus when
            ' a family is displayed.
            .estatus = Trim(cmdEstatus.Text.Substring(0, 1))
        End With

        'Checar se é gravação ou Alteração
        If V_TipoGravacao = 1 Then
            p.GravarFam()
        Else
            p.AlterarFamilias()
        End If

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
        txtFamilia.Enabled = False
        txtCodigo.Enabled = False
        cmbGrade.Enabled = False
        cmbTipo.Enabled = False
        cmdEstatus.Enabled = False
        btnGravar.Enabled = False

        btnNovo.Enabled = True
        ' Val of a non-numeric access value is 0, so such users never get Alterar or Excluir back
        ' here. After an insert, both buttons stay disabled until a row is clicked.
        If V_TipoGravacao = 2 AndAlso Val(Login.wAcesso) >= 3 Then
            btnExcluir.Enabled = True
            btnAlterar.Enabled = True
        End If
        btnCancelar.Enabled = False
        CarregaGrid()

    End Sub

    ''' <summary>
    ''' Status and grids are filled first, so the current row exists before the record lookup uses
    ''' its column 2.
    ''' </summary>
    Private Sub Familias_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        cmdEstatus.SelectedIndex = 0
        CarregaGrid()
        CarregaGrid2()

        Try
            Dim clnp As New ClnProduto
            ' Repeats the field filling of dgv_Click. If no row is returned, reading tipo throws,
            ' and the Catch skips the close and the button setup that follow.
            Dim r As SqlClient.SqlDataReader = clnp.PesqFami(dgv.CurrentRow.Cells(2).Value)
            If r.Read Then
                lblSeq.Text = r("sequencia")
                txtCodigo.Text = r("codigo")
                txtFamilia.Text = r("descricao")
                txtPeso01.Text = r("peso01")
                txtPeso02.Text = r("peso02")
                txtPeso03.Text = r("peso03")
                txtPeso04.Text = r("peso04")
                txtPeso05.Text = r("peso05")
                txtPeso06.Text = r("peso06")
                txtPeso07.Text = r("peso07")
                txtPeso08.Text = r("peso08")
                txtPeso09.Text = r("peso09")
                txtPeso10.Text = r("peso10")
            End If
            btnGravar.Enabled = False
            If r("tipo") = "C" Then
                cmbTipo.Text = "Calculavel"
            Else
                cmbTipo.Text = "Não Calculavel"
            End If
            If r("estatus") = "A" Then
                cmdEstatus.Text = "Ativa"
            Else
                cmdEstatus.Text = "Inativa"
            End If
            r.Close()

            btnNovo.Enabled = True
            If Val(Login.wAcesso) >= 3 Then
                btnAlterar.Enabled = True
                btnExcluir.Enabled = True
            End If
        Catch ex As Exception

        End Try

        ' The grade items must exist before the SelectedIndex assignments below, and before
        ' dgv_Click sets the combo text to one of them.
        Dim clnp2 As New ClnProduto
        Dim rs As SqlClient.SqlDataReader = clnp2.RelaGrade("")
        While rs.Read
            cmbGrade.Items.Add(rs("codigo") & "   " & rs("sequencia") & "    ")
        End While
        rs.Close()
        ' Setting the index raises cmbGrade.SelectedIndexChanged, which fills the size labels. With no
        ' grade rows this throws, and it is outside the Try.
        cmbGrade.SelectedIndex = 0
        ' The first item is a default; dgv_Click then shows the type and grade of the current family.
        cmbTipo.SelectedIndex = 0
        Try
            ' Runs the click handler for the initial row so the grade and size labels match the
            ' loaded family. Failures here are ignored.
            dgv_Click(dgv, EventArgs.Empty)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluir.Click

        Try

            ' The sequence is captured before the dialog so that the deletion, the log entry and
            ' the confirmation all use the same value.
            Dim vSeq As String = lblSeq.Text
            Dim RetDialog As Integer = MessageBox.Show("Deseja excluir o registro? " & lblSeq.Text, txtFamilia.Text, MessageBoxButtons.YesNo)
            If RetDialog = DialogResult.Yes Then
                Dim p As New ClnProduto
                p.ExcluirFam(vSeq)
                ' Records the deletion through ClnAcerto with quantity 0, the current time and the
                ' user name typed at login.
                Dim at As New ClnAcerto
                With at
                    .Observacao = "Excluido Família : " & txtCodigo.Text & " " & txtFamilia.Text
                    .Data = DateTime.Now()
                    .Qtd = 0
                    .Usuario = Login.UsernameTextBox.Text
                    .Gravar()
                End With
                MessageBox.Show("Registro excluído com sucesso", vSeq, MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnExcluir.Enabled = False

            Else
                btnExcluir.Enabled = True
            End If

            ' Both grids are reloaded whether or not the user confirmed.
            CarregaGrid()
            CarregaGrid2()

        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try

    End Sub

    ''' <summary>
    ''' Same unlocking as btnNovo_Click, but the loaded values are kept so the shown record is
    ''' edited in place.
    ''' </summary>
    Private Sub btnAlterar_Click(sender As System.Object, e As System.EventArgs) Handles btnAlterar.Click
        V_TipoGravacao = 2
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


        btnAlterar.Enabled = False
        btnNovo.Enabled = False
        btnExcluir.Enabled = False
        btnGravar.Enabled = True
        btnCancelar.Enabled = True
        txtFamilia.Enabled = True
        txtCodigo.Enabled = True
        cmbGrade.Enabled = True
        cmbTipo.Enabled = True
        cmdEstatus.Enabled = True
        txtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' The family record is fetched by column 2 of the current row, while the attribute grid and
    ''' Button1_Click use column 0.
    ''' </summary>
    Private Sub dgv_Click(sender As Object, e As System.EventArgs) Handles dgv.Click

        If dgv.CurrentRow Is Nothing Then Exit Sub
        Dim clnp As New ClnProduto
        Dim rs As SqlClient.SqlDataReader = clnp.PesqFami(dgv.CurrentRow.Cells(2).Value)
        If rs.Read Then
            lblSeq.Text = rs("sequencia")
            txtCodigo.Text = rs("codigo")
            txtFamilia.Text = rs("descricao")
            txtPeso01.Text = rs("peso01")
            txtPeso02.Text = rs("peso02")
            txtPeso03.Text = rs("peso03")
            txtPeso04.Text = rs("peso04")
            txtPeso05.Text = rs("peso05")
            txtPeso06.Text = rs("peso06")
            txtPeso07.Text = rs("peso07")
            txtPeso08.Text = rs("peso08")
            txtPeso09.Text = rs("peso09")
            txtPeso10.Text = rs("peso10")
            If rs("tipo") = "C" Then
                cmbTipo.Text = "Calculável"
            Else
                cmbTipo.Text = "Não Calculável"
            End If
        Else
            rs.Close()
            Exit Sub
        End If
        If rs("estatus") = "A" Then
            cmdEstatus.Text = "Ativa"
        Else
            cmdEstatus.Text = "Inativa"
        End If


        Dim clntamanho As New ClnProduto
        ' The grade value is read from rs before rs is closed, because the reader cannot be used
        ' after Close.
        Dim Tamanho As SqlClient.SqlDataReader = clntamanho.ListarGrade(rs("grade"))
        rs.Close()
        While Tamanho.Read
            ' The combo text is rebuilt in the same code-and-sequence format as the items, and the
            ' last row returned wins. With no rows, the combo keeps the grade of the previous
            ' selection.
            cmbGrade.Text = Tamanho("codigo") & "   " & Tamanho("sequencia") & "    "
        End While
        Tamanho.Close()

        ' Queries again with the code cut from the combo text to fill the ten size labels. When
        ' the first query found nothing, these are the sizes of the previously shown grade.
        Dim Tamanho2 As SqlClient.SqlDataReader = clntamanho.ListarGrade(Trim(cmbGrade.Text.Substring(0, 3)))
        While Tamanho2.Read
            lblTam01.Text = Tamanho2("tam01")
            lblTam02.Text = Tamanho2("tam02")
            lblTam03.Text = Tamanho2("tam03")
            lblTam04.Text = Tamanho2("tam04")
            lblTam05.Text = Tamanho2("tam05")
            lblTam06.Text = Tamanho2("tam06")
            lblTam07.Text = Tamanho2("tam07")
            lblTam08.Text = Tamanho2("tam08")
            lblTam09.Text = Tamanho2("tam09")
            lblTam10.Text = Tamanho2("tam10")

        End While
        Tamanho2.Close()
        btnGravar.Enabled = False
        btnNovo.Enabled = True
        If Val(Login.wAcesso) >= 3 Then
            btnAlterar.Enabled = True
            btnExcluir.Enabled = True

        End If
        ' Refreshes the attributes for the newly selected row.
        CarregaGrid2()
    End Sub

    ''' <summary>
    ''' Locks the fields and buttons but leaves the edited values on screen. btnAlterar stays
    ''' disabled until a row is clicked.
    ''' </summary>
    Private Sub btnCancelar_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelar.Click
        dgv.Enabled = True
        txtCodigo.Enabled = False
        txtFamilia.Enabled = False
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
        cmbGrade.Enabled = False
        cmbTipo.Enabled = False
        cmdEstatus.Enabled = False
        btnGravar.Enabled = False
        btnCancelar.Enabled = False
        btnNovo.Enabled = True
        If Val(Login.wAcesso) >= 3 Then
            btnExcluir.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the ten size labels from the grade whose code starts the combo text. If several rows
    ''' come back, the last one wins. If none come back, the labels keep their previous values.
    ''' </summary>
    Private Sub cmbGrade_TextChanged(sender As Object, e As System.EventArgs) Handles cmbGrade.SelectedIndexChanged
        Dim clnp2 As New ClnProduto
        Dim rs As SqlClient.SqlDataReader = clnp2.ListarGrade(Trim(cmbGrade.Text.Substring(0, 3)))
        While rs.Read
            lblTam01.Text = rs("tam01")
            lblTam02.Text = rs("tam02")
            lblTam03.Text = rs("tam03")
            lblTam04.Text = rs("tam04")
            lblTam05.Text = rs("tam05")
            lblTam06.Text = rs("tam06")
            lblTam07.Text = rs("tam07")
            lblTam08.Text = rs("tam08")
            lblTam09.Text = rs("tam09")
            lblTam10.Text = rs("tam10")
        End While
        rs.Close()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Descriptions of three characters or fewer are ignored, so "Cor" is rejected while
        ' "Tamanho" is saved.
        If txtAtributo.Text.Length > 3 Then
            Dim cln As New ClnProduto
            With cln
                .Descricao = Trim(txtAtributo.Text)
                ' The attribute is linked to the family through column 0 of the selected family
                ' row, the same key that CarregaGrid2 lists by.
                .Familia = dgv.CurrentRow.Cells(0).Value
                .Atualiza = DateTime.Now()
                .GravarAtrib()
            End With

            CarregaGrid2()
            txtAtributo.Clear()
            txtAtributo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the double-clicked attribute by its sequence after confirmation, then reloads the
    ''' attribute grid whatever the answer was.
    ''' </summary>
    Private Sub dgvAtributo_DoubleClick(sender As Object, e As System.EventArgs) Handles dgvAtributo.DoubleClick
        Try
            Dim vSeq As String = dgvAtributo.CurrentRow.Cells(0).Value
            Dim RetDialog As Integer = MessageBox.Show("Deseja excluir o Atributo? ", dgvAtributo.CurrentRow.Cells(1).Value, MessageBoxButtons.YesNo)
            ' Column 0 holds the attribute sequence and column 1 its name.
            If RetDialog = DialogResult.Yes Then
                Dim p As New ClnProduto
                p.ExcAtriFamilia(vSeq)
                MessageBox.Show("Atributo Excluído com sucesso", vSeq, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            CarregaGrid2()

        Catch ex As Exception
            MessageBox.Show("Ocorreu um erro, procedimento não realizado.")
        End Try
    End Sub
End Class
