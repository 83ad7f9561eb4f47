' Opens an invoice form for the order row currently selected in WeldaVex.PedFranquias.dgv and
' fills the form from that row and from lookups through ClnFiliais, ClnVendas and clnClientes.
' NFe_Load reads the selected row's order number, total, document and key, then lists branches,
' reads the invoice mode and next note number, and fills the recipient's data. It then calls
' CarregaGrid and CarregaGrid2, and only after that reads the key and last event from dgvItens.
' The selected row in that other grid is shared state, so it must stay in place while the form
' loads.
Partial Public Class NFe
    Inherits System.Windows.Forms.Form

    Private Sub CarregaGrid()
        Try
            Dim Cln = New ClnVendas
            With Cln
                ' Documento comes from the selected order's third cell, while the item list below
                ' is filtered by its first cell, the order number.
                .Documento = Trim(WeldaVex.PedFranquias.dgv.CurrentRow.Cells(2).Value)
            End With

            dgvItens.DataSource = Cln.LstFranqNFDet(Trim(WeldaVex.PedFranquias.dgv.CurrentRow.Cells(0).Value)).Tables(0)
            dgvItens.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGreen

            ' Widths are set by column name, so if any of these names is not in the returned
            ' table, the exception goes to the empty catch and every later format and alignment
            ' step is skipped.
            dgvItens.Columns("Seq").Width = 50
            dgvItens.Columns("Barras").Width = 60
            dgvItens.Columns("Descricao").Width = 150

            dgvItens.Columns("qtd").Width = 50
            dgvItens.Columns("valor").Width = 60
            ' "C2" shows the value as currency with two decimals in the current culture.
            dgvItens.Columns("valor").DefaultCellStyle.Format = "C2"

            dgvItens.Columns("Total").Width = 80
            dgvItens.Columns("Total").DefaultCellStyle.Format = "C2"

            dgvItens.Columns("NCM").Width = 60
            dgvItens.Columns("icm").Width = 40
            dgvItens.Columns("CFOP").Width = 40

            dgvItens.Columns("Referencia").Width = 90
            dgvItens.Columns("RefFornecedor").Width = 90
            dgvItens.Columns("NFe").Width = 60
            dgvItens.Columns("SeqNFe").Width = 30

            ' Alignments are set by position, not name, so they depend on the column order the
            ' query returns; index 2 keeps its default alignment.
            dgvItens.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvItens.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvItens.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgvItens.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgvItens.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgvItens.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            dgvItens.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            dgvItens.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CarregaGrid2()
        Try
            Dim Cln = New ClnVendas
            ' An empty filter string is passed, and the first table of the result becomes the grid
            ' source; unlike CarregaGrid, a failure here is shown to the user.
            dgvTransportadora.DataSource = Cln.LstTransportadoras("").Tables(0)
            dgvTransportadora.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGreen

            dgvTransportadora.Columns("Seq").Width = 50
            dgvTransportadora.Columns("razao").Width = 150
            dgvTransportadora.Columns("cnpj").Width = 120
            dgvTransportadora.Columns("Insc_Est").Width = 100
            dgvTransportadora.Columns("Insc_Muni").Width = 100
            dgvTransportadora.Columns("telefone").Width = 90
            dgvTransportadora.Columns("contato").Width = 100

            dgvTransportadora.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Atenção")
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub NFe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reset on every load so that a value left from an earlier opening of the form is not
        ' reused.
        wvisualizaPDF = 0

        lblCalcPIS.Text = "0.00"
        lblCalcCOFINS.Text = "0.00"
        lblCalcICM.Text = "0.00"
        txtChavNFe.Text = ""

        cmbSeqCCe.SelectedIndex = 0
        Try
            ' If this cell cannot be read as text, the catch leaves the box empty as set above.
            txtChavNFe.Text = Trim(WeldaVex.PedFranquias.dgv.CurrentRow.Cells(13).Value)
        Catch ex As Exception

        End Try

        txtPedido.Text = Trim(WeldaVex.PedFranquias.dgv.CurrentRow.Cells(0).Value)
        txtTotal.Text = Trim(WeldaVex.PedFranquias.dgv.CurrentRow.Cells(5).Value)

        ' A key longer than two characters disables btnGerar. For example, an empty cell leaves it
        ' enabled, but a 44-digit key disables it.
        If txtChavNFe.Text.Length > 2 Then
            btnGerar.Enabled = False

        Else
            btnGerar.Enabled = True

        End If

        Dim Filial As SqlClient.SqlDataReader
        cmbEmpresa.Items.Clear()
        Dim cln = New ClnFiliais
        ' An empty unit means unrestricted access: every branch is listed and the combo stays
        ' editable. Otherwise only the user's branches are listed and the combo is locked.
        If Login.wUnidadeAcesso = "" Then
            Filial = cln.ListarFiliais("")
            cmbEmpresa.Enabled = True
            cmbEmpresa.Items().Add("    Geral")
        Else
            Filial = cln.ListarUsuario(Login.wUnidadeAcesso)
            cmbEmpresa.Enabled = False
        End If
        While Filial.Read
            ' Only branches with status "A" are added, each as code, three spaces, then the short
            ' name.
            If Filial("estatus") = "A" Then
                cmbEmpresa.Items().Add(Filial("cod_fil") & "   " & Filial("nomefantasia"))
            End If
        End While
        Filial.Close()
        ' With unrestricted access, index 0 is the "    Geral" entry. With restricted access, it
        ' is the first active branch. If the restricted query returns no active branch, the list
        ' is empty and no item is selected.
        If cmbEmpresa.Items.Count > 0 Then
            cmbEmpresa.SelectedIndex = 0
        End If

        Dim Vendas = New ClnVendas
        Dim RsVisualiza As SqlClient.SqlDataReader

        Try
            ' Both lookups are keyed on lblCNPJ's text at load time. A failure only shows a
            ' message, and loading goes on.
            RsVisualiza = Vendas.VerifiEmp(lblCNPJ.Text)

            If RsVisualiza.Read = True Then

                lblCondNFe.Text = RsVisualiza("modonfe")

            End If
            RsVisualiza.Close()
        Catch ex As Exception
            MessageBox.Show("Acesso negado..")

        End Try

        Dim RsNFe As SqlClient.SqlDataReader

        Try
            RsNFe = Vendas.VerifiFiliais(lblCNPJ.Text)

            If RsNFe.Read = True Then

                ' The next note number is the stored last number plus one, so 1520 gives 1521.
                txtNumNota.Text = RsNFe("NumNotaE") + 1

            End If
            RsNFe.Close()
        Catch ex As Exception
            MessageBox.Show("Acesso negado..")
        End Try

        ' Set to "1" once any source fills the recipient fields, and it decides whether the client
        ' lookup below runs.
        Dim wTestaCNPJ As String = "0"

        Dim Vendas2 = New ClnVendas
        Dim RsCidade As SqlClient.SqlDataReader
        RsCidade = Vendas2.BuscaIPFranquia(Trim(WeldaVex.PedFranquias.dgv.CurrentRow.Cells(2).Value))
        ' If several rows come back, each overwrites the fields and the last row wins.
        While RsCidade.Read = True
            mskCliCNPJ.Text = RsCidade("cnpj")
            txtNome.Text = RsCidade("razao")
            txtNFeIE.Text = RsCidade("ie")
            txtNFeEnd.Text = RsCidade("endereconf")
            txtNFeBai.Text = RsCidade("bairro")
            txtNFeMun.Text = RsCidade("cidade")
            txtNFeUF.Text = RsCidade("uf")
            txtNFeCEP.Text = RsCidade("cep")
            txtNFeTel.Text = RsCidade("telefone")
            txtEmailClie.Text = RsCidade("email")
            txtNFeCMu.Text = RsCidade("codcidade")
            wTestaCNPJ = "1"
        End While
        RsCidade.Close()

        ' If the first lookup found nothing, the client register is tried next with the same
        ' document. If that also finds nothing, the user is told and the form is closed.
        If wTestaCNPJ = "0" Then
            Try
                Dim Vendas3 = New clnClientes
                Dim RsCNPJ As SqlClient.SqlDataReader
                RsCNPJ = Vendas3.PesquisaDocCliente(Trim(WeldaVex.PedFranquias.dgv.CurrentRow.Cells(2).Value))

                If RsCNPJ.Read = True Then
                    mskCliCNPJ.Text = RsCNPJ("cnpj")
                    txtNome.Text = RsCNPJ("nome")
                    txtNFeIE.Text = RsCNPJ("ie")
                    txtNFeEnd.Text = RsCNPJ("endereco")
                    txtNFeBai.Text = RsCNPJ("bairro")
                    txtNFeMun.Text = RsCNPJ("cidade")
                    txtNFeUF.Text = RsCNPJ("estado")
                    txtNFeCEP.Text = RsCNPJ("cep")
                    txtNFeTel.Text = RsCNPJ("telefone")
                    txtEmailClie.Text = RsCNPJ("email")
                    txtNFeCMu.Text = RsCNPJ("codcidade")
                    wTestaCNPJ = "1"
                Else
                    MessageBox.Show("Este CNPJ não esta Registrado", "Atenção")
                    Me.Close()
                End If
                RsCNPJ.Close()
            Catch ex As Exception

            End Try
        End If

        cmbFrete.SelectedIndex = 1
        cmbIndPag.SelectedIndex = 0
        cmbIndPres.SelectedIndex = 0
        cmbNatOper.SelectedIndex = 0
        cmbTipCont.SelectedIndex = 0
        ' The grids must be loaded here, because the steps below read dgvItens' current row.
        CarregaGrid()
        CarregaGrid2()

        ' RowCount minus one must be above zero, so a grid with a RowCount of 1 skips this step.
        If dgvItens.RowCount - 1 > 0 Then
            Try
                ' The key comes from the current item row's twelfth column, "NFe" and the 44 digits, as
                ' the correction letter takes it. A null value throws, and the catch then clears
                ' both key boxes.
                txtChavNFe.Text = dgvItens.CurrentRow.Cells(11).Value '******************************* chave da NFe
                txtChvNFe.Text = CStr(dgvItens.CurrentRow.Cells(11).Value)
            Catch ex As Exception
                txtChavNFe.Text = ""
                txtChvNFe.Text = ""
            End Try
        End If

        If dgvItens.RowCount - 1 > 0 Then
            Try
                ' The fourteenth cell of the current item row fills txtUltEvento, and a failed
                ' read clears it.
                txtUltEvento.Text = dgvItens.CurrentRow.Cells(13).Value
            Catch ex As Exception
                txtUltEvento.Text = ""
            End Try
        End If

        ' Volume and weight start at zero for the user to fill in.
        txtVolumes.Text = 0
        txtPeso.Text = 0.0

        ' The complement names the order, so order 123 gives "Referente ao Pedido: 123".
        txtComplemento.Text = "Referente ao Pedido: " & Trim(WeldaVex.PedFranquias.dgv.CurrentRow.Cells(0).Value)
    End Sub
End Class
