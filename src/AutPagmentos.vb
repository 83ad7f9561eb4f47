' Lists the payment documents for the date chosen in dtpData, shows the current row's values and
' two images, and lets the user authorize a row's payment or revoke that authorization.
' CarregaGrid fills dgvProposta from ClnDocumentos.Lista. The detail panel is then filled by
' passing cell 16 of the current row to ClnDocumentos.PesqDocumento and reading the first record
' from the returned SqlDataReader. Both buttons write through ClnDocumentos.RegAutorizacao, and
' the revoke button also writes a ClnAcerto entry; each then reloads the grid and the detail
' panel. The user name that is recorded comes from the Login form's UsernameTextBox.
Imports System.Data.SqlClient
Imports System.IO
Public Class AutPagmentos

    ''' <summary>
    ''' Rebinds the grid to a new result on each call and then sizes the columns by name, so every
    ''' named column must exist in the first table that Lista returns; if one is missing,
    ''' Columns(name) returns Nothing and the width assignment throws.
    ''' </summary>
    Private Sub CarregaGrid()

        Dim ObjClnDoc As New ClnDocumentos

        ' Lista receives the picker's display text, not its Date value, so the filter follows
        ' whatever format the picker shows.
        dgvProposta.DataSource = ObjClnDoc.Lista(dtpData.Text).Tables(0)

        dgvProposta.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGreen

        dgvProposta.Columns("Proposta").Width = 60
        dgvProposta.Columns("Data").Width = 70

        dgvProposta.Columns("Nome").Width = 150
        dgvProposta.Columns("ValorOrig").Width = 70
        dgvProposta.Columns("ValorOrig").DefaultCellStyle.Format = "C2"

        dgvProposta.Columns("ValorCalc").Width = 70
        dgvProposta.Columns("ValorCalc").DefaultCellStyle.Format = "C2"

        dgvProposta.Columns("QtdPar").Width = 30
        dgvProposta.Columns("Parcela").Width = 70
        dgvProposta.Columns("Parcela").DefaultCellStyle.Format = "C2"

        dgvProposta.Columns("VencDocumento").Width = 70
        dgvProposta.Columns("Cartao").Width = 90

        dgvProposta.Columns("Beneficiario").Width = 120
        dgvProposta.Columns("NumBanco").Width = 40

        dgvProposta.Columns("NumBoleto").Width = 100
        dgvProposta.Columns("UsuarioReg").Width = 70
        dgvProposta.Columns("UsuarioAut").Width = 70
        dgvProposta.Columns("DataAutorizacao").Width = 70
        dgvProposta.Columns("NumAutorizacao").Width = 50

        ' Alignment is set by position rather than by name, so it applies to whichever columns
        ' Lista returns at indexes 0 and 3 to 6; reordering the query's columns moves it to other
        ' columns.
        dgvProposta.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        dgvProposta.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dgvProposta.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dgvProposta.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dgvProposta.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This runs on every date change. It reloads the grid and then loads the details of the
    ''' current grid row.
    ''' </summary>
    Private Sub dtpData_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpData.ValueChanged

        ' Rebinding first means that CurrentRow below refers to the reloaded data.
        CarregaGrid()

        Try
            ' Any failure here, such as no current row, a value that is not a Byte array or bytes
            ' that are not an image, puts the icon_perguntas resource in the picture box instead.
            Dim MyByte() As Byte = dgvProposta.CurrentRow.Cells(16).Value
            Dim stream As New MemoryStream(MyByte)
            PicDoc.Image = Bitmap.FromStream(stream)

        Catch ex As Exception
            PicDoc.Image = My.Resources.icon_perguntas
        End Try

        Try
            Dim MyByte() As Byte = dgvProposta.CurrentRow.Cells(18).Value
            Dim stream As New MemoryStream(MyByte)
            PicCompro.Image = Bitmap.FromStream(stream)

        Catch ex As Exception
            PicCompro.Image = My.Resources.icon_perguntas
        End Try

        ' The Click handler runs PesqDocumento for the current row, so when that read succeeds,
        ' its imgdocumento and imgcontrato images replace the two set just above.
        dgvProposta_Click(sender, e)

    End Sub

    Private Sub AutPagmentos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Loads the grid for the picker's starting date before the detail lookup, because that
        ' lookup needs a current row.
        CarregaGrid()

        Dim dc As SqlDataReader = Nothing
        ' Errors in this block, including a Nothing CurrentRow when the date has no documents, are
        ' swallowed by the empty Catch, so the form opens with its labels unchanged.
        Try
            Dim ObjDoc As New ClnDocumentos

            ' Cell 16 is the key passed to PesqDocumento here and in every handler below, and the
            ' buttons store the same value as Sequencia.
            dc = ObjDoc.PesqDocumento(dgvProposta.CurrentRow.Cells(16).Value)

            ' Only the first record is read. If none matches, the labels keep their previous text,
            ' and the image reads below throw inside their own Try, so both pictures fall back to
            ' icon_perguntas.
            If dc.Read Then
                lblValor.Text = "Valor.." & dc.Item("valororig")
                lblValCalc.Text = "Valor Calc.." & dc.Item("valorcalc")
                lblParcela.Text = "Num Parcelas.. " & dc.Item("QtdPar") & " no Valor de " & dc.Item("parcela")
                lblNome.Text = dc.Item("Nome")
                lbDocumento.Text = dc.Item("Documento")
                lblNAut.Text = "Autorização.." & dc.Item("NumAutorizacao")
                lblUsuAut.Text = "Autorizado por.." & dc.Item("UsuarioAut")
            End If

            Try
                Dim MyByte() As Byte = dc.Item("imgdocumento")
                Dim stream As New MemoryStream(MyByte)
                PicDoc.Image = Bitmap.FromStream(stream)
            Catch ex As Exception
                PicDoc.Image = My.Resources.icon_perguntas
            End Try

            Try
                Dim MyByte() As Byte = dc.Item("imgcontrato")
                Dim stream As New MemoryStream(MyByte)
                PicCompro.Image = Bitmap.FromStream(stream)
            Catch ex As Exception
                PicCompro.Image = My.Resources.icon_perguntas
            End Try

        Catch ex As Exception

        Finally
            ' Runs on every path, including exceptions, so the reader returned by PesqDocumento is
            ' closed before the handler returns.
            If dc IsNot Nothing Then dc.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Refreshes the detail panel for whichever row is current, and is also called directly from
    ''' dtpData_TextChanged after a date change.
    ''' </summary>
    Private Sub dgvProposta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvProposta.Click

        Dim dc As SqlDataReader = Nothing
        Try
            Dim ObjDoc As New ClnDocumentos

            dc = ObjDoc.PesqDocumento(dgvProposta.CurrentRow.Cells(16).Value)

            If dc.Read Then
                lblValor.Text = "Valor.." & dc.Item("valororig")
                lblValCalc.Text = "Valor Calc.." & dc.Item("valorcalc")
                lblParcela.Text = "Num Parcelas.. " & dc.Item("QtdPar") & " no Valor de " & dc.Item("parcela")
                lblNome.Text = dc.Item("Nome")
                lbDocumento.Text = dc.Item("Documento")
                lblNAut.Text = "Autorização.." & dc.Item("NumAutorizacao")
                lblUsuAut.Text = "Autorizado por.." & dc.Item("UsuarioAut")

            End If

            Try
                Dim MyByte() As Byte = dc.Item("imgdocumento")
                Dim stream As New MemoryStream(MyByte)
                PicDoc.Image = Bitmap.FromStream(stream)
            Catch ex As Exception
                PicDoc.Image = My.Resources.icon_perguntas
            End Try

            Try
                Dim MyByte() As Byte = dc.Item("imgcontrato")
                Dim stream As New MemoryStream(MyByte)
                PicCompro.Image = Bitmap.FromStream(stream)
            Catch ex As Exception
                PicCompro.Image = My.Resources.icon_perguntas
            End Try

        Catch ex As Exception
            ' An error is shown only when a row is current, so clicking an empty grid, where
            ' CurrentRow is Nothing and the lookup throws, stays silent.
            If dgvProposta.CurrentRow IsNot Nothing Then MessageBox.Show(ex.Message)
        Finally
            If dc IsNot Nothing Then dc.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing when the grid is empty. Otherwise it asks for confirmation, records the
    ''' authorization for the current row, and then refreshes the grid and the detail panel.
    ''' </summary>
    Private Sub btnAutoriza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoriza.Click

        If dgvProposta.RowCount > 0 Then

            Dim Resposta As Integer = MessageBox.Show("Deseja Autorizar Este Pagamento? ", dgvProposta.CurrentRow.Cells(2).Value, MessageBoxButtons.YesNo)

            ' Any other answer skips the update but still
            ' reloads the grid.
            If Resposta = DialogResult.Yes Then

                Dim ObjDoc As New ClnDocumentos

                With ObjDoc

                    ' Sequencia takes cell 16, the same key that PesqDocumento uses for the detail
                    ' lookup.
                    .Sequencia = dgvProposta.CurrentRow.Cells(16).Value
                    ' The date is stored as text built from the "dd/MM/yyyy" pattern, not as a
                    ' Date value.
                    .DataAutorizacao = Trim(Format(Date.Now(), "dd/MM/yyyy"))
                    .UsuarioAut = Login.UsernameTextBox.Text
                    ' Joins the key with the day, month, year, minute and second, using no padding
                    ' or separators. For example, key 57 on day 3 of month 12, at minute 5 and
                    ' second 9, gives "57312", then the four-digit year, then "59". The hour is
                    ' not included, and the length of the result varies.
                    .NumAutorizacao = dgvProposta.CurrentRow.Cells(16).Value & Date.Now.Day & Date.Now.Month & Date.Now.Year & Date.Now.Minute & Date.Now.Second
                End With

                ' No Try surrounds this call, so an exception here leaves the handler before the
                ' grid reload.
                ObjDoc.RegAutorizacao()

            End If

            ' Reloading rebinds the grid, so the detail read below uses whatever row the grid
            ' makes current afterward, which need not be the row just authorized.
            CarregaGrid()

            Dim dc As SqlDataReader = Nothing
            ' Same detail refresh as dgvProposta_Click, except that failures here are swallowed
            ' without a message.
            Try
                Dim ObjDoc As New ClnDocumentos

                dc = ObjDoc.PesqDocumento(dgvProposta.CurrentRow.Cells(16).Value)

                If dc.Read Then
                    lblValor.Text = "Valor.." & dc.Item("valororig")
                    lblValCalc.Text = "Valor Calc.." & dc.Item("valorcalc")
                    lblParcela.Text = "Num Parcelas.. " & dc.Item("QtdPar") & " no Valor de " & dc.Item("parcela")
                    lblNome.Text = dc.Item("Nome")
                    lbDocumento.Text = dc.Item("Documento")
                    lblNAut.Text = "Autorização.." & dc.Item("NumAutorizacao")
                    lblUsuAut.Text = "Autorizado por.." & dc.Item("UsuarioAut")

                End If

                Try
                    Dim MyByte() As Byte = dc.Item("imgdocumento")
                    Dim stream As New MemoryStream(MyByte)
                    PicDoc.Image = Bitmap.FromStream(stream)
                Catch ex As Exception
                    PicDoc.Image = My.Resources.icon_perguntas
                End Try

                Try
                    Dim MyByte() As Byte = dc.Item("imgcontrato")
                    Dim stream As New MemoryStream(MyByte)
                    PicCompro.Image = Bitmap.FromStream(stream)
                Catch ex As Exception
                    PicCompro.Image = My.Resources.icon_perguntas
                End Try

            Catch ex As Exception

            Finally
                If dc IsNot Nothing Then dc.Close()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Follows the same steps as btnAutoriza_Click, except that it clears the authorization number
    ''' and also writes a ClnAcerto entry describing the cancellation.
    ''' </summary>
    Private Sub btnDesautorizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesautorizar.Click

        If dgvProposta.RowCount > 0 Then

            Dim Resposta As Integer = MessageBox.Show("Deseja Desautorizar Este Pagamento? ", dgvProposta.CurrentRow.Cells(2).Value, MessageBoxButtons.YesNo)

            If Resposta = DialogResult.Yes Then

                Dim ObjDoc As New ClnDocumentos

                With ObjDoc

                    .Sequencia = dgvProposta.CurrentRow.Cells(16).Value
                    .DataAutorizacao = Trim(Format(Date.Now(), "dd/MM/yyyy"))
                    .UsuarioAut = Login.UsernameTextBox.Text
                    ' The number is cleared, while DataAutorizacao and UsuarioAut are still filled
                    ' with today's date and the current user.
                    .NumAutorizacao = ""
                End With

                ObjDoc.RegAutorizacao()

                ' The ClnAcerto entry is created only after RegAutorizacao returns without
                ' throwing, so a failed revoke writes no entry.
                Dim ObjAcer As New ClnAcerto

                With ObjAcer
                    ' The observation text ends with the cell 16 key; for example, key 57 gives
                    ' "Cancelado Autorização de Pgto 57". Qtd is set to 0.
                    .Observacao = "Cancelado Autorização de Pgto " & dgvProposta.CurrentRow.Cells(16).Value
                    .Data = Date.Now()
                    .Qtd = 0
                    .Usuario = Login.UsernameTextBox.Text
                End With

                ObjAcer.Gravar()

            End If

            ' Runs whether or not the user confirmed, so the grid and details are refreshed even
            ' after a No.
            CarregaGrid()

            Dim dc As SqlDataReader = Nothing
            ' As in btnAutoriza_Click, errors in this refresh, including an empty grid after the
            ' reload, are swallowed without a message.
            Try
                Dim ObjDoc As New ClnDocumentos

                dc = ObjDoc.PesqDocumento(dgvProposta.CurrentRow.Cells(16).Value)

                If dc.Read Then
                    lblValor.Text = "Valor.." & dc.Item("valororig")
                    lblValCalc.Text = "Valor Calc.." & dc.Item("valorcalc")
                    lblParcela.Text = "Num Parcelas.. " & dc.Item("QtdPar") & " no Valor de " & dc.Item("parcela")
                    lblNome.Text = dc.Item("Nome")
                    lbDocumento.Text = dc.Item("Documento")
                    lblNAut.Text = "Autorização.." & dc.Item("NumAutorizacao")
                    lblUsuAut.Text = "Autorizado por.." & dc.Item("UsuarioAut")

                End If

                Try
                    Dim MyByte() As Byte = dc.Item("imgdocumento")
                    Dim stream As New MemoryStream(MyByte)
                    PicDoc.Image = Bitmap.FromStream(stream)
                Catch ex As Exception
                    PicDoc.Image = My.Resources.icon_perguntas
                End Try

                Try
                    Dim MyByte() As Byte = dc.Item("imgcontrato")
                    Dim stream As New MemoryStream(MyByte)
                    PicCompro.Image = Bitmap.FromStream(stream)
                Catch ex As Exception
                    PicCompro.Image = My.Resources.icon_perguntas
                End Try

            Catch ex As Exception

            Finally
                If dc IsNot Nothing Then dc.Close()
            End Try

        End If

    End Sub

End Class
