' A Windows Forms screen that lists credit entries for one branch and one date, shows the details
' of the chosen entry and deletes it after confirmation. Load fills the branch combo, and the
' selection change that follows triggers CarregaGrid, which asks ClnVendas for the list and styles
' its columns. The first cell of the current row is the key: PesquisaCredito uses it to fill the
' detail fields, and ExcluirCredito uses it to delete. A change of date or branch, and every
' delete attempt, reloads the grid.
#Region "Imports"
Imports System.Data.SqlClient
#End Region

Public Class Creditos
    Dim wdados As Integer = 0
    Dim V_TipoGravacao As Integer

    Private Sub CarregaGrid()

        Try
            Dim CadCred As New ClnVendas
            ' The date set here is what ListaCredito uses. It is the picker's short-format text.
            CadCred.Data = dtpData.Text


            ' The branch code is the first three characters of the combo text, which Load builds
            ' as "code   name" (e.g. "001   Loja" gives "001"). Text shorter than three characters
            ' throws, and the Catch below shows it.
            dgv.DataSource = CadCred.ListaCredito(cmbEmpresa.Text.Substring(0, 3)).Tables(0)

            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan

            ' These names must match the columns ListaCredito returns. If one is missing, styling
            ' stops here and the error is shown.
            dgv.Columns("sequencia").Width = 60
            dgv.Columns("forma").Width = 220
            dgv.Columns("credito").Width = 70
            dgv.Columns("valor").DefaultCellStyle.Format = "C2"
            dgv.Columns("valor").Width = 90
            dgv.Columns("Documento").Width = 85

            ' These go by position, so they depend on the column order ListaCredito returns. Index
            ' 3 is right-aligned and the others are centered. An index past the last column
            ' throws, and the Catch shows the error.
            With dgv.Columns(0)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(2)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With
            With dgv.Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With
            With dgv.Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            End With

        Catch Err As Exception
            MessageBox.Show(Err.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub


    Private Sub Creditos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim x As New ClnFiliais
        Dim cFil As SqlDataReader
        ' Each item is built as code, three spaces, then name, which is the shape CarregaGrid's
        ' Substring(0, 3) expects. The reader is read to the end and closed before the combo
        ' selection fires any query.
        cFil = x.ListarFiliais("")
        Do While cFil.Read
            cmbEmpresa.Items.Add(cFil("cod_fil") & "   " & cFil("nomefantasia"))

        Loop
        cFil.Close()
        ' Needs at least one branch, since this line is outside the Try. Changing the index raises
        ' SelectedIndexChanged, which already loads the grid once.
        cmbEmpresa.SelectedIndex = 0
        CarregaGrid()
        Dim Credito As SqlDataReader = Nothing
        Try
            ' With no rows, CurrentRow is Nothing and this throws. The empty Catch then leaves the
            ' fields and btnExcluir as they were. The reader is declared before the Try so that
            ' Finally can close it.
            Dim wdocumento As String = CStr(dgv.CurrentRow.Cells(0).Value)

            Dim oCred As New ClnVendas


            Credito = oCred.PesquisaCredito(wdocumento)

            If Credito.Read Then
                txtDocumento.Text = CStr(Credito("documento"))
                txtValorCre.Text = CStr(Credito("valor"))
                txtValorOri.Text = CStr(Credito("valorori"))
                dtpDataCred.Text = CStr(Credito("datacred"))
                dtpDataMov.Text = CStr(Credito("dataoper"))
            Else
                ' No match clears the document and sets both values to the text "0". The two date
                ' pickers keep their previous values.
                txtDocumento.Clear()
                txtValorCre.Text = 0
                txtValorOri.Text = 0
            End If

            btnExcluir.Enabled = True
        Catch Err As Exception
        Finally
            If Credito IsNot Nothing Then Credito.Close()
        End Try
    End Sub

    Private Sub dgv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv.Click
        Try
            ' This repeats Load's lookup, but Using closes the reader. On any error, such as a
            ' click with no current row, it clears the fields instead of leaving them.
            Dim wdocumento As String = CStr(dgv.CurrentRow.Cells(0).Value)

            Dim oCred As New ClnVendas
            Using Credito As SqlDataReader = oCred.PesquisaCredito(wdocumento)
                If Credito.Read Then
                    txtDocumento.Text = CStr(Credito("documento"))
                    txtValorCre.Text = CStr(Credito("valor"))
                    txtValorOri.Text = CStr(Credito("valorori"))
                    dtpDataCred.Text = CStr(Credito("datacred"))
                    dtpDataMov.Text = CStr(Credito("dataoper"))
                Else
                    txtDocumento.Clear()
                    txtValorCre.Text = 0
                    txtValorOri.Text = 0
                End If
            End Using
            ' This is reached after any lookup that does not throw, including one that finds no
            ' match.
            btnExcluir.Enabled = True

        Catch Err As Exception
            txtDocumento.Clear()
            txtValorCre.Text = 0
            txtValorOri.Text = 0
        End Try

    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Dim wid, wdocumento, wdesc As String

        ' This guard covers an empty grid, where reading cells would throw.
        If dgv.CurrentRow Is Nothing Then
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
            Exit Sub
        End If

        wdocumento = CStr(dgv.CurrentRow.Cells(0).Value)
        wdesc = CStr(dgv.CurrentRow.Cells(1).Value)

        Try
            ' Only a Yes answer deletes. A No answer skips straight to the reload below.
            wid = MessageBox.Show("Deseja excluir o registro? " & wdocumento, wdesc, MessageBoxButtons.YesNo)

            If wid = vbYes Then
                Dim ocred As New ClnVendas
                ocred.ExcluirCredito(wdocumento)
                MessageBox.Show("Registro excluído com sucesso", wdocumento, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch Err As Exception
            MessageBox.Show("Ocorreu um erro, talvez não foi definido nenhum valor para exclusão(")
        End Try

        ' This runs after a success, a refusal or an error alike, so the grid always shows the
        ' current list.
        CarregaGrid()
    End Sub

    ''' <summary>
    ''' The handler is wired to ValueChanged, so every date change queries again.
    ''' </summary>
    Private Sub dtpData_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpData.ValueChanged
        CarregaGrid()
    End Sub

    ''' <summary>
    ''' This also fires when Load sets SelectedIndex, which is how the grid gets its first load.
    ''' </summary>
    Private Sub cmbEmpresa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEmpresa.SelectedIndexChanged
        CarregaGrid()
    End Sub
End Class
