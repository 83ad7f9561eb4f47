' Builds SQL text for transfer and sales-forecast reports, runs it through
' ClConBanco.RetornaDataSet and returns the resulting DataSet. Each query is filtered by the
' strDescricao argument together with class fields such as _NumPedido, _Destino, _Mes, _Ano,
' _MarEst and _CreEst, so those fields must be set before calling. Text values pass through
' TextoSql, which doubles single quotes for quoted literals. Numbers pass through NumeroSql, which
' must parse as a Long before being spliced in unquoted. Quantities come from adding the ten size
' columns qtd01 to qtd10.
Imports System.Text
Imports System.Globalization

Partial Public Class ClnVendas

    ''' <summary>
    ''' strDescricao must equal movimento.data exactly, and the trimmed _NumPedido must equal
    ''' movimento.pedido. Origin and destination store names come from correlated subqueries on
    ''' filiais. Rows whose unidade is zero or below are dropped.
    ''' </summary>
    Public Function LTransf03(ByRef strDescricao As String) As DataSet
        Dim strSQL As New System.Text.StringBuilder


        ' Qtd is the total of the ten size columns within each group, so one row per order,
        ' reference and barcode carries its combined quantity.
        strSQL.Append(" select movimento.pedido, (Select nomefantasia from filiais where cod_fil = movimento.origem) as Origem, (Select nomefantasia from filiais where cod_fil = movimento.destino) as Destino, movimento.Referencia , sum(movimento.qtd01 + movimento.qtd02 + movimento.qtd03 + movimento.qtd04 + movimento.qtd05 + movimento.qtd06 + movimento.qtd07 + movimento.qtd08 + movimento.qtd09 + movimento.qtd10) as Qtd, movimento.codbarras")
        strSQL.Append(" from movimento, filiais")
        ' filiais.cod_fil and nomefantasia appear in the GROUP BY so the ORDER BY on the
        ' destination store name is valid.
        strSQL.Append(" where movimento.data = '" & TextoSql(strDescricao) & "' and movimento.pedido = '" & TextoSql(Trim(_NumPedido)) & "' and movimento.destino = filiais.cod_fil and movimento.unidade > 0  group by movimento.pedido, filiais.cod_fil, filiais.nomefantasia,  movimento.referencia, movimento.codbarras,movimento.origem, movimento.destino order by filiais.nomefantasia, movimento.pedido")

        Dim ObjDados As New ClConBanco
        Return ObjDados.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' strDescricao is a lower date bound (&gt;=), not an exact date. Rows with entrega '/' and
    ''' rows where origem equals unidade are excluded. The Origem column holds the name of the store
    ''' in movimento.unidade, while Unidade is the destination store name.
    ''' </summary>
    Public Function LTraLojaT(ByRef strDescricao As String) As DataSet
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append(" select movimento.pedido, (select filiais.nomefantasia from filiais where cod_fil = movimento.unidade) as Origem, produtos.referencia , produtos.descricao, Filiais.nomefantasia as Unidade, movimento.data, sum(movimento.qtd01 + movimento.qtd02 + movimento.qtd03 + movimento.qtd04 + movimento.qtd05 + movimento.qtd06 + movimento.qtd07 + movimento.qtd08 + movimento.qtd09 + movimento.qtd10) as Total")
        strSQL.Append(" from movimento, Produtos, filiais")
        strSQL.Append(" where  movimento.entrega  <> '/' and movimento.data >= '" & TextoSql(Trim(strDescricao)) & "' and Movimento .codbarras = Produtos .codbarras and movimento.cor = produtos.cor and movimento.destino = filiais.cod_Fil and movimento.unidade > 0  and Movimento.origem  <> Movimento .unidade Group by Movimento.pedido , movimento.unidade, produtos.referencia , produtos.descricao, Filiais.nomefantasia, movimento.data")

        Dim ObjDados As New ClConBanco
        Return ObjDados.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Unlike LTransf03, _NumPedido is matched against movimento.numnota, and _Destino is compared
    ''' as quoted text. The per-size quantities are returned separately, and lines whose ten-column
    ''' total is zero or negative are omitted.
    ''' </summary>
    Public Function LTransfDet(ByRef strDescricao As String) As DataSet
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append(" select movimento.pedido, movimento.origem, movimento.destino, produtos.descricao, movimento.datent as Data, movimento.referencia as Refer, movimento.qtd01, movimento.qtd02, movimento.qtd03, movimento.qtd04, movimento.qtd05, movimento.qtd06, movimento.qtd07, movimento.qtd08, movimento.qtd09, movimento.qtd10, movimento.codbarras, movimento.cor")
        strSQL.Append(" from movimento, produtos")
        strSQL.Append(" where movimento.data = '" & TextoSql(strDescricao) & "' and movimento.destino = '" & TextoSql(_Destino) & "' and movimento.numnota = '" & TextoSql(_NumPedido) & "' and movimento.codbarras = produtos.codbarras and movimento.cor = produtos.cor and (movimento.qtd01 + movimento.qtd02 + movimento.qtd03 + movimento.qtd04 + movimento.qtd05 + movimento.qtd06 + movimento.qtd07 + movimento.qtd08 + movimento.qtd09 + movimento.qtd10) > 0 order by movimento.data, movimento.referencia , movimento.pedido")

        Dim ObjDados As New ClConBanco
        Return ObjDados.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' _Destino goes through NumeroSql here, so a non-numeric value throws ArgumentException before
    ''' any query runs. Results are grouped per barcode and reference with the supplier name, giving
    ''' Total.
    ''' </summary>
    Public Function LTransfDet2(ByRef strDescricao As String) As DataSet
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append(" select  movimento.codbarras as Barras, movimento.destino, produtos.descricao, fornecedor.nomefantasia, movimento.datent as Data, movimento.referencia as Refer, sum(movimento.qtd01 + movimento.qtd02 + movimento.qtd03 + movimento.qtd04 + movimento.qtd05 + movimento.qtd06 + movimento.qtd07 + movimento.qtd08 + movimento.qtd09 + movimento.qtd10) as Total")
        strSQL.Append(" from movimento, produtos, fornecedor")
        strSQL.Append(" where movimento.data = '" & TextoSql(strDescricao) & "' and movimento.destino = " & NumeroSql(_Destino) & " and movimento.numnota = '" & TextoSql(_NumPedido) & "' and movimento.codbarras = produtos.codbarras and movimento.cor = produtos.cor and produtos.fornecedor = fornecedor.cod_for group by movimento.referencia, movimento.datent, movimento.destino, produtos.descricao, movimento.codbarras, fornecedor.nomefantasia")

        Dim ObjDados As New ClConBanco
        Return ObjDados.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' strDescricao is a store code; blank or whitespace selects all stores. Vendas sums
    ''' vPrevVendas.qtd for _Mes/_Ano, matching the first 8 characters of the view's barcode.
    ''' Estoque_Ideal is Vendas grown by _MarEst percent, e.g. 40 with _MarEst 25 gives 40*0.25+40 =
    ''' 50. Previ_Vendas does the same with _CreEst. Falta_Comprar is a constant 0.
    ''' </summary>
    Public Function PrLstVen(ByRef strDescricao As String) As DataSet
        Dim strSQL As New System.Text.StringBuilder

        If Trim(strDescricao) <> "" Then
            ' Validated once and reused in every subquery and in the ProdLoja join, so a bad store
            ' code fails before the SQL is built.
            Dim lojaSql As String = NumeroSql(strDescricao)

            ' CDbl and ToString follow the current culture. Replacing a comma with a point lets
            ' SQL read the factor as a number, e.g. 12.5/100 printed as 0,125 becomes 0.125.
            strSQL.Append(" select Familias.Descricao,Produtos .codbarras as Barras, produtos.descricao as Produto, isnull((select SUM(qtd) from vPrevVendas  where LEFT(vPrevVendas.codbarras,8) = Produtos.codbarras and vPrevVendas.mes = '" & TextoSql(_Mes) & "' and vPrevVendas.ano = '" & TextoSql(_Ano) & "' and vPrevVendas .loja = " & lojaSql & "),0) as Vendas, isnull((select ((SUM(qtd) * " & (CDbl(_MarEst) / 100).ToString.Replace(",", ".") & ") + SUM(qtd)) " & _
            "from vPrevVendas  where LEFT(vPrevVendas.codbarras,8) = Produtos.codbarras and vPrevVendas.mes = '" & TextoSql(_Mes) & "' and vPrevVendas.ano = '" & TextoSql(_Ano) & "' and vPrevVendas.loja = " & lojaSql & "),0) as Estoque_Ideal,isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = " & lojaSql & "),0) as Estoque, " & _
             "isnull((select ((SUM(qtd) * " & (CDbl(_CreEst) / 100).ToString.Replace(",", ".") & ") + SUM(qtd)) from vPrevVendas  where LEFT(vPrevVendas.codbarras,8) = Produtos.codbarras and vPrevVendas.mes = '" & TextoSql(_Mes) & "' and vPrevVendas.ano = '" & TextoSql(_Ano) & "' and vPrevVendas.loja = " & lojaSql & "),0) as Previ_Vendas, 0 as Falta_Comprar")

            ' Joining ProdLoja on the store limits the listing to products that have a ProdLoja
            ' row for that store.
            strSQL.Append(" from Produtos, Cores,Familias, ProdLoja where Produtos .Grupo = Familias .codigo  and Produtos .Cor = Cores .codigo and Produtos.codbarras = ProdLoja.barras and ProdLoja.Loja = " & lojaSql)

        Else

            ' Without a store, the subqueries sum forecasts and stock across every store.
            strSQL.Append(" select Familias.Descricao,Produtos .codbarras as Barras, produtos.descricao as Produto, isnull((select SUM(qtd) from vPrevVendas  where LEFT(vPrevVendas.codbarras,8) = Produtos.codbarras and vPrevVendas.mes = '" & TextoSql(_Mes) & "' and vPrevVendas.ano = '" & TextoSql(_Ano) & "' ),0) as Vendas, isnull((select ((SUM(qtd) * " & (CDbl(_MarEst) / 100).ToString.Replace(",", ".") & ") + SUM(qtd)) " & _
            "from vPrevVendas  where LEFT(vPrevVendas.codbarras,8) = Produtos.codbarras and vPrevVendas.mes = '" & TextoSql(_Mes) & "' and vPrevVendas.ano = '" & TextoSql(_Ano) & "' ),0) as Estoque_Ideal,isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras ),0) as Estoque, " & _
             "isnull((select ((SUM(qtd) * " & (CDbl(_CreEst) / 100).ToString.Replace(",", ".") & ") + SUM(qtd)) from vPrevVendas  where LEFT(vPrevVendas.codbarras,8) = Produtos.codbarras and vPrevVendas.mes = '" & TextoSql(_Mes) & "' and vPrevVendas.ano = '" & TextoSql(_Ano) & "' ),0) as Previ_Vendas, 0 as Falta_Comprar")
            strSQL.Append(" from Produtos, Cores,Familias, ProdLoja where Produtos .Grupo = Familias .codigo  and Produtos .Cor = Cores .codigo and Produtos.codbarras = ProdLoja.barras")
        End If
        ' The GROUP BY collapses the repeated product rows that the Cores and ProdLoja joins
        ' produce, such as one row per store in the all-stores branch.
        strSQL.Append("  group by Familias.descricao ,Produtos.descricao, produtos.venda, produtos.codbarras order by Familias.descricao, produtos.codbarras")

        Dim ObjDados As New ClConBanco
        Return ObjDados.RetornaDataSet(strSQL.ToString)
    End Function

    ''' <summary>
    ''' Nothing becomes an empty string. The result is only valid between single quotes, e.g.
    ''' O'Brien becomes O''Brien.
    ''' </summary>
    Private Shared Function TextoSql(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("'", "''")
    End Function

    Private Shared Function NumeroSql(ByVal valor As String) As String
        Dim numero As Long
        ' Integer style with the invariant culture accepts an optional sign and surrounding spaces
        ' but no separators or decimals. Blank text and Nothing fail and throw.
        If Not Long.TryParse(Trim(valor), NumberStyles.Integer, CultureInfo.InvariantCulture, numero) Then
            Throw New ArgumentException("Valor numérico inválido.", "valor")
        End If
        ' Returns the trimmed original text rather than the parsed number, e.g. " 12 " gives "12".
        Return Trim(valor)
    End Function


End Class
