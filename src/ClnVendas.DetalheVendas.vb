Imports System.Data.SqlClient
Imports System.Data
Imports System.Text
Partial Public Class ClnVendas

    ''' <summary>
    ''' Builds a per-product report over the _Data to _Data2 window and returns it through
    ''' ClConBanco.RetornaDataSet. Both ends are inclusive because each bound uses &gt;= or &lt;=.
    ''' _Data and _Data2 go into the SQL as quoted text, so each date comparison depends on how the
    ''' database converts that text.
    ''' </summary>
    Public Function LstVendasFra(ByRef strDescricao As String) As DataSet
        Dim objConexao As ClConBanco
        Dim strSQL As New StringBuilder
        ' Each isnull(subquery,0) turns a product with no matching rows into 0 instead of NULL.
        ' Vendido matches a det_Venda row when the first 8 characters of cod_pro equal the product
        ' barcode, so a sale coded 12345678AB counts for product 12345678; only estatus 'A' rows
        ' count. RecebAvu sums the ten receipt quantity columns. RecebCompra counts PedidoCompra
        ' rows by Registro date with Estatus '*' and Controle 'E'.
        strSQL.Append("  select Produtos.codbarras as Barras, produtos.Descricao, sum(Produtos.qtd01 + Produtos.qtd02 + Produtos.qtd03 + Produtos.qtd04 + Produtos.qtd05 + Produtos.qtd06 + Produtos.qtd07 + Produtos.qtd08 + Produtos.qtd09 + Produtos.qtd10) as Estoque, isnull((select SUM(qtd) from det_Venda where LEFT(cod_pro,8) = Produtos.codbarras and Det_Venda.estatus = 'A' and det_Venda.Data >= '" & _Data & "' and det_Venda.Data <= '" & _Data2 & "'),0) as Vendido, isnull((select sum(Recebimento.qtd01 + Recebimento.qtd02 + Recebimento.qtd03 + Recebimento.qtd04 + Recebimento.qtd05 + Recebimento.qtd06 + Recebimento.qtd07 + Recebimento.qtd08 + Recebimento.qtd09 + Recebimento.qtd10)  from Recebimento where Recebimento.CodBarras = Produtos.codbarras and Recebimento.Data >= '" & _Data & "' and Recebimento.Data <= '" & _Data2 & "'),0) as RecebAvu, isnull((select sum(PedidoCompra.Qtd)  from PedidoCompra where PedidoCompra.Produto = Produtos.codbarras and PedidoCompra.Registro >= '" & _Data & "' and PedidoCompra.Registro <= '" & _Data2 & "' and PedidoCompra.Estatus='*' and PedidoCompra.Controle = 'E'),0) as RecebCompra")
        strSQL.Append(" from Produtos")
        ' Grouping by every plain column lets Estoque sum qtd01..qtd10 per group. Products sharing
        ' barcode, description, cost, price and qtd fall into one row. The subqueries stay valid
        ' because they only reference Produtos.codbarras, a grouped column.
        strSQL.Append(" group by Produtos.codbarras, Produtos.descricao, produtos.Custo, produtos.venda, produtos.qtd order by Produtos.codbarras")

        objConexao = New ClConBanco

        Return objConexao.RetornaDataSet(strSQL.ToString())


    End Function

    ''' <summary>
    ''' Uses the same window and matching rules as LstVendasFra, but Estoque is only qtd01, and
    ''' purchases are dated by DataEntre with Estatus 'R'. Each row also carries average purchase
    ''' cost, sale price and sales value. The three branches differ only in which price column
    ''' becomes Venda, so a change to one query has to be copied to the other two.
    ''' </summary>
    Public Function LstV(ByRef strDescricao As String) As DataSet
        Dim objConexao As ClConBanco
        Dim strSQL As New StringBuilder

        ' _Origem chooses the price list: 1 reads venda2, 2 reads venda3, and any other value
        ' reads venda. In that last branch the column keeps the name venda instead of the alias
        ' Venda.
        If _Origem = 1 Then

            ' MCusto averages PedidoCompra.valor over the same receipts that feed RecebCompra and
            ' falls back to produtos.custo when there are none. Purchases at 10 and 14 give 12; no
            ' purchases give the product cost. TotCusto is the constant 0.00, TotVenda sums qty *
            ' valor of the matching sales, and a NULL atuest comes back as an empty string.
            strSQL.Append("  select Produtos.codbarras as Barras, produtos.Descricao, Produtos.qtd01 as Estoque, isnull((select SUM(qtd) from det_Venda where LEFT(cod_pro,8) = Produtos.codbarras and Det_Venda.estatus = 'A' and det_Venda.Data >= '" & _Data & "' and det_Venda.Data <= '" & _Data2 & "'),0) as Vendido, isnull((select sum(Recebimento.qtd01 + Recebimento.qtd02 + Recebimento.qtd03 + Recebimento.qtd04 + Recebimento.qtd05 + Recebimento.qtd06 + Recebimento.qtd07 + Recebimento.qtd08 + Recebimento.qtd09 + Recebimento.qtd10)  from Recebimento where Recebimento.CodBarras = Produtos.codbarras and Recebimento.Data >= '" & _Data & "' and Recebimento.Data <= '" & _Data2 & "'),0) as RecebAvu, isnull((select sum(PedidoCompra.Qtd)  from PedidoCompra where PedidoCompra.Produto = Produtos.codbarras and PedidoCompra.DataEntre >= '" & _Data & "' and PedidoCompra.DataEntre <= '" & _Data2 & "' and PedidoCompra.Estatus='R' and PedidoCompra.Controle = 'E'),0) as RecebCompra, isnull((select avg(PedidoCompra.valor)  from PedidoCompra where PedidoCompra.Produto = Produtos.codbarras and PedidoCompra.DataEntre >= '" & _Data & "' and PedidoCompra.DataEntre <= '" & _Data2 & "' and PedidoCompra.Estatus='R' and PedidoCompra.Controle = 'E'), produtos.custo) as MCusto , produtos.venda2 as Venda, 0.00 as TotCusto, isnull((select SUM(qtd * valor ) from det_Venda where LEFT(cod_pro,8) = Produtos.codbarras and Det_Venda.estatus = 'A' and det_Venda.Data >= '" & _Data & "' and det_Venda.Data <= '" & _Data2 & "'),0) As TotVenda, isnull(atuest,'') as AtuEst")
            strSQL.Append(" from Produtos")
            ' The group by must list the same price column the select reads (venda2 here), plus
            ' qtd01 and isnull(atuest,''), or SQL Server rejects the query. The repeated
            ' produtos.Custo has no effect.
            strSQL.Append(" group by Produtos.codbarras, Produtos.descricao, produtos.Custo, produtos.venda2, produtos.qtd01, produtos.Custo, isnull(atuest,'') order by Produtos.codbarras")

        ElseIf _Origem = 2 Then

            strSQL.Append("  select Produtos.codbarras as Barras, produtos.Descricao, Produtos.qtd01 as Estoque, isnull((select SUM(qtd) from det_Venda where LEFT(cod_pro,8) = Produtos.codbarras and Det_Venda.estatus = 'A' and det_Venda.Data >= '" & _Data & "' and det_Venda.Data <= '" & _Data2 & "'),0) as Vendido, isnull((select sum(Recebimento.qtd01 + Recebimento.qtd02 + Recebimento.qtd03 + Recebimento.qtd04 + Recebimento.qtd05 + Recebimento.qtd06 + Recebimento.qtd07 + Recebimento.qtd08 + Recebimento.qtd09 + Recebimento.qtd10)  from Recebimento where Recebimento.CodBarras = Produtos.codbarras and Recebimento.Data >= '" & _Data & "' and Recebimento.Data <= '" & _Data2 & "'),0) as RecebAvu, isnull((select sum(PedidoCompra.Qtd)  from PedidoCompra where PedidoCompra.Produto = Produtos.codbarras and PedidoCompra.DataEntre >= '" & _Data & "' and PedidoCompra.DataEntre <= '" & _Data2 & "' and PedidoCompra.Estatus='R' and PedidoCompra.Controle = 'E'),0) as RecebCompra, isnull((select avg(PedidoCompra.valor)  from PedidoCompra where PedidoCompra.Produto = Produtos.codbarras and PedidoCompra.DataEntre >= '" & _Data & "' and PedidoCompra.DataEntre <= '" & _Data2 & "' and PedidoCompra.Estatus='R' and PedidoCompra.Controle = 'E'),produtos.custo) as MCusto , produtos.venda3 as Venda, 0.00 as TotCusto, isnull((select SUM(qtd * valor ) from det_Venda where LEFT(cod_pro,8) = Produtos.codbarras and Det_Venda.estatus = 'A' and det_Venda.Data >= '" & _Data & "' and det_Venda.Data <= '" & _Data2 & "'),0) As TotVenda, isnull(atuest,'') as AtuEst")
            strSQL.Append(" from Produtos")
            strSQL.Append(" group by Produtos.codbarras, Produtos.descricao, produtos.Custo, produtos.venda3, produtos.qtd01, produtos.Custo, isnull(atuest,'') order by Produtos.codbarras")

        Else

            strSQL.Append("  select Produtos.codbarras as Barras, produtos.Descricao, Produtos.qtd01 as Estoque, isnull((select SUM(qtd) from det_Venda where LEFT(cod_pro,8) = Produtos.codbarras and Det_Venda.estatus = 'A' and det_Venda.Data >= '" & _Data & "' and det_Venda.Data <= '" & _Data2 & "'),0) as Vendido, isnull((select sum(Recebimento.qtd01 + Recebimento.qtd02 + Recebimento.qtd03 + Recebimento.qtd04 + Recebimento.qtd05 + Recebimento.qtd06 + Recebimento.qtd07 + Recebimento.qtd08 + Recebimento.qtd09 + Recebimento.qtd10)  from Recebimento where Recebimento.CodBarras = Produtos.codbarras and Recebimento.Data >= '" & _Data & "' and Recebimento.Data <= '" & _Data2 & "'),0) as RecebAvu, isnull((select sum(PedidoCompra.Qtd)  from PedidoCompra where PedidoCompra.Produto = Produtos.codbarras and PedidoCompra.DataEntre >= '" & _Data & "' and PedidoCompra.DataEntre <= '" & _Data2 & "' and PedidoCompra.Estatus='R' and PedidoCompra.Controle = 'E'),0) as RecebCompra, isnull((select avg(PedidoCompra.valor)  from PedidoCompra where PedidoCompra.Produto = Produtos.codbarras and PedidoCompra.DataEntre >= '" & _Data & "' and PedidoCompra.DataEntre <= '" & _Data2 & "' and PedidoCompra.Estatus='R' and PedidoCompra.Controle = 'E'),produtos.custo) as MCusto , produtos.venda, 0.00 as TotCusto, isnull((select SUM(qtd * valor ) from det_Venda where LEFT(cod_pro,8) = Produtos.codbarras and Det_Venda.estatus = 'A' and det_Venda.Data >= '" & _Data & "' and det_Venda.Data <= '" & _Data2 & "'),0) As TotVenda, isnull(atuest,'') as AtuEst")
            strSQL.Append(" from Produtos")
            strSQL.Append(" group by Produtos.codbarras, Produtos.descricao, produtos.Custo, produtos.venda, produtos.qtd01, produtos.Custo, isnull(atuest,'')  order by Produtos.codbarras")

        End If

        objConexao = New ClConBanco

        Return objConexao.RetornaDataSet(strSQL.ToString())


    End Function

    ''' <summary>
    ''' Returns per-size stock (Qt01 to Qt10) for the one barcode in strDescricao, with single
    ''' quotes doubled before it enters the SQL literal. ProdLoja is joined to Produtos on color and
    ''' to Cores for the color description. Both ProdLoja.barras and Produtos.codbarras must equal
    ''' that barcode.
    ''' </summary>
    Public Function DetLstVenDet(ByRef strDescricao As String) As DataSet
        Dim objConexao As ClConBanco
        Dim strSQL As New StringBuilder

        ' Exactly three spaces in _Origem means every store, and quantities are summed across
        ' stores into one row per color. Any other value, an empty string included, takes the
        ' per-store branch.
        If _Origem = "   " Then
            strSQL.Append("  select prodloja.barras as Codbarras, Produtos.DigCor as Dig, cores.descricao as Cor, Produtos.descricao, sum(ProdLoja.qtd01) as Qt01,sum(ProdLoja.qtd02) as Qt02,sum(ProdLoja.qtd03) as Qt03,sum(ProdLoja.qtd04) as Qt04,sum(ProdLoja.qtd05) as Qt05,sum(ProdLoja.qtd06) as Qt06,sum(ProdLoja.qtd07) as Qt07,sum(ProdLoja.qtd08) as Qt08,sum(ProdLoja.qtd09) as Qt09,sum(ProdLoja.qtd10) as Qt10")
            strSQL.Append(" from ProdLoja ,Produtos, Cores  where Prodloja.barras = '" & Replace(strDescricao, "'", "''") & "' and Prodloja.Cor = Produtos.Cor and Produtos.Cor = Cores.codigo and Produtos.codbarras = '" & Replace(strDescricao, "'", "''") & "'")
            strSQL.Append(" group by prodloja.barras, Produtos.DigCor, Cores.descricao, Produtos.descricao")
        Else
            strSQL.Append("  select prodloja.barras as Codbarras, Produtos.DigCor as Dig, cores.descricao as Cor, Produtos.descricao, sum(ProdLoja.qtd01) as Qt01,sum(ProdLoja.qtd02) as Qt02,sum(ProdLoja.qtd03) as Qt03,sum(ProdLoja.qtd04) as Qt04,sum(ProdLoja.qtd05) as Qt05,sum(ProdLoja.qtd06) as Qt06,sum(ProdLoja.qtd07) as Qt07,sum(ProdLoja.qtd08) as Qt08,sum(ProdLoja.qtd09) as Qt09,sum(ProdLoja.qtd10) as Qt10, prodloja.loja")
            ' _Origem is placed unquoted as the store number. prodloja.loja is added to the select
            ' and the group by so each store keeps its own row.
            strSQL.Append("  from ProdLoja ,Produtos, Cores  where Prodloja.barras = '" & Replace(strDescricao, "'", "''") & "' and Prodloja.Cor = Produtos.Cor and Produtos.Cor = Cores.codigo and prodloja.loja = " & _Origem & " and Produtos.codbarras = '" & Replace(strDescricao, "'", "''") & "'")
            strSQL.Append(" group by prodloja.barras, Produtos.DigCor, Cores.descricao, Produtos.descricao, prodloja.loja")
        End If


        objConexao = New ClConBanco

        Return objConexao.RetornaDataSet(strSQL.ToString())
    End Function

    Public Function DetLstVendas(ByRef strDescricao As String) As DataSet
        Dim objConexao As ClConBanco
        Dim strSQL As New StringBuilder

        ' Any non-empty text, spaces included, takes the single-store branch; only an empty string
        ' reports all stores.
        If strDescricao <> "" Then
            ' Per is the margin on price: custo 30 and venda 50 give Margem 20 and Per 1 - 30/50 =
            ' 0.4. When venda is 0 the iif divides by 1, so custo 30 yields Per -29 rather than a
            ' division error. TotCusto and TotVenda multiply unit cost and price by store stock,
            ' which isnull sets to 0 when there are no ProdLoja rows. Ult_Entrada is the latest
            ' Movimento date with entrega '/' and origem equal to destino for that store, or NULL
            ' when there is none.
            strSQL.Append(" select Produtos.codbarras as Barras, Produtos.Referencia as Ref, produtos.descricao, (produtos.custo * isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = @loja),0)) As TotCusto, (produtos.venda * isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = @loja),0)) As TotVenda, Produtos.custo, produtos.venda, (Produtos.venda - produtos.custo) as Margem, (1 - (Produtos.custo/iif(produtos.venda=0,1,produtos.venda))) as Per, isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = @loja),0) as Estoque, isnull((select SUM(qtd) from CadVenda where LEFT(codbarras,8) = Produtos.codbarras and CadVenda.Data >= @data and CadVenda.Data <= @data2 and cadvenda.loja = @loja),0) as Vendas, (select MAX(data) from Movimento where Movimento.codbarras  = Produtos.codbarras  and entrega = '/' and movimento.destino = @loja and Movimento.origem = Movimento.destino ) as Ult_Entrada, produtos.cod_ncm as NCM")
            ' Joining Cores drops products whose Cor has no Cores row; the group by below
            ' collapses any repeated matches.
            strSQL.Append(" from Produtos, Cores  where Produtos .Grupo = @familia and Produtos .Cor = Cores .codigo ")
        Else
            strSQL.Append(" select Produtos.codbarras as Barras, Produtos.Referencia as Ref, produtos.descricao, (produtos.custo * isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras),0)) As TotCusto, (produtos.Venda * isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras),0)) As TotVenda, Produtos.custo, produtos.venda, (Produtos.venda - produtos.custo) as Margem, (1 - (Produtos.custo/iif(produtos.venda=0,1,produtos.venda))) as Per, isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras),0) as Estoque, isnull((select SUM(qtd) from CadVenda where LEFT(codbarras,8) = Produtos.codbarras and CadVenda.Data >= @data and CadVenda.Data <= @data2),0) as Vendas, (select MAX(data) from Movimento where Movimento.codbarras  = Produtos.codbarras  and entrega = '/' and Movimento.origem = Movimento.destino ) as Ult_Entrada, produtos.cod_ncm as NCM")
            ' Without a store, products whose venda is 0 or less are left out, and stock, sales
            ' and last entry are taken over all stores.
            strSQL.Append(" from Produtos, Cores  where Produtos .Grupo = @familia and Produtos .Cor = Cores .codigo and produtos.venda > 0 ")
        End If

        ' This one group by serves both branches, so every plain column in either select must stay
        ' listed here.
        strSQL.Append(" group by Produtos.codbarras, Produtos.Referencia, Produtos.descricao, produtos.custo, produtos.venda, produtos.cod_ncm order by Produtos.codbarras")

        objConexao = New ClConBanco

        ' All four parameters are sent on both branches; the all-stores query never references
        ' @loja.
        Return objConexao.RetornaDataSet(strSQL.ToString(), New SqlParameter("@loja", strDescricao), New SqlParameter("@familia", _Familia), New SqlParameter("@data", _Data), New SqlParameter("@data2", _Data2))

    End Function

    ''' <summary>
    ''' Lists products with their stock, a discounted cost valuation and the six price columns.
    ''' strDescricao is a store code, or three spaces for all stores. _DescontoP is a percentage
    ''' written straight into the SQL text.
    ''' </summary>
    Public Function LstProdutos(ByRef strDescricao As String) As DataSet
        Dim objConexao As ClConBanco
        Dim strSQL As New StringBuilder

        ' The store code goes unquoted into the ProdLoja.Loja comparisons, so it has to be a
        ' number the database accepts.
        If strDescricao <> "   " Then
            ' Dividing by 100.0 rather than 100 keeps the percentage from integer division. With
            ' _DescontoP 30, stock 10 and custo 20, EstoquePer is 3, CustoPer is 6, TotCusto is 60
            ' and Perc is the text '30%'.
            strSQL.Append(" select Produtos.codbarras as Barras, Produtos.Referencia as Ref, produtos.descricao, Familias.descricao as Familia, Fornecedor.nomefantasia as Fornecedor, isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = " & strDescricao & "),0) as Estoque, isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10)* (" & _DescontoP & " / 100.0) from ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = " & strDescricao & "),0) as EstoquePer, produtos.custo, '" & _DescontoP & "%' as Perc, (produtos.custo * (" & _DescontoP & " / 100.0)) as CustoPer , ((produtos.custo * (" & _DescontoP & " / 100.0)) * isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = " & strDescricao & "),0)) As TotCusto, produtos.Venda as Pc1, produtos.Venda2 as Pc2, produtos.Venda3 as Pc3, produtos.PcFran1 as PcF1, produtos.PcFran2 as PcF2, produtos.PcFran3 as PcF3")

            ' _Fornec is tested untrimmed but sent trimmed, so a value of only spaces adds the
            ' filter with an empty supplier code. _Fornec must not be Nothing, since its Length is
            ' read directly. Suppliers match on Fornecedor.cod_aux, so a product whose supplier
            ' code has no such row is dropped.
            If _Fornec.Length > 0 Then
                strSQL.Append(" from Produtos, Fornecedor, Familias  where Produtos.Fornecedor = Fornecedor.cod_aux and Produtos.Fornecedor = @fornec and Produtos.Grupo = Familias.codigo ")
            Else
                strSQL.Append(" from Produtos, Fornecedor, Familias  where Produtos.Fornecedor = Fornecedor.cod_aux and Produtos.Grupo = Familias.codigo ")
            End If
        Else
            strSQL.Append(" select Produtos.codbarras as Barras, Produtos.Referencia as Ref, produtos.descricao, Familias.descricao as Familia, Fornecedor.nomefantasia as Fornecedor, isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras),0) as Estoque, isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10)* (" & _DescontoP & " / 100.0) from ProdLoja where ProdLoja.barras = Produtos.codbarras),0) as EstoquePer, produtos.custo, '" & _DescontoP & "%' as Perc, (produtos.custo * (" & _DescontoP & " / 100.0)) as CustoPer , ((produtos.custo * (" & _DescontoP & " / 100.0)) * isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras),0)) As TotCusto, produtos.Venda as Pc1, produtos.Venda2 as Pc2, produtos.Venda3 as Pc3, produtos.PcFran1 as PcF1, produtos.PcFran2 as PcF2, produtos.PcFran3 as PcF3")

            If _Fornec.Length > 0 Then
                strSQL.Append(" from Produtos, Fornecedor, Familias  where Produtos.Fornecedor = Fornecedor.cod_aux and Produtos.Fornecedor = @fornec and Produtos.Grupo = Familias.codigo")
            Else
                strSQL.Append(" from Produtos, Fornecedor, Familias  where Produtos.Fornecedor = Fornecedor.cod_aux and Produtos.Grupo = Familias.codigo")
            End If
        End If

        strSQL.Append(" group by Produtos.codbarras, Produtos.Referencia, Produtos.descricao, produtos.custo, Fornecedor.nomefantasia, Familias.descricao, produtos.Venda, produtos.Venda2, produtos.Venda3, produtos.PcFran1, produtos.PcFran2, produtos.PcFran3   order by Produtos.codbarras")

        objConexao = New ClConBanco

        ' @fornec is always supplied; it only takes effect in the branches whose where clause
        ' names it.
        Return objConexao.RetornaDataSet(strSQL.ToString(), New SqlParameter("@fornec", Trim(_Fornec)))

    End Function

    ''' <summary>
    ''' Lists products of family _Familia that have an AtribPro row and either nonzero stock or
    ''' nonzero sales between _Data and _Data2. Figures are limited to one store unless strDescricao
    ''' is three spaces. _Familia and the dates go in as quoted text, and the store code goes in
    ''' unquoted.
    ''' </summary>
    Public Function DetLstVAtributos(ByRef strDescricao As String) As DataSet
        Dim objConexao As ClConBanco
        Dim strSQL As New StringBuilder

        If strDescricao <> "   " Then
            ' Margem, Per and the 8-character barcode prefix match for CadVenda work as in
            ' DetLstVendas. Here the store and dates are literal values in the SQL text rather
            ' than parameters.
            strSQL.Append(" select Produtos.codbarras as Barras, Produtos.Referencia as Ref, produtos.descricao, Produtos.custo, produtos.venda, (Produtos.venda - produtos.custo) as Margem, (1 - (Produtos.custo/iif(produtos.venda=0,1,produtos.venda))) as Per, isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = " & strDescricao & "),0) as Estoque, isnull((select SUM(qtd) from CadVenda where LEFT(codbarras,8) = Produtos.codbarras and CadVenda.Data >= '" & _Data & "' and CadVenda.Data <= '" & _Data2 & "' and cadvenda.loja = " & strDescricao & "),0) as Vendas")
            ' The stock ceiling uses the raw SUM without isnull. A product with no ProdLoja rows
            ' for the store compares NULL < _Maximo, which is not true, so it is dropped even if
            ' it sold. With _Maximo 10, stock 0 and 5 sold, the row stays; stock 12 drops it. Text
            ' in _comaSql lands right after the _Maximo value, ahead of the group by.
            strSQL.Append(" from Produtos, Cores,AtribFam, AtribPro  where  AtribPro.Barras = Produtos.codbarras and  Produtos .Grupo = '" & _Familia & "' and Produtos .Cor = Cores .codigo and (isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = " & strDescricao & "),0) <> 0 or isnull((select SUM(qtd) from CadVenda where LEFT(codbarras,8) = Produtos.codbarras and CadVenda.Data >= '" & _Data & "' and CadVenda.Data <= '" & _Data2 & "' and cadvenda.loja = " & strDescricao & "),0) <> 0) and (select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = " & strDescricao & ") < " & _Maximo & _comaSql)
        Else
            strSQL.Append(" select Produtos.codbarras as Barras, Produtos.Referencia as Ref, produtos.descricao, Produtos.custo, produtos.venda, (Produtos.venda - produtos.custo) as Margem, (1 - (Produtos.custo/iif(produtos.venda=0,1,produtos.venda))) as Per, isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras),0) as Estoque, isnull((select SUM(qtd) from CadVenda where LEFT(codbarras,8) = Produtos.codbarras and CadVenda.Data >= '" & _Data & "' and CadVenda.Data <= '" & _Data2 & "'),0) as Vendas")
            strSQL.Append(" from Produtos, Cores,AtribFam, AtribPro  where  AtribPro.Barras = Produtos.codbarras and Produtos .Grupo = '" & _Familia & "' and Produtos .Cor = Cores .codigo and (isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras),0) <> 0 or isnull((select SUM(qtd) from CadVenda where LEFT(codbarras,8) = Produtos.codbarras  and CadVenda.Data >= '" & _Data & "' and CadVenda.Data <= '" & _Data2 & "'),0) <> 0) and (select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras) < " & _Maximo & _comaSql)
        End If


        ' Grouping by the product columns collapses the repeated rows the joins can produce for
        ' one product, such as several AtribPro rows for the same barcode.
        strSQL.Append(" group by Produtos.codbarras, Produtos.Referencia, Produtos.descricao, produtos.custo, produtos.venda order by Produtos.codbarras")

        objConexao = New ClConBanco

        Return objConexao.RetornaDataSet(strSQL.ToString())

    End Function

End Class
