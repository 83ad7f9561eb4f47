' Loads the payments and sold-items grids of this form for one receipt, and closes the form. Each
' loader builds its own ClnVendas, sets its company from the first three characters of cmbEmpresa,
' and queries by the trimmed text of txtDocumento. It binds the first returned table, then sizes,
' formats and aligns columns by name and by position.
Imports System.Drawing.Image
Imports System.Security.Permissions
Imports System.Security.Cryptography.X509Certificates
Imports Microsoft.VisualBasic.ControlChars
Imports System.Net.Dns
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text


Partial Public Class Cupom
    Inherits System.Windows.Forms.Form

#Region " txtNome "
#End Region

#Region "---------Imprime-------------------------"

    ''' <summary>
    ''' Fills the payments grid for the receipt typed in txtDocumento. Any exception stops the
    ''' method and its message is shown, so the grid keeps whatever binding and formatting it reached.
    ''' </summary>
    Private Sub CarregaGrid()
        Try
            Dim objGrade As New ClnVendas

            With objGrade
                ' Only the first three characters of the company text are passed, so "001 - Store"
                ' becomes "001". Text shorter than three characters throws before any query runs.
                .Empresa = cmbEmpresa.Text.Substring(0, 3)

            End With
            ' Leading and trailing spaces are trimmed, so " 123 " is queried as "123". Only
            ' Tables(0) is bound, and the lines below fail if it lacks any of the named columns.
            dgv.DataSource = objGrade.LCupom1(Trim(txtDocumento.Text)).Tables(0)
            dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgv.Columns("forma").Width = 80
            dgv.Columns("Data").Width = 60
            ' C2 shows currency with two decimals in the current culture, so 12.5 appears as 12.50
            ' with the local symbol.
            dgv.Columns("Valor").DefaultCellStyle.Format = "C2"
            dgv.Columns("Valor").Width = 80
            dgv.Columns("Usuario").Width = 80
            dgv.Columns("sequencia").Width = 50
            ' These indexes follow the bound table's column order, not names, so a change in the
            ' query's column order changes which columns get aligned.
            Dim coluna As DataGridViewColumn = dgv.Columns(1)
            coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            coluna = dgv.Columns(2)
            coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            coluna = dgv.Columns(4)
            coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the sold items grid for the same document and company. It follows the same rules as
    ''' CarregaGrid, including stopping on any exception and showing its message.
    ''' </summary>
    Private Sub CarregaGrid2()
        Try
            Dim objGrade As New ClnVendas

            With objGrade
                .Empresa = cmbEmpresa.Text.Substring(0, 3)

            End With
            ' The document and company are the same as in CarregaGrid, but LCupom2 supplies the
            ' data.
            dgvItens.DataSource = objGrade.LCupom2(Trim(txtDocumento.Text)).Tables(0)
            dgvItens.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
            dgvItens.Columns("Barras").Width = 80
            dgvItens.Columns("Descricao").Width = 210
            dgvItens.Columns("Venda").DefaultCellStyle.Format = "C2"
            dgvItens.Columns("Venda").Width = 80
            dgvItens.Columns("VUnit").DefaultCellStyle.Format = "C2"
            dgvItens.Columns("VUnit").Width = 80
            dgvItens.Columns("Cor").Width = 40
            dgvItens.Columns("NCM").Width = 60
            ' Alignment by position reaches index 6, so the table needs at least seven columns, or
            ' the exception ends formatting at that point.
            Dim coluna As DataGridViewColumn = dgvItens.Columns(1)
            coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            coluna = dgvItens.Columns(2)
            coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            coluna = dgvItens.Columns(4)
            coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            coluna = dgvItens.Columns(5)
            coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            coluna = dgvItens.Columns(6)
            coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click

        ' Closing the form is the whole of the exit button's work.
        Me.Close()

    End Sub
End Class
