Partial Public Class ClnVendas

    ''' <summary>
    ''' Doubles every single quote so text pasted between quotes stays one SQL string literal, e.g.
    ''' O'Neil becomes O''Neil; each method below runs its quoted inputs through it.
    ''' </summary>
    Private Shared Function EscapaSql(ByVal texto As String) As String
        Return Replace(texto, "'", "''")
    End Function

    ''' <summary>
    ''' The nome argument is not used; the reader holds every row of Empresa.
    ''' </summary>
    Public Function VerifiEmp(ByVal nome As String) As SqlClient.SqlDataReader


        Dim strSQL As String = "select * from Empresa"


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())

    End Function

    ''' <summary>
    ''' Looks up branches by an exact cnpj text match, so the caller must pass the cnpj formatted as
    ''' it is stored.
    ''' </summary>
    Public Function VerifiFiliais(ByVal nome As String) As SqlClient.SqlDataReader


        Dim strSQL As String = "select * from Filiais where cnpj = '" & EscapaSql(nome) & "'"


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    ''' <summary>
    ''' The UPDATE has no WHERE clause, so every Empresa row gets the same chave_key; Trim strips
    ''' outer spaces before the value is stored.
    ''' </summary>
    Public Function AtuaSoft(ByVal nome As String) As SqlClient.SqlDataReader


        Dim strSQL As String = "update Empresa set chave_key = '" & EscapaSql(Trim(nome)) & "'"


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    ''' <summary>
    ''' Like AtuaSoft, this writes LibRecBal on every Empresa row.
    ''' </summary>
    Public Function AtuaSitBal(ByVal nome As String) As SqlClient.SqlDataReader


        Dim strSQL As String = "update Empresa set LibRecBal = '" & EscapaSql(Trim(nome)) & "'"


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    ''' <summary>
    ''' Like AtuaSoft, this writes LibRecAvu on every Empresa row.
    ''' </summary>
    Public Function AtuaSitRec(ByVal nome As String) As SqlClient.SqlDataReader


        Dim strSQL As String = "update Empresa set LibRecAvu = '" & EscapaSql(Trim(nome)) & "'"


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function LstPedFraRec(ByRef strDescricao As String) As DataSet

        Dim str As New Text.StringBuilder

        str.Append(" Select NumPedido as Pedido, Registro as Data, sum(Qtd) as Qtd, isnull(sum(QtdEntre),0) as Ent, sum(qtd * Valor) as Total, Estatus as St, Fornecedor as Forn")
        str.Append(" From PedidoCompra")
        str.Append(" Where estatus = '" & EscapaSql(_TipoPedido) & "' and controle = 'E' group by NumPedido, Registro, Estatus, Controle, Fornecedor order by registro desc")


        Dim con As New ClConBanco

        Return con.RetornaDataSet(str.ToString)

    End Function

    ''' <summary>
    ''' The caixa row is kept but its valor is set to 0. MapaPa counts Clientes only where valor
    ''' &gt; 0, so a zeroed row drops out of that count and adds nothing to Total. _Origem is
    ''' appended unquoted as the unit number.
    ''' </summary>
    Public Function DeleCaixa(ByVal nome As String) As SqlClient.SqlDataReader


        Dim strSQL As String = "update  caixa set valor = 0 where documento = '" & EscapaSql(Trim(nome)) & "' and unidade = " & _Origem


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    ''' <summary>
    ''' Unlike DeleCaixa, this removes the credit rows outright for the document in unit _Origem.
    ''' </summary>
    Public Function DeleCred(ByVal nome As String) As SqlClient.SqlDataReader


        Dim strSQL As String = "delete creditos where documento = '" & EscapaSql(Trim(nome)) & "' and unidade = " & _Origem


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    ''' <summary>
    ''' Removes the document's CadVenda lines in store _Origem; MapaPa's Peças is summed from these
    ''' rows.
    ''' </summary>
    Public Function DeleVend(ByVal nome As String) As SqlClient.SqlDataReader

        Dim strSQL As String = "delete cadvenda where documento = '" & EscapaSql(Trim(nome)) & "' and loja = " & _Origem

        Dim Conta As New ClConBanco

        Return Conta.RetornaDataReader(strSQL.ToString())

    End Function

    ''' <summary>
    ''' Both valor and valorpgto are zeroed, and the rows are matched on the empresa column rather
    ''' than unidade.
    ''' </summary>
    Public Function DeleFun(ByVal nome As String) As SqlClient.SqlDataReader

        Dim strSQL As String = "update contasfun set valor = 0, valorpgto = 0 where documento = '" & EscapaSql(Trim(nome)) & "' and empresa = " & _Origem

        Dim Conta As New ClConBanco

        Return Conta.RetornaDataReader(strSQL.ToString())

    End Function

    Public Function RetoVend(ByVal nome As String) As SqlClient.SqlDataReader


        Dim strSQL As String
        ' The column being set is named by _CampoP and the value read is the column named by
        ' CampoP. When both name qtd03, that store's qtd03 rises by 1 for the barras/cor pair, and
        ' LstMpFam's E_nn for that store rises by 1. The name is pasted in as an identifier, so it
        ' must be a bare column name.
        strSQL = "update prodloja set " & Trim(_CampoP) & " = " & Trim(CampoP) & " + 1 where barras = '" & EscapaSql(Trim(nome)) & "' and cor = '" & EscapaSql(Trim(_Cor)) & "' and loja = " & _Origem

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    ''' <summary>
    ''' Removes Vendas rows strictly older than the given date; rows on that date stay. LstMpFam's
    ''' "M" branch reads Vendas, so V_nn for ranges before the cutoff shrinks afterwards.
    ''' </summary>
    Public Function CompactaVen(ByVal nome As String) As SqlClient.SqlDataReader


        Dim strSQL As String = "delete vendas where data < '" & EscapaSql(Trim(nome)) & "'"


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function SaiVend(ByVal nome As String) As SqlClient.SqlDataReader


        Dim strSQL As String
        ' Mirror of RetoVend. With the same _CampoP, CampoP, _Cor and _Origem, one call of each
        ' leaves the quantity unchanged.
        strSQL = "update prodloja set " & Trim(_CampoP) & " = " & Trim(CampoP) & " - 1 where barras = '" & EscapaSql(Trim(nome)) & "' and cor = '" & EscapaSql(Trim(_Cor)) & "' and loja = " & _Origem

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function MarGeral(ByVal nome As String) As SqlClient.SqlDataReader


        ' Adds venda minus custo once per matching ProdLoja row. Quantity does not weight it: a
        ' product with venda 50 and custo 30 held in 3 stores adds 60. With no matches SUM yields
        ' NULL. nome is not used.
        Dim strSQL As String = "select sum(((Produtos.venda - produtos.custo) )) as Margem from Produtos, ProdLoja where Produtos.codbarras = ProdLoja.barras and Produtos.Cor = ProdLoja.Cor"

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function MarGeralFam(ByVal nome As String) As SqlClient.SqlDataReader


        ' Same sum as MarGeral, limited to products whose grupo equals _Familia.
        Dim strSQL As String = "select sum(((Produtos.venda - produtos.custo) )) as Margem from Produtos, ProdLoja where Produtos.codbarras = ProdLoja.barras and Produtos.Cor = ProdLoja.Cor and produtos.grupo = '" & EscapaSql(Trim(_Familia)) & "'"

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function MarGeralL(ByVal nome As String) As SqlClient.SqlDataReader


        ' nome is the store, compared with ProdLoja.Loja as quoted text.
        Dim strSQL As String = "select sum(((Produtos.venda - produtos.custo) )) as Margem from Produtos, ProdLoja where Produtos.codbarras = ProdLoja.barras and Produtos.Cor = ProdLoja.Cor and ProdLoja.Loja = '" & EscapaSql(nome) & "'"

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function MarGeralLFam(ByVal nome As String) As SqlClient.SqlDataReader


        ' Combines the store filter of MarGeralL with the family filter of MarGeralFam.
        Dim strSQL As String = "select sum(((Produtos.venda - produtos.custo) )) as Margem from Produtos, ProdLoja where Produtos.codbarras = ProdLoja.barras and Produtos.Cor = ProdLoja.Cor and ProdLoja.Loja = '" & EscapaSql(nome) & "' and produtos.grupo = '" & EscapaSql(Trim(_Familia)) & "'"

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function SVendasGraf(ByVal nome As String) As SqlClient.SqlDataReader


        ' Revenue for one day built from _Ano, _Mes and nome as the day of month. The inner join
        ' drops caixa rows whose formapgt has no formapgto code. A NULL somafec also fails <> 'N'.
        ' Documento '0' is excluded as in MapaPa, and isnull gives 0 for a day with no rows.
        Dim strSQL As String = "select isnull(SUM(caixa.valor),0) as Total from caixa,formapgto where year(caixa.dataoper) = '" & EscapaSql(_Ano) & "' and day(caixa.dataoper) = '" & EscapaSql(nome) & "' and month(caixa.dataoper) = '" & EscapaSql(_Mes) & "' and caixa.documento <> '0' and caixa.formapgt = formapgto.codigo  and formapgto.somafec <> 'N'"

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function SVFamGraf(ByVal nome As String) As SqlClient.SqlDataReader


        ' Pieces of family _Familia sold on one day, split from the barcode as in LstMpFam. There
        ' is no isnull, so a day without sales yields NULL rather than 0.
        Dim strSQL As String = "Select sum(cadvenda.qtd) as total from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(CadVenda.codbarras,12),2) = produtos.digcor and produtos.grupo = '" & EscapaSql(_Familia) & "' and year(cadvenda.data) = '" & EscapaSql(_Ano) & "' and day(cadvenda.data) = '" & EscapaSql(nome) & "' and month(cadvenda.data) = '" & EscapaSql(_Mes) & "'"

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function SVendasGrafLoj(ByVal nome As String) As SqlClient.SqlDataReader


        ' SVendasGraf limited to unit _Empresa.
        Dim strSQL As String = "select isnull(SUM(caixa.valor),0) as Total from caixa,formapgto where year(caixa.dataoper) = '" & EscapaSql(_Ano) & "' and day(caixa.dataoper) = '" & EscapaSql(nome) & "' and month(caixa.dataoper) = '" & EscapaSql(_Mes) & "'  and caixa.unidade = '" & EscapaSql(_Empresa) & "' and caixa.documento <> '0' and caixa.formapgt = formapgto.codigo  and formapgto.somafec <> 'N'"

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function SVFamLjGraf(ByVal nome As String) As SqlClient.SqlDataReader


        ' SVFamGraf limited to store _Empresa.
        Dim strSQL As String = "Select sum(cadvenda.qtd) as total from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(CadVenda.codbarras,12),2) = produtos.digcor and produtos.grupo = '" & EscapaSql(_Familia) & "' and year(cadvenda.data) = '" & EscapaSql(_Ano) & "' and day(cadvenda.data) = '" & EscapaSql(nome) & "' and month(cadvenda.data) = '" & EscapaSql(_Mes) & "'  and cadvenda.loja = '" & EscapaSql(_Empresa) & "'"

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function AjustaDataCrDom(ByVal nome As String) As SqlClient.SqlDataReader


        ' Under SQL Server's default DATEFIRST of 7, weekday 1 is Sunday. Adding 1 to a datetime
        ' moves a Sunday credit to Monday.
        Dim strSQL As String = "update creditos set datacred = datacred + 1 where DATEpart(DW, datacred) = 1"

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function AjustaDataCrSab(ByVal nome As String) As SqlClient.SqlDataReader


        ' Weekday 7 is Saturday under the same setting, and +2 moves it to Monday. Both
        ' adjustments land on Monday, so running them in either order gives the same result.
        Dim strSQL As String = "update creditos set datacred = datacred + 2 where DATEpart(DW, datacred) = 7"

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function BloqUsuRec(ByVal nome As String) As SqlClient.SqlDataReader


        ' Writes the status from _estatus and the user on every Empresa row.
        Dim strSQL As String = "update empresa set BloqRec = '" & EscapaSql(_estatus) & "', UsuBloqRec = '" & EscapaSql(Trim(nome)) & "'"

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function BloqUsuTra(ByVal nome As String) As SqlClient.SqlDataReader


        ' Same as BloqUsuRec for the BloqTra pair.
        Dim strSQL As String = "update empresa set BloqTra = '" & EscapaSql(_estatus) & "', UsuBloqTra = '" & EscapaSql(Trim(nome)) & "'"

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    ''' <summary>
    ''' Exact cnpj match in cadfranquias.
    ''' </summary>
    Public Function BuscaIPFranquia(ByVal nome As String) As SqlClient.SqlDataReader


        Dim strSQL As String = ("select *  from cadfranquias where cnpj = '" & EscapaSql(nome) & "'")


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function BuscaTransportadora(ByVal nome As String) As SqlClient.SqlDataReader


        Dim strSQL As String = ("select *  from Transportadoras where cod_tra = '" & EscapaSql(nome) & "'")


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function BuscaPedido(ByVal nome As String) As SqlClient.SqlDataReader


        Dim strSQL As String = ("select *  from PedidoFranquia where pedido = '" & EscapaSql(nome) & "'")


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function ListarFranq(ByVal nome As String) As SqlClient.SqlDataReader


        ' nome is not used; all franchises come back sorted by their nome column.
        Dim strSQL As String = "select * from cadfranquias order by nome"


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function AtunContrato(ByVal nome As String) As SqlClient.SqlDataReader


        ' Stamps acesso with the database server's clock and usuario with _Usuario. The cnpj is
        ' trimmed here.
        Dim strSQL As String = "update Clientes set acesso = getdate(), usuario = '" & EscapaSql(_Usuario) & "' where cnpj = '" & EscapaSql(Trim(nome)) & "'"


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function VerifiSTEmpresa(ByVal nome As String) As SqlClient.SqlDataReader


        ' The cnpj is not trimmed here, so input with padding that AtunContrato would match finds
        ' no rows.
        Dim strSQL As String = "select * from Clientes where cnpj = '" & EscapaSql(nome) & "'"


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function ExiteConexaoInternet(ByVal url As String) As Boolean

        Dim uriSite As Uri
        Dim wreq As System.Net.WebRequest

        ' New Uri and WebRequest.Create sit outside the Try, so a malformed URL or an unsupported
        ' scheme raises to the caller instead of returning False.
        uriSite = New Uri(url)
        wreq = System.Net.WebRequest.Create(uriSite)
        Try
            Dim wresp As System.Net.WebResponse
            ' True is returned only when a response arrives. For HTTP, an error status raises a
            ' WebException, which the Catch turns into a message box and False.
            wresp = wreq.GetResponse()
            wresp.Close()
            wreq = Nothing
            ExiteConexaoInternet = True
        Catch
            MessageBox.Show("Sem Acesso a Internet")

            wreq = Nothing
            ExiteConexaoInternet = False
        End Try
    End Function

    ''' <summary>
    ''' Builds one RegFiscal row from the class fields; the column list and the VALUES list must
    ''' stay in the same order. _NumPedido goes into NumNota. Every value, including _valor and
    ''' _DescontoV, is sent as quoted text, so the server converts it to each column's type.
    ''' </summary>
    Public Sub GravarRegFiscal()


        Dim str As New Text.StringBuilder


        str.Append(" INSERT INTO RegFiscal ")
        str.Append(" ( ")
        str.Append(" data ")
        str.Append(", NumNota ")
        str.Append(", NumNFe ")
        str.Append(", Nome ")
        str.Append(", Documento ")
        str.Append(", CFOP ")
        str.Append(", Valor ")
        str.Append(", Desconto ")
        str.Append(", usuario ")
        str.Append(", Controle ")
        str.Append(" ) ")
        str.Append(" VALUES ( ")
        str.Append(" '" & EscapaSql(_Data) & "' ")
        str.Append(", '" & EscapaSql(_NumPedido) & "' ")
        str.Append(", '" & EscapaSql(_NNFe) & "' ")
        str.Append(", '" & EscapaSql(_Nome) & "'")
        str.Append(", '" & EscapaSql(_Documento) & "'")
        str.Append(", '" & EscapaSql(_CFOP) & "'")
        str.Append(", '" & EscapaSql(_valor) & "' ")
        str.Append(", '" & EscapaSql(_DescontoV) & "' ")
        str.Append(", '" & EscapaSql(_Usuario) & "' ")
        str.Append(", '" & EscapaSql(_controle) & "' ")
        str.Append(" ); ")

        Dim con As New ClConBanco

        ' Runs through ExecutaComando, unlike the reader-returning methods.
        con.ExecutaComando(str.ToString)

    End Sub

    Public Function AtunUENFePed(ByVal nome As String) As SqlClient.SqlDataReader


        ' Stores _NNFe and the server time on the pedidofranquia row whose Sequencia matches the
        ' trimmed argument.
        Dim strSQL As String = "update pedidofranquia set UENFe = '" & EscapaSql(_NNFe) & "', DtUENFe = Getdate() where Sequencia = '" & EscapaSql(Trim(nome)) & "'"


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function AtunNFePedido(ByVal nome As String) As SqlClient.SqlDataReader


        ' Besides NFe and DtNFe, this copies _Sequencia into SeqNFe. The row is chosen by
        ' Sequencia, a different column.
        Dim strSQL As String = "update pedidofranquia set NFe = '" & EscapaSql(_NNFe) & "', DtNFe = Getdate(),  SeqNFe = '" & EscapaSql(_Sequencia) & "' where Sequencia = '" & EscapaSql(Trim(nome)) & "'"

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function AtuNumeracaoNfe(ByVal nome As String) As SqlClient.SqlDataReader


        ' Reads and increments NumNFe in one UPDATE with no WHERE clause, so each Empresa row
        ' advances by 1.
        Dim strSQL As String = "update empresa set NumNFe = numnfe+1"


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function AtuNumNfeLojas(ByVal nome As String) As SqlClient.SqlDataReader


        ' Advances one branch's own counter NumNotaE, chosen by cnpj.
        Dim strSQL As String = "update filiais set NumNotaE = NumNotaE+1 where cnpj ='" & EscapaSql(nome) & "'"


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function AtuNumeracaoCompra(ByVal nome As String) As SqlClient.SqlDataReader


        ' Same single-statement increment as AtuNumeracaoNfe, for NumPedCompra.
        Dim strSQL As String = "update empresa set NumPedCompra = NumPedCompra+1"


        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

    Public Function ListaMunicipios(ByRef strDescricao As String) As DataSet

        Dim str As New Text.StringBuilder

        str.Append("  SELECT  UF, cUF+cMunicipio as CodigoM, Municipio")
        str.Append(" FROM CMunicipios ")
        ' Prefix search: "Rio" matches "Rio Branco". An empty description becomes '%' and lists
        ' every row with a non-null Municipio.
        str.Append(" where  Municipio Like '" & EscapaSql(Trim(strDescricao)) & "%' order by municipio")

        Dim con As New ClConBanco

        Return con.RetornaDataSet(str.ToString)

    End Function

    Public Function PesqPediRecebido(ByVal nome As String) As SqlClient.SqlDataReader


        ' Returns the lines of a purchase order only when their estatus is 'R'.
        Dim strSQL As String = "select * from PedidoCompra where numpedido = '" & EscapaSql(Trim(nome)) & "' and estatus = 'R' "

        Dim Conta As New ClConBanco


        Return Conta.RetornaDataReader(strSQL.ToString())


    End Function

End Class
