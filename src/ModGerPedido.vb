' Lets the user check a CNPJ and then create a new purchase order header for a chosen supplier and
' product. The search handler looks the CNPJ up as a franchisee first and then as a client. It
' records success in wTtCNPJ, and any edit to the CNPJ clears that flag. Loading the form fills
' the supplier list and then that supplier's products, and each supplier change reloads the
' products. Creating an order needs a checked CNPJ and a real product. It reads and increments the
' last order number, advances the stored numbering and saves a ClnProduto record through
' GravCopiaPedido.
Imports System.Data.SqlClient

Public Class ModGerPedido

    ''' <summary>
    ''' Holds "1" only after btnPesquisar found the current CNPJ, and "0" otherwise; btnCriar does
    ''' nothing unless it is "1".
    ''' </summary>
    Dim wTtCNPJ As String = "0"
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub mskCNPJ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskCNPJ.TextChanged
        ' Any edit to the CNPJ clears the earlier lookup, so an order cannot be created for a
        ' number that was not searched.
        wTtCNPJ = "0"
    End Sub

    Private Sub btnCriar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCriar.Click

        ' The "0   Tabela Vazia" placeholder added when product loading fails starts with "0", so
        ' this test keeps it from being used as a product.
        If wTtCNPJ = "1" AndAlso cmbProdutos.Text <> "" AndAlso cmbProdutos.Text.Substring(0, 1) <> "0" Then
            Dim MsgOpcao As Integer
            MsgOpcao = MessageBox.Show("Deseja Realmente Criar um novo Pedido?", "Criar Pedido", MessageBoxButtons.YesNo)
            If MsgOpcao = vbYes Then
                Dim wTtPedido As String = 0
                Dim wSqlVerPed As New ClnVendas
                Try
                    ' The new order number is the stored NumPedCompra plus one, so 41 gives 42; if
                    ' no row is read it stays 0.
                    Dim dr As SqlDataReader = wSqlVerPed.VerifiEmp("")
                    If dr.Read Then
                        wTtPedido = dr("NumPedCompra") + 1
                    End If

                Catch ex As Exception
                    MessageBox.Show("Acesso negado..")
                    Exit Sub
                End Try

                Try
                    ' Runs only after the current number was read, so the value taken above is the
                    ' one before this update.
                    wSqlVerPed.AtuNumeracaoCompra("")
                Catch ex As Exception
                    MessageBox.Show("Acesso negado..")
                    Exit Sub
                End Try

                Dim lnpedido As New ClnProduto
                With lnpedido
                    .estatus = ""
                    .CodigoBar = "10000000"
                    .Descricao = "Definir"
                    ' List entries hold the code padded to six characters followed by the name, so
                    ' "123" and "Parafuso" become "123   Parafuso", and this yields "123".
                    .Codigo = Trim(cmbProdutos.Text.Substring(0, 6))
                    .NumPedido = wTtPedido
                    .Qtd = 0
                    .Custo = 0
                    .Fornecedor = Trim(cmbFornecedor.Text.Substring(0, 6))
                    .Usuario = Login.UsernameTextBox.Text
                    .Data = Trim(Format(Date.Now, "dd/MM/yyyy"))
                    .Observacao = ""
                    .estatus = "A"
                    .Filial = mskCNPJ.Text
                    .Nome = lblNome.Text
                    .Comissao = 0
                    .referencia = ""
                End With

                ' Points Login.wcxbanco at catalog DB_Adm on the server in Login.wLinha2 before
                ' the save.
                Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco

                '------ Gravar dados na tabela para pedido ------
                Try
                    lnpedido.GravCopiaPedido()
                Catch ex As Exception
                    MessageBox.Show("Não foi possível gravar o pedido.", "Atenção")
                    Exit Sub
                End Try

                Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco
                '------------------------------------------------------------------------------------------
            End If
            ' The form closes after a No answer or a successful save; the failed steps above
            ' return first and leave it open.
            Me.Close()

        End If


    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        wTtCNPJ = "0"

        Try
            Dim wSqlFranq As New ClnFiliais
            ' The franchisee lookup comes first; if it throws, the flag stays "0" and the client
            ' lookup below still runs.
            Dim dr As SqlDataReader = wSqlFranq.PesqFranq(mskCNPJ.Text)
            If dr.Read Then
                lblTipCadastro.Text = "Franqueado"
                lblNome.Text = dr("razao")
                wTtCNPJ = "1"
            Else : wTtCNPJ = "0"
            End If
        Catch ex As Exception
        End Try

        If wTtCNPJ = "0" Then
            '------- consultar cliente
            Try
                Dim wSqlCliente As New clnClientes
                Dim dr As SqlDataReader
                dr = wSqlCliente.PesquisaDocCliente(mskCNPJ.Text)
                If dr.Read Then
                    lblTipCadastro.Text = "Cliente"
                    lblNome.Text = dr("nome")
                    wTtCNPJ = "1"
                Else
                    ' An unregistered CNPJ ends the form instead of letting the user retry.
                    MessageBox.Show("Este CNPJ não esta Registrado", "Atenção")
                    Me.Close()
                End If
            Catch ex As Exception
            End Try

        End If

    End Sub

    Private Sub ModGerPedido_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        cmbFornecedor.Items.Clear()
        cmbProdutos.Items.Clear()
        '------ Pesquisa Fornecedor
        Try
            Dim wsqlNomeFor As New clnFornecedor
            Dim dr As SqlDataReader = wsqlNomeFor.ListarUsuario("")
            While dr.Read
                ' Pads the supplier code to six characters so the code can later be cut back out
                ' of the selected text.
                cmbFornecedor.Items.Add((CStr(dr("cod_for")) & "      ").Substring(0, 6) & dr("nomefantasia"))
            End While
        Catch ex As Exception
            cmbFornecedor.Items.Add("0   Tabela Vazia")
        End Try

        Try
            ' Selecting the first entry requires at least one item; when the query returned no
            ' rows the error is ignored.
            cmbFornecedor.SelectedIndex = 0
        Catch ex As Exception

        End Try

        cmbProdutos.Items.Clear()

        Try
            Dim wSqlProduto As New ClnProduto

            ' Loads only the products of the first supplier, using the six-character code prefix
            ' of its entry.
            Dim dr As SqlDataReader = wSqlProduto.PesquisaProFor(Trim(cmbFornecedor.Text.Substring(0, 6)))

            While dr.Read
                cmbProdutos.Items.Add((CStr(dr("Sequencia")) & "      ").Substring(0, 6) & dr("Descricao"))
            End While
        Catch ex As Exception
            cmbProdutos.Items.Add("0   Tabela Vazia")
        End Try

        Try
            cmbProdutos.SelectedIndex = 0
        Catch ex As Exception
        End Try

    End Sub

    Private Sub cmbFornecedor_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFornecedor.SelectedValueChanged
        ' Empties the product list first, so products from the previous supplier never remain
        ' after a change.
        cmbProdutos.Items.Clear()
        Try
            Dim wSqlProduto As New ClnProduto

            Dim dr As SqlDataReader = wSqlProduto.PesquisaProFor(Trim(cmbFornecedor.Text.Substring(0, 6)))

            While dr.Read
                cmbProdutos.Items.Add((CStr(dr("Sequencia")) & "      ").Substring(0, 6) & dr("Descricao"))
            End While
        Catch ex As Exception
            cmbProdutos.Items.Add("0   Tabela Vazia")
        End Try

        Try
            cmbProdutos.SelectedIndex = 0
        Catch ex As Exception
        End Try

    End Sub
End Class
