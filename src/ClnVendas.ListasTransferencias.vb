' Builds read-only report queries over sales, cash, stock transfers, receipts and franchise
' orders, and returns each result as a DataSet. Every method assembles one SQL string in a
' StringBuilder, creates a new ClConBanco and hands the text to RetornaDataSet. Filter values come
' from the strDescricao argument and from the instance fields _Data, _Data2, _Documento, _Destino
' and _Origem, so callers must set the fields a method reads before calling it. Each value placed
' in a literal first has its single quotes doubled, so O'Neil becomes O''Neil and stays inside the
' quoted literal.
Imports System.Text

Partial Public Class ClnVendas

    ''' <summary>
    ''' Totals net cash per payment form between two dates. strDescricao (trimmed) is the lower
    ''' bound and _Data the upper, both inclusive. Credito is valor minus troco summed per form, so
    ''' a 50 payment with 5 change adds 45. Only forms whose tipoforma is 'V' are kept, and rows are
    ''' sorted by form name descending.
    ''' </summary>
    Public Function ListaSVCaixa(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" SELECT  formapgto.forma, sum(caixa.valor - caixa.troco) as Credito")
        strSQL.Append(" from caixa, formapgto ")
        strSQL.Append(" WHERE caixa.dataoper >= '" + Replace(Trim(strDescricao), "'", "''") + "' and caixa.dataoper <= '" + Replace(_Data, "'", "''") + "' and caixa.formapgt = formapgto.codigo and tipoforma = 'V' group by forma,tipoforma order by formapgto.forma desc")
        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Sums quantity and revenue per product family and store for sales dated from strDescricao
    ''' through _Data. A sale row matches a product when its first 8 barcode characters equal
    ''' produtos.codbarras and its last 2 equal produtos.digcor. For a 10-character code such as
    ''' ABCDEFGH12, that means ABCDEFGH and 12. Total is qtd times venda summed, so 3 units at 20
    ''' add 60. Rows are ordered by family, then by quantity descending.
    ''' </summary>
    Public Function LEstGrup(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" SELECT  familias.descricao as Familia, Filiais.nomefantasia as Loja, Sum(cadvenda.qtd) as qtd, sum(cadvenda.qtd * cadvenda.venda) as Total")
        strSQL.Append(" FROM cadvenda, produtos, familias, filiais")
        strSQL.Append(" where Left(cadvenda.codbarras,8) = produtos.codbarras  and right(cadvenda.codbarras,2) = produtos.digcor  and cadvenda.loja = filiais.cod_fil and produtos.grupo = familias.codigo and cadvenda.data >= '" + Replace(strDescricao, "'", "''") + "' and cadvenda.data <= '" + Replace(_Data, "'", "''") + "' group by familias.descricao, Filiais.nomefantasia order by familias.descricao, qtd desc")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Ranks suppliers by units sold in the date range strDescricao to _Data, counting only sale
    ''' rows with qtd above zero. Sale rows join to products with the same 8-plus-2 barcode split
    ''' used by LEstGrup.
    ''' </summary>
    Public Function LEstForcR(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        ' Est adds the ten size quantity columns of prodloja for the supplier's products and has
        ' no date filter. Lucratividade averages venda/(custo+0.0001)-1 over matching sales rows,
        ' matched on the first 8 barcode characters only. Sum over COUNT(*) gives the mean. The
        ' 0.0001 keeps a zero cost from dividing by zero. For venda 15 and custo 10 a row gives
        ' about 0.5, while a zero cost gives about 149999.
        strSQL.Append(" SELECT  fornecedor.cod_aux as Cod_for, fornecedor.nomefantasia as Fornecedor, Sum(cadvenda.qtd) as qtd,(select sum(prodloja.qtd01+prodloja.qtd02+prodloja.qtd03+prodloja.qtd04+prodloja.qtd05+prodloja.qtd06+prodloja.qtd07+prodloja.qtd08+prodloja.qtd09+prodloja.qtd10) as Est from prodloja,produtos where  produtos.codbarras = prodloja.barras and produtos.cor = prodloja.cor and produtos.fornecedor = cod_aux) as Est, (select ((sum((cadvenda.venda / (produtos.custo + 0.0001) - 1) ))/COUNT(*)) from produtos,cadvenda where produtos.fornecedor = cod_aux and produtos.codbarras = Left(cadvenda.codbarras,8)and produtos.codbarras = Left(cadvenda.codbarras,8) and cadvenda.data >= '" + Replace(strDescricao, "'", "''") + "' and cadvenda.data <= '" + Replace(_Data, "'", "''") + "') as Lucratividade")
        strSQL.Append(" FROM cadvenda, produtos, fornecedor")
        strSQL.Append(" where Left(cadvenda.codbarras,8) = produtos.codbarras  and right(cadvenda.codbarras,2) = produtos.digcor  and produtos.fornecedor = fornecedor.cod_aux and cadvenda.data >= '" + Replace(strDescricao, "'", "''") + "' and cadvenda.data <= '" + Replace(_Data, "'", "''") + "' and cadvenda.qtd > 0 group by fornecedor.cod_aux,fornecedor.nomefantasia order by qtd desc")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Same supplier ranking, stock and margin columns as LEstForcR, but read from the vendas table
    ''' instead of cadvenda. The first column alias is lower-case cod_for here, unlike Cod_for
    ''' there, which matters to code that reads columns by name with case sensitivity.
    ''' </summary>
    Public Function LEstForcR_45(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" SELECT  fornecedor.cod_aux as cod_for, fornecedor.nomefantasia as Fornecedor, Sum(vendas.qtd) as qtd,(select sum(prodloja.qtd01+prodloja.qtd02+prodloja.qtd03+prodloja.qtd04+prodloja.qtd05+prodloja.qtd06+prodloja.qtd07+prodloja.qtd08+prodloja.qtd09+prodloja.qtd10) as Est from prodloja,produtos where  produtos.codbarras = prodloja.barras and produtos.cor = prodloja.cor and produtos.fornecedor = cod_aux) as Est, (select ((sum((vendas.venda / (produtos.custo + 0.0001) - 1) ))/COUNT(*)) from produtos,vendas where produtos.fornecedor = cod_aux and produtos.codbarras = Left(vendas.codbarras,8)and produtos.codbarras = Left(vendas.codbarras,8) and vendas.data >= '" + Replace(strDescricao, "'", "''") + "' and vendas.data <= '" + Replace(_Data, "'", "''") + "') as Lucratividade")
        strSQL.Append(" FROM vendas, produtos, fornecedor")
        strSQL.Append(" where Left(vendas.codbarras,8) = produtos.codbarras  and right(vendas.codbarras,2) = produtos.digcor  and produtos.fornecedor = fornecedor.cod_aux and vendas.data >= '" + Replace(strDescricao, "'", "''") + "' and vendas.data <= '" + Replace(_Data, "'", "''") + "' and vendas.qtd > 0 group by fornecedor.cod_aux,fornecedor.nomefantasia order by qtd desc")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Lists transfer movements whose entrega is exactly one space, one row per order, origin,
    ''' destination, product, entry date, reference and status. Qtd adds the ten size columns, so
    ''' sizes 2, 3 and 0 give 5. Movements join to products through movimento.codigo =
    ''' produtos.sequencia, not by barcode as in most other queries here.
    ''' </summary>
    Public Function ListaTransfer(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select movimento.pedido, movimento.origem, movimento.destino, produtos.descricao, movimento.datent as Data, movimento.referencia as Refer, sum(movimento.qtd01 + movimento.qtd02 + movimento.qtd03 + movimento.qtd04 + movimento.qtd05 + movimento.qtd06 + movimento.qtd07 + movimento.qtd08 + movimento.qtd09 + movimento.qtd10) as Qtd, movimento.entrega as St")
        strSQL.Append(" from movimento, produtos")
        strSQL.Append(" where entrega = ' ' and movimento.codigo = produtos.sequencia group by movimento.pedido, movimento.origem, movimento.destino, produtos.descricao, movimento.datent, movimento.referencia, movimento.entrega")


        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Returns raw movement rows, with all ten size quantities, dated on or after the trimmed
    ''' strDescricao whose confirma is 'A'. There is no upper date bound.
    ''' </summary>
    Public Function ListaTrLoja(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select movimento.sequencia, movimento.pedido, movimento.data, movimento.codigo, movimento.cor, movimento.qtd01, movimento.qtd02, movimento.qtd03, movimento.qtd04, movimento.qtd05, movimento.qtd06, movimento.qtd07, movimento.qtd08, movimento.qtd09, movimento.qtd10, movimento.usuario, movimento.destino")
        strSQL.Append(" from movimento")
        strSQL.Append(" where movimento.data >= '" + Replace(Trim(strDescricao), "'", "''") + "' and confirma = 'A'")


        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Returns raw receipt rows dated on or after the trimmed strDescricao with estatus 'A',
    ''' including the ten size quantities and the user.
    ''' </summary>
    Public Function ListaRecebe(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select recebimento.sequencia, recebimento.documento, recebimento.data, recebimento.codbarras, recebimento.cor, recebimento.qtd01, recebimento.qtd02, recebimento.qtd03, recebimento.qtd04, recebimento.qtd05, recebimento.qtd06, recebimento.qtd07, recebimento.qtd08, recebimento.qtd09, recebimento.qtd10, recebimento.usuario")
        strSQL.Append(" from recebimento")
        strSQL.Append(" where recebimento.data >= '" + Replace(Trim(strDescricao), "'", "''") + "' and estatus = 'A'")


        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Lists unconfirmed movement lines (confirma other than 'A') for exactly the date in
    ''' strDescricao, with product reference and description. The colour match uses produtos.digcor
    ''' here, while the later movement queries match movimento.cor against produtos.cor.
    ''' </summary>
    Public Function ListaRecebeP(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select Movimento .pedido , movimento.destino , produtos.referencia , Movimento .codbarras as Barras, produtos.descricao, movimento.data, movimento.qtd01, movimento.qtd02, movimento.qtd03, movimento.qtd04, movimento.qtd05, movimento.qtd06, movimento.qtd07, movimento.qtd08, movimento.qtd09, movimento.qtd10")
        strSQL.Append(" from Movimento, Produtos")
        strSQL.Append(" where  movimento.confirma  <> 'A' and movimento.data = '" + Replace(strDescricao, "'", "''") + "' and Movimento .codbarras = Produtos .codbarras and movimento.cor = produtos.digcor")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Summarises franchise orders one row per order and status group, for order dates from _Data
    ''' through _Data2. strDescricao is a CNPJFra prefix via LIKE, so 1234 matches any CNPJ
    ''' beginning with 1234. Valor and Comissao use delivered Ent, while Previsao and PrevCom use
    ''' ordered Qtd. With Qtd 10, Ent 6, valor 20 and comissao 3 this gives 120, 200, 30 and 18.
    ''' Nullable status flags are turned into '' so the grid sees text rather than NULL.
    ''' </summary>
    Public Function LstFranqPedAgru(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select PedidoFranquia.Pedido,PedidoFranquia.Data,PedidoFranquia.CNPJFra, PedidoFranquia.Empresa, SUM(PedidoFranquia.Ent * PedidoFranquia.valor) as Valor, SUM(PedidoFranquia.Qtd * PedidoFranquia.valor) as Previsao, SUM(PedidoFranquia.Qtd * PedidoFranquia.Comissao ) as PrevCom, SUM(PedidoFranquia.Ent * PedidoFranquia.Comissao ) as Comissao, Fornecedor.nomefantasia as Fornecedor, PedidoFranquia.Estatus as St, isnull(PedidoFranquia.Impresso,'') as Imp, isnull(PedidoFranquia.Preparando,'') as Pre, isnull(PedidoFranquia.SEP,'') as SeP, PedidoFranquia.SeqNFe as NF, isnull(PedidoFranquia.NFP,'') as Com, Observacao as NColeta, isnull(PedidoFranquia.Despachado,'') as Desp, isnull(PedidoFranquia.SitPedido,'') as Pgto, cod_for as Cod")
        strSQL.Append(" from PedidoFranquia, Fornecedor ")
        ' The GROUP BY repeats isnull(...) for Preparando and Impresso exactly as written in the
        ' SELECT. SQL Server requires such expressions to match the grouped expression, so
        ' changing one side alone breaks the query.
        strSQL.Append(" where PedidoFranquia.Data >= '" + Replace(_Data, "'", "''") + "' and PedidoFranquia.Data <= '" + Replace(_Data2, "'", "''") + "' and PedidoFranquia.Fornecedor = Fornecedor.cod_For and PedidoFranquia.cnpjfra like '" + Replace(strDescricao, "'", "''") + "%' group by PedidoFranquia.Pedido, PedidoFranquia.Data, PedidoFranquia.CNPJFra, PedidoFranquia.Empresa, Fornecedor.nomefantasia, PedidoFranquia.Estatus,PedidoFranquia.SeqNFe,PedidoFranquia.NFP,isnull(PedidoFranquia.Preparando,''),PedidoFranquia.Sep,PedidoFranquia.SitPedido,isnull(PedidoFranquia.Impresso,''),PedidoFranquia.Despachado, Observacao, cod_for")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Returns one row per franchise order line in the same date range and CNPJ-prefix filter as
    ''' LstFranqPedAgru, joined to supplier and product. Custo is valor (NULL treated as 0) minus
    ''' comissao. TotBEx is Qtd times custo, TotFra is Qtd times valor, and Comissao is Qtd times
    ''' the difference between the two. With Qtd 5, valor 20 and custo 14 these are 70, 100 and 30.
    ''' DatEntre, DTVen, Par and ValorRec are constant columns with the same value on every row.
    ''' </summary>
    Public Function LstFranqPedidos(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select PedidoFranquia.Empresa, PedidoFranquia.Pedido,PedidoFranquia.Data,'' as DatEntre, Fornecedor.nomefantasia as Fornecedor, Produtos.Descricao as Produto, PedidoFranquia.Qtd, (isnull(PedidoFranquia.valor,0) - PedidoFranquia.comissao) as Custo, PedidoFranquia.Valor , (PedidoFranquia.Qtd * PedidoFranquia.custo) as TotBEx, (PedidoFranquia.Qtd * PedidoFranquia.valor) as TotFra, (PedidoFranquia.Qtd * (PedidoFranquia.valor - PedidoFranquia.custo)) as Comissao, '' as DTVen, 'Não' as Par, 0.0 as ValorRec, PedidoFranquia.Estatus as St, isnull(PedidoFranquia.NFP,'') as NF, isnull(PedidoFranquia.SEP,'') as SeP, isnull(PedidoFranquia.SitPedido,'') as Pgto, SeqNfe, DtNFe, NFe")
        strSQL.Append(" from PedidoFranquia, Fornecedor, Produtos ")
        strSQL.Append(" where PedidoFranquia.Data >= '" + Replace(_Data, "'", "''") + "' and PedidoFranquia.Data <= '" + Replace(_Data2, "'", "''") + "' and PedidoFranquia.Fornecedor = Fornecedor.cod_For and PedidoFranquia.Produto = Produtos.CodBarras and PedidoFranquia.cnpjfra like '" + Replace(strDescricao, "'", "''") + "%'")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Loads the lines of one franchise order, identified by the trimmed strDescricao as Pedido
    ''' together with _Documento as CNPJFra. Descricao prefers the order's own DescriPro and falls
    ''' back to the supplier product description when that is NULL. PCusto is valor minus comissao,
    ''' and Custo and CustoPed return the supplier-side and order-side cost with NULL shown as 0.
    ''' </summary>
    Public Function LstFranqPedDet(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select PedidoFranquia.Sequencia as Seq ,Produtos.codbarras as Barras, ISNULL (PedidoFranquia.DescriPro, ProdutoFor.Descricao) as Descricao , PedidoFranquia.qtd, PedidoFranquia.Ent, PedidoFranquia.valor, (isnull(PedidoFranquia.valor,0) - PedidoFranquia.comissao)  as PCusto, PedidoFranquia.comissao, PedidoFranquia.RegistroFra as Usuario, PedidoFranquia.Estatus as St, isnull(SeqProFor,'0') as SeqFor, isnull(PedidoFranquia.Referencia,'') as Referencia, isnull(PedidoFranquia.RefFornecedor,'') as RefFornecedor, isnull(ProdutoFor.Custo,0) as Custo, isnull(PedidoFranquia.Custo,0) as CustoPed")
        strSQL.Append(" from PedidoFranquia,Produtos, ProdutoFor")
        strSQL.Append(" where PedidoFranquia.Pedido  = '" + Replace(Trim(strDescricao), "'", "''") + "' and PedidoFranquia.CNPJFra  = '" + Replace(_Documento, "'", "''") + "'and PedidoFranquia.Produto = Produtos.codbarras and PedidoFranquia.SeqProFor = ProdutoFor.Sequencia")


        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Uses the same order-plus-_Documento filter and joins as LstFranqPedDet, but returns the
    ''' fiscal view of each line. That view holds NCM, CFOP and icm from the product, a line Total
    ''' of qtd times valor (4 at 12.5 gives 50), and the NFe fields with NULL shown as ''.
    ''' </summary>
    Public Function LstFranqNFDet(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select PedidoFranquia.Sequencia as Seq ,Produtos.codbarras as Barras, ISNULL (PedidoFranquia.DescriPro, ProdutoFor.Descricao) as Descricao , PedidoFranquia.qtd, PedidoFranquia.valor, (PedidoFranquia.qtd * PedidoFranquia.valor) as Total, Produtos.cod_NCM as NCM, Produtos.CFOP, Produtos.icm, isnull(PedidoFranquia.Referencia,'') as Referencia, isnull(PedidoFranquia.RefFornecedor,'') as RefFornecedor, isnull(PedidoFranquia.NFe,'') as NFe, isnull(PedidoFranquia.SeqNFe,'') as SeqNFe, isnull(PedidoFranquia.UENFe,'') as UltEvento")
        strSQL.Append(" from PedidoFranquia,Produtos, ProdutoFor")
        strSQL.Append(" where PedidoFranquia.Pedido  = '" + Replace(Trim(strDescricao), "'", "''") + "' and PedidoFranquia.CNPJFra  = '" + Replace(_Documento, "'", "''") + "'and PedidoFranquia.Produto = Produtos.codbarras and PedidoFranquia.SeqProFor = ProdutoFor.Sequencia")


        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Returns every carrier sorted by company name, with cod_tra exposed as Seq. No filter is
    ''' applied.
    ''' </summary>
    Public Function LstTransportadoras(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select cod_tra as Seq, razao, cnpj, ie as Insc_Est, im as Insc_Muni, telefone, contato")
        strSQL.Append(" from Transportadoras ")
        strSQL.Append(" order by razao")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Groups unconfirmed movements dated from strDescricao onward into one row per order, store
    ''' and supplier, with total pieces over the ten sizes. Only rows with unidade above zero and
    ''' destino equal to unidade are kept, i.e. rows recorded at the receiving store. Grouping also
    ''' includes movimento.origem, so one order with two origins yields two rows.
    ''' </summary>
    Public Function ListaRecebePedido(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select Movimento .pedido , filiais.nomefantasia, Fornecedor.nomefantasia as Fornecedor, movimento.data, sum(movimento.qtd01 + movimento.qtd02 + movimento.qtd03 + movimento.qtd04 + movimento.qtd05 + movimento.qtd06 + movimento.qtd07 + movimento.qtd08 + movimento.qtd09 + movimento.qtd10) as total, movimento.destino, movimento.entrega")
        strSQL.Append(" from Movimento, Produtos  , Fornecedor, Filiais")
        strSQL.Append(" where  movimento.confirma  <> 'A'  and movimento.unidade > 0 and movimento.destino = Movimento .unidade and movimento.data >= '" + Replace(strDescricao, "'", "''") + "' and Movimento .codbarras = Produtos.codbarras  and movimento.cor = produtos.cor  and Fornecedor.cod_for = Produtos.Fornecedor and  movimento.destino = filiais.cod_fil group by Movimento.pedido , movimento.origem, movimento.data, filiais.nomefantasia, Fornecedor.nomefantasia,  movimento.destino, movimento.entrega order by  movimento.data, filiais.nomefantasia, movimento.pedido")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Lists unconfirmed store-to-store transfers (destino different from origem) from strDescricao
    ''' onward, one row per order, date, status and confirming user. The Origem and Destino names
    ''' come from scalar subqueries on filiais by unidade and destino, which return NULL when no
    ''' branch has that code.
    ''' </summary>
    Public Function ListaTLoj(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select Movimento.pedido , (select filiais.nomefantasia from filiais where cod_fil = movimento.unidade) as Origem, (select filiais.nomefantasia from filiais where cod_fil = movimento.destino) as Destino, movimento.Data, sum(movimento.qtd01 + movimento.qtd02 + movimento.qtd03 + movimento.qtd04 + movimento.qtd05 + movimento.qtd06 + movimento.qtd07 + movimento.qtd08 + movimento.qtd09 + movimento.qtd10) as Total, movimento.Entrega, movimento.unidade as Saida, movimento.destino as Entrada, movimento.usuconf as Confirmado")
        strSQL.Append(" from Movimento, Produtos ")
        strSQL.Append(" where  movimento.confirma  <> 'A' and movimento.destino <> Movimento.origem and movimento.data >= '" + Replace(strDescricao, "'", "''") + "' and Movimento .codbarras = Produtos .codbarras and movimento.cor = produtos.cor group by Movimento.pedido , movimento.unidade, movimento.data,  movimento.entrega, Movimento.origem, movimento.destino, movimento.usuconf  order by movimento.data, movimento.pedido")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Totals pieces per product for one unconfirmed order. The order is given in strDescricao, and
    ''' _Destino and _Data must match exactly, so both must be set before calling. Supplier is
    ''' joined through Fornecedor.cod_for, and filiais through destino to show the receiving store's
    ''' name.
    ''' </summary>
    Public Function ListaRecebeP2(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select Movimento.pedido , movimento.codbarras, filiais.nomefantasia , produtos.referencia , produtos.descricao, Fornecedor.nomefantasia as Fornecedor, movimento.data, sum(movimento.qtd01 + movimento.qtd02 + movimento.qtd03 + movimento.qtd04 + movimento.qtd05 + movimento.qtd06 + movimento.qtd07 + movimento.qtd08 + movimento.qtd09 + movimento.qtd10) as total")
        strSQL.Append(" from Movimento, Produtos  , Fornecedor, Filiais")
        strSQL.Append(" where  movimento.confirma  <> 'A' and movimento.unidade > 0  and movimento.destino = '" + Replace(_Destino, "'", "''") + "' and movimento.pedido = '" + Replace(strDescricao, "'", "''") + "' and Movimento .codbarras = Produtos .codbarras and movimento.cor = produtos.cor and Fornecedor.cod_for = Produtos.Fornecedor and  movimento.destino = filiais.cod_fil and movimento.data = '" + Replace(_Data, "'", "''") + "' group by Movimento .pedido , filiais.nomefantasia , produtos.referencia , produtos.descricao, Fornecedor.nomefantasia, movimento.data, movimento.codbarras")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Returns the unsummed movement lines behind ListaRecebeP2 for the same order, _Destino and
    ''' _Data. It carries per-size quantities, colour codes and movimento.sequencia so individual
    ''' lines can be addressed. The supplier join here uses Fornecedor.cod_aux, whereas
    ''' ListaRecebeP2 uses cod_for, so the two can match different suppliers for the same product.
    ''' </summary>
    Public Function ListaRecebeP3(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select Movimento.pedido , movimento.destino , produtos.referencia , Movimento.codbarras as Barras, produtos.descricao, Fornecedor.nomefantasia as Fornecedor, movimento.qtd01, movimento.qtd02, movimento.qtd03, movimento.qtd04, movimento.qtd05, movimento.qtd06, movimento.qtd07, movimento.qtd08, movimento.qtd09, movimento.qtd10, entrega, produtos.digcor, produtos.cor, movimento.sequencia")
        strSQL.Append(" from Movimento, Produtos  , Fornecedor ")
        strSQL.Append(" where  movimento.confirma  <> 'A' and movimento.unidade <> 0 and movimento.pedido = '" + Replace(strDescricao, "'", "''") + "' and Movimento .codbarras = Produtos .codbarras and movimento.cor = produtos.cor and Produtos.Fornecedor = Fornecedor .cod_aux and movimento.destino = '" + Replace(_Destino, "'", "''") + "' and movimento.data = '" + Replace(_Data, "'", "''") + "'")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Totals pieces per product for one store-to-store transfer order. The filter is the order in
    ''' strDescricao, receiving branch _Destino, sending unit _Origem (compared with
    ''' movimento.unidade) and date _Data, all three fields trimmed. filiais is limited to cod_fil =
    ''' _Destino rather than joined to a movement column, so it only supplies the destination name.
    ''' </summary>
    Public Function ListaTLoj2(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select Movimento.pedido , movimento.codbarras, filiais.nomefantasia , produtos.referencia , produtos.descricao, Fornecedor.nomefantasia as Fornecedor, movimento.data, sum(movimento.qtd01 + movimento.qtd02 + movimento.qtd03 + movimento.qtd04 + movimento.qtd05 + movimento.qtd06 + movimento.qtd07 + movimento.qtd08 + movimento.qtd09 + movimento.qtd10) as total")
        strSQL.Append(" from Movimento, Produtos  , Fornecedor, Filiais")
        strSQL.Append(" where  movimento.confirma  <> 'A' and movimento.unidade <> 0  and movimento.destino <> movimento.origem  and movimento.pedido = '" + Replace(strDescricao, "'", "''") + "' and Movimento .codbarras = Produtos .codbarras and movimento.cor = produtos.cor and Fornecedor.cod_for = Produtos.Fornecedor and  movimento.destino = '" + Replace(Trim(_Destino), "'", "''") + "' and movimento.unidade = '" + Replace(Trim(_Origem), "'", "''") + "' and movimento.data = '" + Replace(Trim(_Data), "'", "''") + "' and filiais.cod_fil = '" + Replace(Trim(_Destino), "'", "''") + "' group by Movimento .pedido , filiais.nomefantasia , produtos.referencia , produtos.descricao, Fornecedor.nomefantasia, movimento.data, movimento.codbarras")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Returns the individual lines of the transfer summarised by ListaTLoj2, with the same order,
    ''' destination, origin and date filters. filiais appears only in the WHERE clause, so it
    ''' contributes no columns; when no branch has code _Destino the query returns nothing.
    ''' </summary>
    Public Function ListaTLoj3(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select Movimento .pedido , movimento.destino , produtos.referencia , Movimento .codbarras as Barras, produtos.descricao, Fornecedor.nomefantasia as Fornecedor, movimento.qtd01, movimento.qtd02, movimento.qtd03, movimento.qtd04, movimento.qtd05, movimento.qtd06, movimento.qtd07, movimento.qtd08, movimento.qtd09, movimento.qtd10, movimento.entrega, produtos.digcor, produtos.cor, movimento.sequencia")
        strSQL.Append(" from Movimento, Produtos  , Fornecedor, filiais ")
        strSQL.Append(" where  movimento.confirma  <> 'A' and movimento.unidade <> 0 and  movimento.destino <> movimento.origem  and movimento.pedido = '" + Replace(strDescricao, "'", "''") + "' and Movimento .codbarras = Produtos .codbarras and movimento.cor = produtos.cor and Produtos.Fornecedor = Fornecedor .cod_for and  movimento.destino = '" + Replace(Trim(_Destino), "'", "''") + "' and movimento.unidade = '" + Replace(Trim(_Origem), "'", "''") + "' and movimento.data = '" + Replace(Trim(_Data), "'", "''") + "' and filiais.cod_fil = '" + Replace(Trim(_Destino), "'", "''") + "'")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Summarises movements received at a store from strDescricao onward, excluding entrega values
    ''' '/' and 'R'. Only rows where destino equals a nonzero unidade are kept, as in
    ''' ListaRecebePedido, and each order and product is labelled with the store name and sorted by
    ''' date.
    ''' </summary>
    Public Function ListaRecebeLoja(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select Movimento.pedido , produtos.referencia , produtos.descricao, Filiais.nomefantasia as Unidade, movimento.data, sum(movimento.qtd01 + movimento.qtd02 + movimento.qtd03 + movimento.qtd04 + movimento.qtd05 + movimento.qtd06 + movimento.qtd07 + movimento.qtd08 + movimento.qtd09 + movimento.qtd10) as Total")
        strSQL.Append(" from Movimento, Produtos  , Filiais")
        strSQL.Append(" where  movimento.entrega  <> '/'  and movimento.entrega  <> 'R' and movimento.data >= '" + Replace(Trim(strDescricao), "'", "''") + "' and Movimento .codbarras = Produtos .codbarras and movimento.cor = produtos.cor and movimento.destino = filiais.cod_Fil  and movimento.unidade > 0  and Movimento.destino  = Movimento .unidade  Group by Movimento.pedido , produtos.referencia , produtos.descricao, Filiais.nomefantasia, movimento.data  order by movimento.data")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Mirrors ListaRecebeLoja for the opposite state: only movements whose entrega is '/'. Rows
    ''' are labelled by supplier instead of store, so together the two methods cover every entrega
    ''' value except 'R'.
    ''' </summary>
    Public Function LRecebeLoja(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select Movimento.pedido , produtos.referencia , produtos.descricao, Fornecedor.nomefantasia  as Fornecedor, movimento.data, sum(movimento.qtd01 + movimento.qtd02 + movimento.qtd03 + movimento.qtd04 + movimento.qtd05 + movimento.qtd06 + movimento.qtd07 + movimento.qtd08 + movimento.qtd09 + movimento.qtd10) as Total")
        strSQL.Append(" from Movimento, Produtos  , Fornecedor")
        strSQL.Append(" where  movimento.entrega  = '/' and movimento.data >= '" + Replace(Trim(strDescricao), "'", "''") + "' and Movimento.codbarras = Produtos .codbarras and movimento.cor = produtos.cor and Produtos.Fornecedor  = Fornecedor.cod_for   and movimento.unidade > 0  and Movimento.destino  = Movimento .unidade  Group by Movimento.pedido , produtos.referencia , produtos.descricao, Fornecedor.nomefantasia , movimento.data  order by movimento.data")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Lists, for exactly the date in strDescricao, movements sent from unit 0 (unidade and origem
    ''' both zero) to each branch. There is one row per note number, branch and status, with pieces
    ''' summed over the ten sizes, ordered by branch name then note.
    ''' </summary>
    Public Function LTransfer(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select movimento.numnota as Nota, filiais.cod_fil as Nume, filiais.nomefantasia as unidade,  movimento.datent as Data, sum(movimento.qtd01 + movimento.qtd02 + movimento.qtd03 + movimento.qtd04 + movimento.qtd05 + movimento.qtd06 + movimento.qtd07 + movimento.qtd08 + movimento.qtd09 + movimento.qtd10) as Qtd, movimento.entrega as St")
        strSQL.Append(" from movimento, filiais")
        strSQL.Append(" where movimento.data = '" + Replace(strDescricao, "'", "''") + "' and movimento.destino = filiais.cod_fil and movimento.unidade = 0 and movimento.origem = movimento.unidade group by movimento.numnota, filiais.cod_fil, filiais.nomefantasia,  movimento.datent, movimento.entrega order by filiais.nomefantasia, movimento.numnota")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Lists store-to-store transfers dated from strDescricao onward whose entrega is '/' and whose
    ''' origem is above zero. Origin and destination names come from scalar subqueries on filiais.
    ''' Rows are grouped per order, route, confirming user and date, and ordered by order number.
    ''' </summary>
    Public Function LTransf02(ByRef strDescricao As String) As DataSet
        Dim objBanco As ClConBanco
        Dim strSQL As New StringBuilder

        strSQL.Append(" select movimento.pedido as pedido, (Select nomefantasia from filiais where cod_fil = movimento.origem) as Origem, (Select nomefantasia from filiais where cod_fil = movimento.destino) as Destino, sum(movimento.qtd01 + movimento.qtd02 + movimento.qtd03 + movimento.qtd04 + movimento.qtd05 + movimento.qtd06 + movimento.qtd07 + movimento.qtd08 + movimento.qtd09 + movimento.qtd10) as Qtd, movimento.entrega as St, movimento.usuconf as Confirmado, movimento.data")
        strSQL.Append(" from movimento")
        strSQL.Append(" where movimento.data >= '" + Replace(strDescricao, "'", "''") + "' and movimento.destino  <> movimento.origem and movimento.origem > 0 and movimento.entrega = '/' group by movimento.pedido, movimento.entrega,movimento.origem, movimento.destino, movimento.usuconf, movimento.data order by movimento.pedido")

        objBanco = New ClConBanco
        Return objBanco.RetornaDataSet(strSQL.ToString)

    End Function


End Class
