Imports System.Text

Partial Public Class ClnVendas
    '
    'Declaração das variáveis sobre as propriedades 
    '
    '
    'Funções sobre as ações de Leitura e Gravação
    '
    Public Function LstVGrade(ByRef strDescricao As String) As DataSet
        ' Returns one row per family with ten sales columns, Q01 to Q10, and a Per column that
        ' holds the constant text '%'. Each Q column sums cadvenda.qtd for sales dated from _Data
        ' to _Data2 inclusive whose barcode belongs to a product of that family. The barcode is
        ' split by position: its first 8 characters must equal produtos.codbarras, characters 11
        ' and 12 must equal produtos.digcor, and characters 9 and 10 pick the column. For barcode
        ' 123456780307 the product key is 12345678, the color is 07 and the quantity lands in Q03.
        Dim BConexao As ClConBanco

        Dim strSQL As New StringBuilder

        ' A value of exactly three spaces means no store filter. Any other value is compared
        ' against cadvenda.loja in every one of the ten subqueries, with single quotes doubled. It
        ' is not trimmed here, unlike in LstEntradas and LstSaldo.
        If strDescricao <> "   " Then
            ' isnull turns a position with no matching sales into 0, so every Q column is numeric
            ' even for an empty period. _Data and _Data2 are inserted as text, so they must be in
            ' a form the database converts to a date for the >= and <= comparisons.
            strSQL.Append(" select familias.codigo, familias.descricao, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '01' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "' and cadvenda.loja = '" + strDescricao.Replace("'", "''") + "' ),0) as Q01, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '02' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "' and cadvenda.loja = '" + strDescricao.Replace("'", "''") + "' ),0) as Q02, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '03' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "' and cadvenda.loja = '" + strDescricao.Replace("'", "''") + "' ),0) as Q03, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '04' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "' and cadvenda.loja = '" + strDescricao.Replace("'", "''") + "' ),0) as Q04, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '05' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "' and cadvenda.loja = '" + strDescricao.Replace("'", "''") + "' ),0) as Q05, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '06' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "' and cadvenda.loja = '" + strDescricao.Replace("'", "''") + "' ),0) as Q06, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '07' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "' and cadvenda.loja = '" + strDescricao.Replace("'", "''") + "' ),0) as Q07, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '08' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "' and cadvenda.loja = '" + strDescricao.Replace("'", "''") + "' ),0) as Q08, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '09' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "' and cadvenda.loja = '" + strDescricao.Replace("'", "''") + "' ),0) as Q09, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '10' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "' and cadvenda.loja = '" + strDescricao.Replace("'", "''") + "' ),0) as Q10, " & _
                "'%' as Per")
        Else
            ' Same ten columns as the store-filtered branch, but without the cadvenda.loja
            ' condition, so sales from all stores are summed.
            strSQL.Append(" select familias.codigo, familias.descricao, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '01' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "'),0) as Q01, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '02' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "'),0) as Q02, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '03' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "'),0) as Q03, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '04' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "'),0) as Q04, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '05' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "'),0) as Q05, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '06' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "'),0) as Q06, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '07' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "'),0) as Q07, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '08' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "'),0) as Q08, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '09' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "'),0) as Q09, " & _
                "isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and right(left(cadvenda.codbarras,10),2) = '10' and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data + "' and cadvenda.data <= '" + _Data2 + "'),0) as Q10, " & _
                "'%' as Per")
        End If

        ' familias is joined with cadvenda without a condition, so each family appears once per
        ' cadvenda row until the group by below folds the copies back into one. When cadvenda has
        ' no rows at all, the result is empty. The WHERE keeps only families whose products have a
        ' nonzero prodloja total across qtd01 to qtd10. A family with no prodloja rows gets a NULL
        ' sum, and NULL <> 0 is not true, so that family is dropped as well.
        strSQL.Append(" from familias,cadvenda where (Select sum(prodloja.qtd01+prodloja.qtd02+prodloja.qtd03+prodloja.qtd04+prodloja.qtd05+prodloja.qtd06+prodloja.qtd07+prodloja.qtd08+prodloja.qtd09+prodloja.qtd10) from prodloja,produtos where prodloja.barras = produtos.codbarras and produtos.grupo = familias.codigo  and prodloja.cor = produtos.cor ) <> 0")
        ' Grouping by code and description collapses the cross-join copies into one row per
        ' family. There is no ORDER BY, so the database decides the row order.
        strSQL.Append(" group by familias.codigo, familias.descricao, familias.codigo")

        BConexao = New ClConBanco

        Return BConexao.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Returns one row per Calendario day with ten columns named 1 to 10, each the sum of
    ''' caixa.valor for unidade 1 to 10 on that day. strDescricao is the month compared with
    ''' MONTH(caixa.dataoper), and the class field _Ano is the year; both are inserted as text. Only
    ''' payment forms with formapgto.somafec = 'S' are counted. For month 3 and dia 15, column 2
    ''' sums the qualifying unidade 2 entries dated on day 15 of month 3 of _Ano.
    ''' </summary>
    Public Function LstCalendario(ByRef strDescricao As String) As DataSet
        Dim BConexao As ClConBanco

        Dim strSQL As New StringBuilder

        strSQL.Append(" select Calendario.dia, ")
        ' These subqueries have no isnull, so a unit with no qualifying entries on a day gives
        ' NULL rather than 0. The same happens for a dia such as 31 that the chosen month lacks.
        ' The unidade values are the ones GravarCaixa writes from _Empresa.
        strSQL.Append("(select SUM(caixa.valor) from Caixa, formapgto where  DAY(caixa.dataoper) = Calendario.dia and MONTH(caixa.dataoper) = '" + strDescricao.Replace("'", "''") + "' and year(caixa.dataoper) = '" + _Ano + "' and Caixa .unidade = 1 and caixa.formapgt = formapgto.codigo and formapgto.somafec = 'S') as '1', ")
        strSQL.Append("(select SUM(caixa.valor) from Caixa,formapgto where  DAY(caixa.dataoper) = Calendario.dia and MONTH(caixa.dataoper) = '" + strDescricao.Replace("'", "''") + "'  and year(caixa.dataoper) = '" + _Ano + "' and Caixa .unidade = 2 and caixa.formapgt = formapgto.codigo and formapgto.somafec = 'S') as '2', ")
        strSQL.Append("(select SUM(caixa.valor) from Caixa,formapgto where  DAY(caixa.dataoper) = Calendario.dia and MONTH(caixa.dataoper) = '" + strDescricao.Replace("'", "''") + "' and year(caixa.dataoper) = '" + _Ano + "'  and Caixa .unidade = 3 and caixa.formapgt = formapgto.codigo and formapgto.somafec = 'S') as '3', ")
        strSQL.Append("(select SUM(caixa.valor) from Caixa, formapgto where  DAY(caixa.dataoper) = Calendario.dia and MONTH(caixa.dataoper) = '" + strDescricao.Replace("'", "''") + "'  and year(caixa.dataoper) = '" + _Ano + "' and Caixa .unidade = 4 and caixa.formapgt = formapgto.codigo and formapgto.somafec = 'S') as '4', ")
        strSQL.Append("(select SUM(caixa.valor) from Caixa,formapgto where  DAY(caixa.dataoper) = Calendario.dia and MONTH(caixa.dataoper) = '" + strDescricao.Replace("'", "''") + "'  and year(caixa.dataoper) = '" + _Ano + "' and Caixa .unidade = 5 and caixa.formapgt = formapgto.codigo and formapgto.somafec = 'S') as '5', ")
        strSQL.Append("(select SUM(caixa.valor) from Caixa,formapgto where  DAY(caixa.dataoper) = Calendario.dia and MONTH(caixa.dataoper) = '" + strDescricao.Replace("'", "''") + "'  and year(caixa.dataoper) = '" + _Ano + "' and Caixa .unidade = 6 and caixa.formapgt = formapgto.codigo and formapgto.somafec = 'S') as '6', ")
        strSQL.Append("(select SUM(caixa.valor) from Caixa,formapgto where  DAY(caixa.dataoper) = Calendario.dia and MONTH(caixa.dataoper) = '" + strDescricao.Replace("'", "''") + "'  and year(caixa.dataoper) = '" + _Ano + "' and Caixa .unidade = 7 and caixa.formapgt = formapgto.codigo and formapgto.somafec = 'S') as '7', ")
        strSQL.Append("(select SUM(caixa.valor) from Caixa, formapgto where  DAY(caixa.dataoper) = Calendario.dia and MONTH(caixa.dataoper) = '" + strDescricao.Replace("'", "''") + "'  and year(caixa.dataoper) = '" + _Ano + "' and Caixa .unidade = 8 and caixa.formapgt = formapgto.codigo and formapgto.somafec = 'S') as '8', ")
        strSQL.Append("(select SUM(caixa.valor) from Caixa,formapgto where  DAY(caixa.dataoper) = Calendario.dia and MONTH(caixa.dataoper) = '" + strDescricao.Replace("'", "''") + "'  and year(caixa.dataoper) = '" + _Ano + "' and Caixa .unidade = 9 and caixa.formapgt = formapgto.codigo and formapgto.somafec = 'S') as '9', ")
        strSQL.Append("(select SUM(caixa.valor) from Caixa,formapgto where  DAY(caixa.dataoper) = Calendario.dia and MONTH(caixa.dataoper) = '" + strDescricao.Replace("'", "''") + "'  and year(caixa.dataoper) = '" + _Ano + "' and Caixa .unidade = 10 and caixa.formapgt = formapgto.codigo and formapgto.somafec = 'S') as '10'")

        ' There is no WHERE or ORDER BY, so every Calendario row is returned, in whatever order
        ' the database gives.
        strSQL.Append(" from Calendario")

        BConexao = New ClConBanco

        Return BConexao.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Returns the quantity received per family: the sum of movimento.qtd01 to qtd10 for movements
    ''' dated from _Data to _Data2 inclusive. Movements are joined to products on both barcode and
    ''' color, and to families through produtos.grupo. A family with no movements in the period is
    ''' missing from the result rather than shown as zero. Rows are ordered by family code.
    ''' </summary>
    Public Function LstEntradas(ByRef strDescricao As String) As DataSet
        Dim BConexao As ClConBanco

        Dim strSQL As New StringBuilder

        strSQL.Append(" select familias.codigo, Familias.descricao , SUM(movimento.qtd01 + movimento.qtd02 + movimento.qtd03 + movimento.qtd04 + movimento.qtd05 + movimento.qtd06 + movimento.qtd07 + movimento.qtd08 + movimento.qtd09 + movimento.qtd10) as Entrada")
        strSQL.Append(" from Familias, Movimento, Produtos")

        ' Three spaces means all destinations. Any other value is trimmed and matched with LIKE.
        ' It acts as equality unless it contains the % or _ wildcards, in which case several
        ' destinations can be summed together.
        If strDescricao <> "   " Then
            strSQL.Append(" where Produtos.codbarras = Movimento.codbarras and Produtos.Cor = Movimento.Cor and Produtos.Grupo = Familias.codigo and movimento.data >= '" + _Data + "' and movimento.data <= '" + _Data2 + "'  and movimento.destino like '" + Trim(strDescricao).Replace("'", "''") + "' group by Familias.codigo , Familias.descricao order by familias.codigo")
        Else
            strSQL.Append(" where Produtos.codbarras = Movimento.codbarras and Produtos.Cor = Movimento.Cor and Produtos.Grupo = Familias.codigo and movimento.data >= '" + _Data + "' and movimento.data <= '" + _Data2 + "'   group by Familias.codigo , Familias.descricao order by familias.codigo")
        End If

        BConexao = New ClConBanco
        Return BConexao.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Returns current stock per family by summing prodloja.qtd01 to qtd10 for products joined on
    ''' barcode and color, with no date filter. As in LstEntradas, three spaces means every store,
    ''' and any other value is trimmed and matched against prodloja.loja with LIKE. Families with no
    ''' prodloja rows are missing from the result, and rows are ordered by family code.
    ''' </summary>
    Public Function LstSaldo(ByRef strDescricao As String) As DataSet
        Dim BConexao As ClConBanco

        Dim strSQL As New StringBuilder

        ' If any one of the ten quantity columns is NULL in a row, the whole addition for that row
        ' is NULL. SUM then skips that row entirely, not just the missing position.
        strSQL.Append(" select familias.codigo, Familias.descricao , " & _
            "SUM(prodloja.qtd01 + prodloja.qtd02 + prodloja.qtd03 + prodloja.qtd04 + " & _
            "prodloja.qtd05 + prodloja.qtd06 + prodloja.qtd07 + prodloja.qtd08 + prodloja.qtd09 + prodloja.qtd10) as Saldo")

        strSQL.Append(" from Familias, ProdLoja, Produtos")

        If strDescricao <> "   " Then
            strSQL.Append(" where Produtos.codbarras = ProdLoja.barras  and Produtos.Cor = ProdLoja.Cor and Produtos.Grupo = Familias.codigo  and prodloja.loja like '" + Trim(strDescricao).Replace("'", "''") + "' group by Familias.codigo , Familias.descricao  order by familias.codigo")
        Else
            strSQL.Append(" where Produtos.codbarras = ProdLoja.barras  and Produtos.Cor = ProdLoja.Cor and Produtos.Grupo = Familias.codigo  group by Familias.codigo , Familias.descricao  order by familias.codigo")
        End If

        BConexao = New ClConBanco
        Return BConexao.RetornaDataSet(strSQL.ToString)

    End Function

End Class
