' Fills the invoice-data part of the Cupom form when a company is picked. It reads the electronic
' invoice mode, loads the branch's registration and tax details into labels, proposes the next
' invoice number and totals PIS and COFINS over the item grid. The tax totals read rate labels
' filled just before them, so the branch lookup must come first. A shared routine appends a modulo
' 11 check digit to a numeric key.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Partial Public Class Cupom
    Inherits System.Windows.Forms.Form

    Private Sub cmbEmpresa_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbEmpresa.SelectedValueChanged
        Dim vend As ClnVendas

        ' A company change resets the PDF flag and the transport volume and weight, so values from
        ' the previous company don't carry over.
        wvisualizaPDF = 0

        txtVolumeTransp.Text = 0
        txtPesoTransp.Text = 0.0
        btnGerNFe.Enabled = True

        Try
            vend = New ClnVendas
            ' Any failure while reading the NF-e mode is swallowed, and lblCondNFe keeps its old
            ' text.
            Dim rstemp As SqlDataReader = vend.VerifiEmp("")
            If rstemp.Read Then
                lblCondNFe.Text = rstemp("modonfe")
            End If
            rstemp.Close()
        Catch ex As Exception

        End Try

        lblCNPJ.Text = ""
        lblRazao.Text = ""
        Dim filial As ClnFiliais = New ClnFiliais()
        ' The branch code is the first two characters of the combo text, trimmed; text shorter
        ' than two characters makes Substring throw.
        Dim rst As SqlDataReader = filial.ListarUsuario(Trim(cmbEmpresa.Text.Substring(0, 2)))

        If rst.Read Then
            lblCNPJ.Text = rst("cnpj")
            lblIE.Text = rst("inscest")
            lblIM.Text = rst("inscmun")
            lblCNAE.Text = rst("cnae")
            lblRazao.Text = rst("razao")
            lblEndereco.Text = rst("endereco")
            lblBairro.Text = rst("bairro")
            lblCidade.Text = rst("cidade")
            lblCodCidade.Text = rst("codcidade")
            lblUF.Text = rst("estado")
            lblTelefone.Text = rst("telefone")
            lblCEP.Text = rst("cep")

            ' The next invoice number is the stored last number plus one, so 152 gives 153.
            lblNumNF.Text = rst("NumNotaE") + 1
            txtNumNota.Text = rst("NumNotaE") + 1
            lblICMS.Text = rst("icms")
            lblPIS.Text = rst("pis")
            lblAliqPIS.Text = rst("AliqPIS")
            lblCOFINS.Text = rst("cofins")
            lblAliqCOFINS.Text = rst("AliqCOFINS")
        End If
        rst.Close()

        wdados = 0
        lblCalcPIS.Text = 0.0
        lblCalcCOFINS.Text = 0.0
        ' For each row, tax is column 4 times column 3 times the rate divided by 100. It is added
        ' only when the PIS or COFINS code is 10 or more, and a row that fails conversion is
        ' skipped.
        Do While wdados <= dgvItens.RowCount - 1
            Try
                If CDbl(lblPIS.Text) < 10 Then

                Else
                    lblCalcPIS.Text = FormatCurrency(lblCalcPIS.Text + (dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value * CDbl(lblAliqPIS.Text / 100)), 2)

                End If
                If CDbl(lblCOFINS.Text) < 10 Then

                Else
                    lblCalcCOFINS.Text = FormatCurrency(lblCalcCOFINS.Text + (dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value * CDbl(lblAliqCOFINS.Text / 100)), 2)

                End If
            Catch ex As Exception

            End Try
            wdados += 1
        Loop

    End Sub

    ''' <summary>
    ''' Weights 4,3,2,9,8,7,6,5 repeat every eight digits. A remainder of 0 or 1 gives digit 0,
    ''' otherwise 11 minus the remainder; "12" gives 1*4+2*3=10, so digit 1 and "121".
    ''' </summary>
    Public Shared Function digito(ByVal chave As String) As String

        Dim MULT = New Integer() {4, 3, 2, 9, 8, 7, 6, 5}
        Dim dv, Total, Modulo As Integer
        Total = 0
        Modulo = 0


        For cont As Integer = 0 To chave.Length - 1

            Total += MULT(cont Mod 8) * Integer.Parse(chave.Substring(cont, 1))


        Next
        Modulo = Total Mod 11

        If Modulo = 0 Or Modulo = 1 Then
            dv = 0

        Else
            dv = 11 - Modulo

        End If

        Return chave & dv.ToString

    End Function


    Private Sub btnMunicipio_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMunicipio.Click
        Municipios.ShowDialog()
    End Sub

    Private Sub cmbTipDoc_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTipDoc.SelectedValueChanged
        ' Any choice other than "CPF" gets the CNPJ mask.
        If cmbTipDoc.Text = "CPF" Then
            Me.mskCliCNPJ.Mask = "000,000,000-00"
        Else
            Me.mskCliCNPJ.Mask = "00,000,000/0000-00"
        End If
    End Sub

    Private Sub btnCancNFe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancNFe.Click

    End Sub
End Class
