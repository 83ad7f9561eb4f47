' Builds and runs read-only SQL reports on sales, where each method assembles one SELECT string in
' a StringBuilder, passes it to a new ClConBanco through RetornaDataSet, and returns that DataSet
' unchanged. The date range comes from class members that must be set before the call: _Data and
' _Data2 in LstMpFam, and Data and Data2 in the two MapaPa methods. Single quotes in each date are
' doubled before the date is spliced into a literal. LstMpFam gives one row per family, with sold
' and ProdLoja quantity columns for stores 1 to 10, and picks its sales table from _TpLan. MapaPa
' and MapaPaCx give one row per branch with customer count, pieces and average price, and MapaPa
' adds the cash total.
Partial Public Class ClnVendas

    ''' <summary>
    ''' Returns one row per Familias record with twenty figure columns. V_01 to V_10 sum the sold
    ''' qty inside the date range for stores 1 to 10, and E_01 to E_10 sum the ten ProdLoja quantity
    ''' columns for the same store with no date filter at all. The strDescricao argument is not
    ''' read. Each column is its own correlated subquery, so adding a store means adding a V and E
    ''' pair in both branches below.
    ''' </summary>
    Public Function LstMpFam(ByRef strDescricao As String) As DataSet
        Dim objCliente As ClConBanco
        Dim sbSQL As New Text.StringBuilder
        ' Doubling every single quote keeps the value inside its quoted SQL literal; for example
        ' O'X becomes O''X, which the server reads back as O'X. Both bounds are later compared
        ' with >= and <=, so the first and last dates are included.
        Dim strData As String = Replace(_Data, "'", "''")
        Dim strData2 As String = Replace(_Data2, "'", "''")

        ' Only an exact "M" selects the Vendas table; any other value, including an empty one,
        ' falls to the Else branch, which reads cadvenda. The two branches differ only in that
        ' table name, so a change to any column in one must be copied into the other.
        If _TpLan = "M" Then
            ' Sales rows are tied to a product by parts of the barcode: the first 8 characters
            ' must equal Produtos.codbarras and characters 11 and 12 must equal Produtos.digcor,
            ' while characters 9 and 10 are never compared. For example, a code 123456780105
            ' matches product 12345678 with digcor 05. ProdLoja rows instead join on barras and
            ' cor. isnull turns a store with no matching rows into 0 rather than NULL.
            sbSQL.Append(" select Familias.codigo as Cod, Familias.descricao, " & _
                         "isnull((select SUM(vendas.qtd) from Vendas, Produtos where left(Vendas.codbarras,8) = Produtos.codbarras and right(left(vendas.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and Vendas.Data >= '" & strData & "' and Vendas.Data <= '" & strData2 & "' and vendas.Loja = 1),0)  as V_01, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 1),0)  as E_01," & _
                         "isnull((select SUM(vendas.qtd) from Vendas, Produtos where left(Vendas.codbarras,8) = Produtos.codbarras and right(left(vendas.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and Vendas.Data >= '" & strData & "' and Vendas.Data <= '" & strData2 & "' and vendas.Loja = 2),0)  as V_02, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 2),0)  as E_02, " & _
                         "isnull((select SUM(vendas.qtd) from Vendas, Produtos where left(Vendas.codbarras,8) = Produtos.codbarras and right(left(vendas.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and Vendas.Data >= '" & strData & "' and Vendas.Data <= '" & strData2 & "' and vendas.Loja = 3),0)  as V_03, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 3),0)  as E_03, " & _
                         "isnull((select SUM(vendas.qtd) from Vendas, Produtos where left(Vendas.codbarras,8) = Produtos.codbarras and right(left(vendas.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and Vendas.Data >= '" & strData & "' and Vendas.Data <= '" & strData2 & "' and vendas.Loja = 4),0)  as V_04, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 4),0)  as E_04, " & _
                         "isnull((select SUM(vendas.qtd) from Vendas, Produtos where left(Vendas.codbarras,8) = Produtos.codbarras and right(left(vendas.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and Vendas.Data >= '" & strData & "' and Vendas.Data <= '" & strData2 & "' and vendas.Loja = 5),0)  as V_05, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 5),0)  as E_05, " & _
                         "isnull((select SUM(vendas.qtd) from Vendas, Produtos where left(Vendas.codbarras,8) = Produtos.codbarras and right(left(vendas.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and Vendas.Data >= '" & strData & "' and Vendas.Data <= '" & strData2 & "' and vendas.Loja = 6),0)  as V_06, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 6),0)  as E_06, " & _
                         "isnull((select SUM(vendas.qtd) from Vendas, Produtos where left(Vendas.codbarras,8) = Produtos.codbarras and right(left(vendas.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and Vendas.Data >= '" & strData & "' and Vendas.Data <= '" & strData2 & "' and vendas.Loja = 7),0)  as V_07, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 7),0)  as E_07, " & _
                         "isnull((select SUM(vendas.qtd) from Vendas, Produtos where left(Vendas.codbarras,8) = Produtos.codbarras and right(left(vendas.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and Vendas.Data >= '" & strData & "' and Vendas.Data <= '" & strData2 & "' and vendas.Loja = 8),0)  as V_08, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 8),0)  as E_08, " & _
                         "isnull((select SUM(vendas.qtd) from Vendas, Produtos where left(Vendas.codbarras,8) = Produtos.codbarras and right(left(vendas.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and Vendas.Data >= '" & strData & "' and Vendas.Data <= '" & strData2 & "' and vendas.Loja = 9),0)  as V_09, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 9),0)  as E_09, " & _
                         "isnull((select SUM(vendas.qtd) from Vendas, Produtos where left(Vendas.codbarras,8) = Produtos.codbarras and right(left(vendas.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and Vendas.Data >= '" & strData & "' and Vendas.Data <= '" & strData2 & "' and vendas.Loja = 10),0)  as V_10, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 10),0)  as E_10")
        Else
            ' Same column layout and store order as the Vendas branch, but sold quantities come
            ' from cadvenda; the E_nn columns are identical in both branches.
            sbSQL.Append(" select Familias.codigo as Cod, Familias.descricao, " & _
                         "isnull((select SUM(cadvenda.qtd) from cadvenda, Produtos where left(cadvenda.codbarras,8) = Produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and cadvenda.Data >= '" & strData & "' and cadvenda.Data <= '" & strData2 & "' and cadvenda.Loja = 1),0)  as V_01, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 1),0)  as E_01," & _
                         "isnull((select SUM(cadvenda.qtd) from cadvenda, Produtos where left(cadvenda.codbarras,8) = Produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and cadvenda.Data >= '" & strData & "' and cadvenda.Data <= '" & strData2 & "' and cadvenda.Loja = 2),0)  as V_02, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 2),0)  as E_02, " & _
                         "isnull((select SUM(cadvenda.qtd) from cadvenda, Produtos where left(cadvenda.codbarras,8) = Produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and cadvenda.Data >= '" & strData & "' and cadvenda.Data <= '" & strData2 & "' and cadvenda.Loja = 3),0)  as V_03, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 3),0)  as E_03, " & _
                         "isnull((select SUM(cadvenda.qtd) from cadvenda, Produtos where left(cadvenda.codbarras,8) = Produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and cadvenda.Data >= '" & strData & "' and cadvenda.Data <= '" & strData2 & "' and cadvenda.Loja = 4),0)  as V_04, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 4),0)  as E_04, " & _
                         "isnull((select SUM(cadvenda.qtd) from cadvenda, Produtos where left(cadvenda.codbarras,8) = Produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and cadvenda.Data >= '" & strData & "' and cadvenda.Data <= '" & strData2 & "' and cadvenda.Loja = 5),0)  as V_05, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 5),0)  as E_05, " & _
                         "isnull((select SUM(cadvenda.qtd) from cadvenda, Produtos where left(cadvenda.codbarras,8) = Produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and cadvenda.Data >= '" & strData & "' and cadvenda.Data <= '" & strData2 & "' and cadvenda.Loja = 6),0)  as V_06, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 6),0)  as E_06, " & _
                         "isnull((select SUM(cadvenda.qtd) from cadvenda, Produtos where left(cadvenda.codbarras,8) = Produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and cadvenda.Data >= '" & strData & "' and cadvenda.Data <= '" & strData2 & "' and cadvenda.Loja = 7),0)  as V_07, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 7),0)  as E_07, " & _
                         "isnull((select SUM(cadvenda.qtd) from cadvenda, Produtos where left(cadvenda.codbarras,8) = Produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and cadvenda.Data >= '" & strData & "' and cadvenda.Data <= '" & strData2 & "' and cadvenda.Loja = 8),0)  as V_08, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 8),0)  as E_08, " & _
                         "isnull((select SUM(cadvenda.qtd) from cadvenda, Produtos where left(cadvenda.codbarras,8) = Produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and cadvenda.Data >= '" & strData & "' and cadvenda.Data <= '" & strData2 & "' and cadvenda.Loja = 9),0)  as V_09, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 9),0)  as E_09, " & _
                         "isnull((select SUM(cadvenda.qtd) from cadvenda, Produtos where left(cadvenda.codbarras,8) = Produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and Produtos.Grupo = Familias.codigo and cadvenda.Data >= '" & strData & "' and cadvenda.Data <= '" & strData2 & "' and cadvenda.Loja = 10),0)  as V_10, " & _
                         "isnull((select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo and ProdLoja.Loja = 10),0)  as E_10")
        End If
        sbSQL.Append(" from Familias")
        ' A family is listed only if its ProdLoja total across all stores is not zero. A family
        ' with no ProdLoja rows gives a NULL sum, and NULL <> 0 is not true, so it is dropped as
        ' well, even when it has sales in the range. A family whose quantities net to zero, such
        ' as +3 in one row and -3 in another, also drops out.
        sbSQL.Append(" Where (select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from ProdLoja , Produtos where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor and Produtos.Grupo = Familias.codigo) <> 0")

        ' A new ClConBanco is created for each call; its RetornaDataSet runs the assembled text
        ' and its DataSet is returned to the caller as is.
        objCliente = New ClConBanco
        Return objCliente.RetornaDataSet(sbSQL.ToString)
    End Function

    ''' <summary>
    ''' Returns one row per branch that has at least one caixa row in the date range, with the
    ''' columns Seq, Unidades, Clientes, Peças, PA, Pç_Médio and Total. strDescricao is not read.
    ''' Unlike LstMpFam, the range comes from Data and Data2 rather than _Data and _Data2.
    ''' </summary>
    Public Function MapaPa(ByRef strDescricao As String) As DataSet
        Dim objCliente As ClConBanco
        Dim sbSQL As New Text.StringBuilder
        ' Quotes are doubled so each date stays inside its SQL literal, as in LstMpFam, and both
        ' bounds are inclusive.
        Dim strData As String = Replace(Data, "'", "''")
        Dim strData2 As String = Replace(Data2, "'", "''")

        ' Clientes counts caixa rows with Controle 'V' and a positive valor. Peças and Total skip
        ' only rows whose documento is '0' and apply no Controle or sign filter, so the three
        ' figures rest on different row sets. Pç_Médio divides the caixa total by the pieces
        ' count, and nullif turns a zero count into NULL so the division yields NULL instead of a
        ' divide-by-zero error; a total of 1500 over 30 pieces gives 50. PA is sent as an empty
        ' string on every row.
        sbSQL.Append(" SELECT  Filiais.COD_FIL  as Seq, Filiais.NOMEFANTASIA  as Unidades, " & _
                            "(select isnull(count(documento),0) from Caixa  where Caixa.dataoper >= '" & strData & "' and Caixa.dataoper  <= '" & strData2 & "' and Caixa.unidade  = filiais.COD_FIL  and Caixa.Controle  = 'V' and Caixa.valor > 0) as Clientes, " & _
                            "(select isnull(sum(qtd),0) from CadVenda where CadVenda.Data  >= '" & strData & "' and CadVenda.Data  <= '" & strData2 & "' and CadVenda.Loja   = Filiais.COD_FIL  and CadVenda.documento <> '0') as Peças, " & _
                            "'' as PA, " & _
                            "((select isnull(SUM(caixa.valor),0) from caixa where caixa.dataoper >= '" & strData & "' and caixa.dataoper <= '" & strData2 & "' and caixa.unidade  = Filiais.COD_FIL  and caixa.documento <> '0') / " & _
                            "(select nullif(isnull(sum(qtd),0),0) from CadVenda where CadVenda.Data  >= '" & strData & "' and CadVenda.Data  <= '" & strData2 & "' and CadVenda.Loja   = Filiais.COD_FIL  and CadVenda.documento <> '0') ) as Pç_Médio, " & _
                            "(select isnull(SUM(caixa.valor),0) from caixa where caixa.dataoper >= '" & strData & "' and caixa.dataoper <= '" & strData2 & "' and caixa.unidade  = Filiais.COD_FIL  and caixa.documento <> '0') as Total")

        ' The join to caixa only decides which branches appear. A branch with no caixa row dated
        ' in the range produces no row at all, even if CadVenda holds sales for it in that range.
        sbSQL.Append(" FROM caixa, filiais")
        ' Grouping by branch code and name collapses the many joined caixa rows into one row per
        ' branch. The figures themselves come from the correlated subqueries, not from the grouped
        ' rows, so the join count does not inflate them. Rows are sorted by the Total alias,
        ' largest first.
        sbSQL.Append(" where caixa.dataoper >= '" & strData & "' and caixa.dataoper <= '" & strData2 & "' and caixa.unidade = FILIAIS.COD_FIL  " & _
                     " group by Filiais.COD_FIL , FILIAIS.NOMEFANTASIA  order by total desc")

        objCliente = New ClConBanco
        Return objCliente.RetornaDataSet(sbSQL.ToString)
    End Function

    ''' <summary>
    ''' Builds the same per-branch query as MapaPa, minus the Total column and sorted by branch code
    ''' instead of by total. strDescricao is not read here either.
    ''' </summary>
    Public Function MapaPaCx(ByRef strDescricao As String) As DataSet
        Dim objCliente As ClConBanco
        Dim sbSQL As New Text.StringBuilder
        ' Quotes are doubled so each date stays inside its literal; both bounds are inclusive.
        Dim strData As String = Replace(Data, "'", "''")
        Dim strData2 As String = Replace(Data2, "'", "''")

        ' Pç_Médio still divides the caixa sum by the pieces count, even though that sum is no
        ' longer returned as a column of its own; a branch with zero pieces gets NULL here too.
        ' Clientes and Peças are built exactly as in MapaPa.
        sbSQL.Append(" SELECT  Filiais.COD_FIL  as Seq, Filiais.NOMEFANTASIA  as Unidades, " & _
                            "(select isnull(count(documento),0) from Caixa  where Caixa.dataoper >= '" & strData & "' and Caixa.dataoper  <= '" & strData2 & "' and Caixa.unidade  = filiais.COD_FIL  and Caixa.Controle  = 'V' and Caixa.valor > 0) as Clientes, " & _
                            "(select isnull(sum(qtd),0) from CadVenda where CadVenda.Data  >= '" & strData & "' and CadVenda.Data  <= '" & strData2 & "' and CadVenda.Loja   = Filiais.COD_FIL  and CadVenda.documento <> '0') as Peças, " & _
                            "'' as PA, " & _
                            "((select isnull(SUM(caixa.valor),0) from caixa where caixa.dataoper >= '" & strData & "' and caixa.dataoper <= '" & strData2 & "' and caixa.unidade  = Filiais.COD_FIL  and caixa.documento <> '0') / " & _
                            "(select nullif(isnull(sum(qtd),0),0) from CadVenda where CadVenda.Data  >= '" & strData & "' and CadVenda.Data  <= '" & strData2 & "' and CadVenda.Loja   = Filiais.COD_FIL  and CadVenda.documento <> '0') ) as Pç_Médio")

        ' As in MapaPa, only branches with at least one caixa row in the range are listed, and the
        ' join affects row presence, not the subquery figures.
        sbSQL.Append(" FROM caixa, filiais")
        ' order by Seq sorts ascending on COD_FIL, so branches come out in code order whatever
        ' their figures.
        sbSQL.Append(" where caixa.dataoper >= '" & strData & "' and caixa.dataoper <= '" & strData2 & "' and caixa.unidade = FILIAIS.COD_FIL  " & _
                     " group by Filiais.COD_FIL ,FILIAIS.NOMEFANTASIA  order by Seq")

        ' A fresh ClConBanco runs the text through RetornaDataSet and its DataSet is returned
        ' unchanged.
        objCliente = New ClConBanco
        Return objCliente.RetornaDataSet(sbSQL.ToString)
    End Function

End Class
