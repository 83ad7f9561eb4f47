Imports System.Text
Imports System.Data.SqlClient

Partial Public Class ClnVendas


    ''' <summary>
    ''' Returns, for each product of the family given in strDescricao, ten pairs of columns,
    ''' V_01/E_01 to V_10/E_10, one pair per store 1 to 10. V_nn sums Vendas.qtd for that store
    ''' between _Data and _Data2 inclusive. It matches only the first 8 characters of
    ''' Vendas.codbarras to the product barcode, so every barcode sharing that prefix counts. E_nn
    ''' sums ProdLoja qtd01 to qtd10 for that store by barcode alone. V columns use isnull and fall
    ''' back to 0; E columns do not, so a store with no ProdLoja row yields NULL.
    ''' </summary>
    Function LstMpPro(ByRef strDescricao As String) As DataSet

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" select produtos.Referencia as Ref, produtos.CodBarras as Barras, " _
        & "isnull((select SUM(vendas.qtd) from Vendas where left(Vendas.codbarras,8) = Produtos.codbarras and " _
        & "Vendas.Data >= '" & _Data & "' and Vendas.Data <= '" & _Data2 & "' and vendas.Loja = 1),0)" _
        & "  as V_01, (select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from " _
        & "ProdLoja where ProdLoja.barras = Produtos.codbarras " _
        & " and  ProdLoja.Loja = 1)  as E_01,isnull((select SUM(vendas.qtd) " _
        & "" _
        & "from Vendas where left(Vendas.codbarras,8) = Produtos.codbarras  and Vendas.Data >= '" & _Data & "' and Vendas.Data <= '" & _Data2 & "' and vendas.Loja = 2),0) " _
        & " as V_02, (select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from " _
        & "ProdLoja  where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = 2) " _
        & " as E_02, isnull((select " _
        & "SUM(vendas.qtd) from Vendas where left(Vendas.codbarras,8) = Produtos.codbarras " _
        & "and Vendas.Data >= '" & _Data & "' and Vendas.Data <= '" & _Data2 & "' and vendas.Loja = 3),0) " _
        & " as V_03, (select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from " _
        & "ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = 3) " _
        & " as E_03, isnull((select SUM(vendas.qtd) from " _
        & "Vendas where left(Vendas.codbarras,8) = Produtos.codbarras and Vendas.Data >= '" & _Data & "' and Vendas.Data <= '" & _Data2 & "' and vendas.Loja = 4),0) " _
        & " as V_04, (select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from " _
        & "ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = 4) " _
        & " as E_04, isnull((select SUM(vendas.qtd) from Vendas where left(Vendas.codbarras,8) = Produtos.codbarras " _
        & "and Vendas.Data >= '" & _Data & "' and Vendas.Data <= '" & _Data2 & "' and vendas.Loja = 5),0) " _
        & " as V_05, (select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from " _
        & "ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = 5) " _
        & " as E_05, isnull((select SUM(vendas.qtd) " _
        & "from Vendas where left(Vendas.codbarras,8) = Produtos.codbarras and Vendas.Data >= '" & _Data & "' and Vendas.Data <= '" & _Data2 & "' and vendas.Loja = 6),0) " _
        & " as V_06, (select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from " _
        & "ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = 6) " _
        & " as E_06, isnull((select SUM(vendas.qtd) from " _
        & "Vendas where left(Vendas.codbarras,8) = Produtos.codbarras and Vendas.Data >= '" & _Data & "' and Vendas.Data <= '" & _Data2 & "' and vendas.Loja = 7),0) " _
        & " as V_07, (select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from " _
        & "ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = 7) " _
        & " as E_07, isnull((select SUM(vendas.qtd) from " _
        & "Vendas where left(Vendas.codbarras,8) = Produtos.codbarras and Vendas.Data >= '" & _Data & "' and Vendas.Data <= '" & _Data2 & "' and vendas.Loja = 8),0) " _
        & " as V_08, (select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from " _
        & "ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = 8) " _
        & " as E_08, isnull((select SUM(vendas.qtd) from " _
        & "Vendas where left(Vendas.codbarras,8) = Produtos.codbarras and Vendas.Data >= '" & _Data & "' and Vendas.Data <= '" & _Data2 & "' and vendas.Loja = 9),0) " _
        & " as V_09, (select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from " _
        & "ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = 9) " _
        & " as E_09, isnull((select SUM(vendas.qtd) from " _
        & "Vendas where left(Vendas.codbarras,8) = Produtos.codbarras and Vendas.Data >= '" & _Data & "' and Vendas.Data <= '" & _Data2 & "'" _
        & " and vendas.Loja = 10),0)" _
        & "  as V_10, (select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) from " _
        & "ProdLoja where ProdLoja.barras = Produtos.codbarras and ProdLoja.Loja = 10) " _
        & " as E_10")
        _StrSql.Append(" from Produtos")
        ' A product is listed only when its stock across all stores, for its own barcode and
        ' color, is nonzero; a missing ProdLoja row gives NULL and excludes it. The family filter
        ' uses the trimmed strDescricao with single quotes doubled. Grouping by barcode and
        ' reference folds products that share both, such as one barcode in several colors, into a
        ' single row. That row's E columns already add stock for every color, because they match
        ' on barcode only.
        _StrSql.Append(" Where (select SUM(ProdLoja.qtd01+ProdLoja.qtd02+ProdLoja.qtd03+ProdLoja.qtd04+ProdLoja.qtd05+ProdLoja.qtd06+ProdLoja.qtd07+ProdLoja.qtd08+ProdLoja.qtd09+ProdLoja.qtd10 ) " _
        & "from ProdLoja where ProdLoja.barras = Produtos.codbarras and prodloja.cor = produtos.cor) <> 0 " _
        & "and produtos.grupo = '" + Replace(Trim(strDescricao), "'", "''") + "' group by produtos.codbarras, produtos.referencia")
        _clConBanco = New ClConBanco
        Return _clConBanco.RetornaDataSet(_StrSql.ToString)

    End Function

    ''' <summary>
    ''' Looks up users whose login equals the trimmed nome, with single quotes doubled, and returns
    ''' every Usuarios column through a SqlDataReader. No row is read here, so the caller must
    ''' advance and close the reader.
    ''' </summary>
    Function PesquisaUsuario(nome As String) As SqlDataReader

        Dim _StrSql As String
        Dim _clConBanco As ClConBanco
        _StrSql = "select * from Usuarios where login = '" & Replace(Trim(nome), "'", "''") & "' "
        _clConBanco = New ClConBanco
        Return _clConBanco.RetornaDataReader(_StrSql.ToString)

    End Function

    ''' <summary>
    ''' Runs the statement text held in the class field _comaSql as a command that returns no rows,
    ''' so _comaSql must be assigned before the call. The StringBuilder only copies that text.
    ''' </summary>
    Sub ExecSql()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(_comaSql)
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Inserts one Movimento row from the class fields: origin, destination, order number,
    ''' reference, _Familia as grupo, _Codigo, and the quantities _Qtd01 to _Qtd10. entrega starts
    ''' empty, datent takes _Data, and ent01 to ent10 start at 0. The 28 column names and the 28
    ''' values are paired by position, so adding or removing an entry on only one list shifts every
    ''' later value into the wrong column.
    ''' </summary>
    Sub Gravar()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" INSERT INTO Movimento ")
        _StrSql.Append(" ( ")
        _StrSql.Append(" origem ")
        _StrSql.Append(", destino ")
        _StrSql.Append(", pedido ")
        _StrSql.Append(", referencia ")
        _StrSql.Append(", grupo ")
        _StrSql.Append(", codigo ")
        _StrSql.Append(", qtd01 ")
        _StrSql.Append(", qtd02 ")
        _StrSql.Append(", qtd03 ")
        _StrSql.Append(", qtd04 ")
        _StrSql.Append(", qtd05 ")
        _StrSql.Append(", qtd06 ")
        _StrSql.Append(", qtd07 ")
        _StrSql.Append(", qtd08 ")
        _StrSql.Append(", qtd09 ")
        _StrSql.Append(", qtd10 ")
        _StrSql.Append(", entrega ")
        _StrSql.Append(", datent ")
        _StrSql.Append(", ent01 ")
        _StrSql.Append(", ent02 ")
        _StrSql.Append(", ent03 ")
        _StrSql.Append(", ent04 ")
        _StrSql.Append(", ent05 ")
        _StrSql.Append(", ent06 ")
        _StrSql.Append(", ent07 ")
        _StrSql.Append(", ent08 ")
        _StrSql.Append(", ent09 ")
        _StrSql.Append(", ent10 ")
        _StrSql.Append(" ) ")
        _StrSql.Append(" VALUES ( ")
        _StrSql.Append(" '" & _Origem & "' ")
        _StrSql.Append(", '" & _Destino & "' ")
        _StrSql.Append(", '" & _NumPedido & "'")
        _StrSql.Append(", '" & _Refer & "'")
        _StrSql.Append(", '" & _Familia & "' ")
        _StrSql.Append(", '" & _Codigo & "' ")
        ' Quantities are written inside quotes, so the database must convert the text to the
        ' column type. A value that does not convert makes the whole insert fail.
        _StrSql.Append(", '" & _Qtd01 & "' ")
        _StrSql.Append(", '" & _Qtd02 & "' ")
        _StrSql.Append(", '" & _Qtd03 & "' ")
        _StrSql.Append(", '" & _Qtd04 & "' ")
        _StrSql.Append(", '" & _Qtd05 & "' ")
        _StrSql.Append(", '" & _Qtd06 & "' ")
        _StrSql.Append(", '" & _Qtd07 & "' ")
        _StrSql.Append(", '" & _Qtd08 & "' ")
        _StrSql.Append(", '" & _Qtd09 & "' ")
        _StrSql.Append(", '" & _Qtd10 & "' ")
        ' This empty entrega is the starting state of a movement. ConferidoEntrada and
        ' ConferidoEntrad2 later set it to '/', ConferidoEntrad to a single space,
        ' RecusaItemPedido to 'R', and LiberaItemPedido clears it again.
        _StrSql.Append(", '' ")
        _StrSql.Append(", '" & _Data & "' ")
        _StrSql.Append(", 0 ")
        _StrSql.Append(", 0 ")
        _StrSql.Append(", 0 ")
        _StrSql.Append(", 0 ")
        _StrSql.Append(", 0 ")
        _StrSql.Append(", 0 ")
        _StrSql.Append(", 0 ")
        _StrSql.Append(", 0 ")
        _StrSql.Append(", 0 ")
        _StrSql.Append(", 0 ")
        _StrSql.Append(" ); ")
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Inserts a Caixa entry with _ValorCred as valor and _ValorSaida as valorsaida. _Empresa goes
    ''' into unidade, which LstCalendario spreads across its columns 1 to 10. LstCalendario only
    ''' counts entries whose formapgt code has somafec = 'S' in formapgto. Only _Usuario and
    ''' _Descricao have their single quotes doubled; the other fields are inserted as they render.
    ''' </summary>
    Sub GravarCaixa()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" INSERT INTO Caixa   ")
        _StrSql.Append(" ( ")
        _StrSql.Append(" formapgt ")
        _StrSql.Append(", dataoper ")
        _StrSql.Append(", valor ")
        _StrSql.Append(", valorsaida ")
        _StrSql.Append(", documento ")
        _StrSql.Append(", controle ")
        _StrSql.Append(", usuario ")
        _StrSql.Append(", descricao ")
        _StrSql.Append(", tiplan ")
        _StrSql.Append(", lanc ")
        _StrSql.Append(", codigo ")
        _StrSql.Append(", unidade ")
        _StrSql.Append(", seqven ")
        _StrSql.Append(", HorasLanc ")
        _StrSql.Append(" ) ")
        _StrSql.Append(" VALUES ( ")
        _StrSql.Append(" '" & _FormaPgto & "'")
        _StrSql.Append(", '" & _Data & "' ")
        _StrSql.Append(", '" & _ValorCred & "' ")
        _StrSql.Append(", '" & _ValorSaida & "' ")
        _StrSql.Append(", '" & _NumPedido & "' ")
        _StrSql.Append(", '" & _controle & "' ")
        _StrSql.Append(", '" & Replace(_Usuario, "'", "''") & "' ")
        _StrSql.Append(", '" & Replace(_Descricao, "'", "''") & "' ")
        _StrSql.Append(", '" & _TpLan & "' ")
        _StrSql.Append(", '" & _Lanc & "' ")
        _StrSql.Append(", '" & _Codigo & "' ")
        _StrSql.Append(", '" & _Empresa & "' ")
        _StrSql.Append(", '" & _Sequencia & "' ")
        _StrSql.Append(", '" & _Horas & "' ")
        _StrSql.Append(" ); ")
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Inserts an expense row with _Empresa as loja, _ValorCred as entrada and _ValorSaida as
    ''' saida. documento is fixed at '0' and controle at 'A' for every row written here.
    ''' </summary>
    Sub GravarDesp()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" INSERT INTO Despesas   ")
        _StrSql.Append(" ( ")
        _StrSql.Append(" codigo ")
        _StrSql.Append(", descricao ")
        _StrSql.Append(", loja ")
        _StrSql.Append(", data ")
        _StrSql.Append(", entrada ")
        _StrSql.Append(", saida ")
        _StrSql.Append(", documento ")
        _StrSql.Append(", seqcad ")
        _StrSql.Append(", usuario ")
        _StrSql.Append(", controle ")
        _StrSql.Append(" ) ")
        _StrSql.Append(" VALUES ( ")
        _StrSql.Append(" '" & _Codigo & "'")
        _StrSql.Append(", '" & Replace(_Descricao, "'", "''") & "' ")
        _StrSql.Append(", '" & _Empresa & "' ")
        _StrSql.Append(", '" & _Data & "' ")
        _StrSql.Append(", '" & _ValorCred & "' ")
        _StrSql.Append(", '" & _ValorSaida & "' ")
        _StrSql.Append(", '0' ")
        _StrSql.Append(", '" & _Sequencia & "' ")
        _StrSql.Append(", '" & Replace(_Usuario, "'", "''") & "' ")
        _StrSql.Append(", 'A' ")
        _StrSql.Append(" ); ")
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Inserts a Creditos row holding two amounts: _ValorCred goes into valor and _valor into
    ''' valorori. _Data is the operation date, _DataCred the credit date, and _NumPedido fills
    ''' documento.
    ''' </summary>
    Sub GravarCredito()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" INSERT INTO Creditos  ")
        _StrSql.Append(" ( ")
        _StrSql.Append(" formapgt ")
        _StrSql.Append(", dataoper ")
        _StrSql.Append(", datacred ")
        _StrSql.Append(", valor ")
        _StrSql.Append(", documento ")
        _StrSql.Append(", valorori ")
        _StrSql.Append(", unidade ")
        _StrSql.Append(" ) ")
        _StrSql.Append(" VALUES ( ")
        _StrSql.Append(" '" & _FormaPgto & "'")
        _StrSql.Append(", '" & _Data & "' ")
        _StrSql.Append(", '" & _DataCred & "' ")
        _StrSql.Append(", '" & _ValorCred & "' ")
        _StrSql.Append(", '" & _NumPedido & "' ")
        _StrSql.Append(", '" & _valor & "' ")
        _StrSql.Append(", '" & _Empresa & "' ")
        _StrSql.Append(" ); ")
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Inserts a sale line into CadVenda with preco fixed at 0, the amount in venda, and _controle
    ''' in tiplan. LstVGrade reads this table by slicing codbarras, so _Codigo must be the full
    ''' barcode: 8 product characters, then the position in characters 9 and 10 that selects Q01 to
    ''' Q10, then the color in characters 11 and 12. _qtd_prod is appended without quotes and must
    ''' render as a number; an empty value leaves a bare comma and the insert fails.
    ''' </summary>
    Sub GravarIVenda()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" INSERT INTO CadVenda  ")
        _StrSql.Append(" ( ")
        _StrSql.Append(" codbarras ")
        _StrSql.Append(", loja ")
        _StrSql.Append(", data ")
        _StrSql.Append(", preco ")
        _StrSql.Append(", qtd ")
        _StrSql.Append(", venda ")
        _StrSql.Append(", referencia ")
        _StrSql.Append(", documento ")
        _StrSql.Append(", tiplan ")
        _StrSql.Append(", seqcad ")
        _StrSql.Append(" ) ")
        _StrSql.Append(" VALUES ( ")
        _StrSql.Append(" '" & _Codigo & "'")
        _StrSql.Append(", '" & _Empresa & "' ")
        _StrSql.Append(", '" & _Data & "' ")
        _StrSql.Append(", 0 ")
        _StrSql.Append(", " & _qtd_prod & " ")
        _StrSql.Append(", '" & _valor & "' ")
        _StrSql.Append(", '' ")
        _StrSql.Append(", '" & _NumPedido & "' ")
        _StrSql.Append(", '" & _controle & "' ")
        _StrSql.Append(", '" & _Sequencia & "' ")
        _StrSql.Append(" ); ")
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Writes the same column list and values as GravarIVenda, but into Vendas instead of CadVenda,
    ''' so recording a sale in both tables takes both calls. LstMpPro reads Vendas by the first 8
    ''' characters of codbarras and by loja 1 to 10. _Empresa must therefore hold the store number
    ''' for the sale to appear in a V column.
    ''' </summary>
    Sub GrVendas()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" INSERT INTO Vendas ")
        _StrSql.Append(" ( ")
        _StrSql.Append(" codbarras ")
        _StrSql.Append(", loja ")
        _StrSql.Append(", data ")
        _StrSql.Append(", preco ")
        _StrSql.Append(", qtd ")
        _StrSql.Append(", venda ")
        _StrSql.Append(", referencia ")
        _StrSql.Append(", documento ")
        _StrSql.Append(", tiplan ")
        _StrSql.Append(", seqcad ")
        _StrSql.Append(" ) ")
        _StrSql.Append(" VALUES ( ")
        _StrSql.Append(" '" & _Codigo & "'")
        _StrSql.Append(", '" & _Empresa & "' ")
        _StrSql.Append(", '" & _Data & "' ")
        _StrSql.Append(", 0 ")
        _StrSql.Append(", " & _qtd_prod & " ")
        _StrSql.Append(", '" & _valor & "' ")
        _StrSql.Append(", '' ")
        _StrSql.Append(", '" & _NumPedido & "' ")
        _StrSql.Append(", '" & _controle & "' ")
        _StrSql.Append(", '" & _Sequencia & "' ")
        _StrSql.Append(" ); ")
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Inserts a defect record with preco 0, empty referencia and documento, and _controle in
    ''' controle. As in the sale inserts, _qtd_prod is unquoted and must render as a number.
    ''' </summary>
    Sub GravarDefeito()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" INSERT INTO Defeitos  ")
        _StrSql.Append(" ( ")
        _StrSql.Append(" codbarras ")
        _StrSql.Append(", loja ")
        _StrSql.Append(", data ")
        _StrSql.Append(", preco ")
        _StrSql.Append(", qtd ")
        _StrSql.Append(", referencia ")
        _StrSql.Append(", documento ")
        _StrSql.Append(", controle ")
        _StrSql.Append(", seqcad ")
        _StrSql.Append(" ) ")
        _StrSql.Append(" VALUES ( ")
        _StrSql.Append(" '" & _Codigo & "'")
        _StrSql.Append(", '" & _Empresa & "' ")
        _StrSql.Append(", '" & _Data & "' ")
        _StrSql.Append(", 0 ")
        _StrSql.Append(", " & _qtd_prod)
        _StrSql.Append(", '' ")
        _StrSql.Append(", '' ")
        _StrSql.Append(", '" & _controle & "' ")
        _StrSql.Append(", '" & _Sequencia & "' ")
        _StrSql.Append(" ); ")
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Rewrites the Caixa entry found by sequencia: payment form, document, both amounts,
    ''' description, tiplan, lanc and codigo. The date, user, unidade, seqven and HorasLanc written
    ''' by GravarCaixa stay unchanged. If no row has that sequencia, nothing changes and the
    ''' statement raises no error.
    ''' </summary>
    Sub AlterarCaixa()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" UPDATE Caixa ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" formapgt = '" & _FormaPgto & "' ")
        _StrSql.Append(", documento = '" & _NumPedido & "' ")
        _StrSql.Append(", valor = '" & _ValorCred & "' ")
        _StrSql.Append(", valorsaida = '" & _ValorSaida & "' ")
        _StrSql.Append(", descricao = '" & Replace(_Descricao, "'", "''") & "' ")
        _StrSql.Append(", tiplan = '" & _TpLan & "' ")
        _StrSql.Append(", lanc = '" & _Lanc & "' ")
        _StrSql.Append(", codigo = '" & _Codigo & "' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" sequencia = '" & _Sequencia & "' ")
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Narrower form of AlterarCaixa that replaces only the payment form and the credit amount of
    ''' the entry with sequencia _Sequencia.
    ''' </summary>
    Sub AtuCaixa()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" UPDATE Caixa ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" formapgt = '" & _FormaPgto & "' ")
        _StrSql.Append(", valor = '" & _ValorCred & "' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" sequencia = '" & _Sequencia & "' ")
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Sets both valor and valorpgto of the Contasfun row to the same _valor, along with codigo,
    ''' matching by sequencia.
    ''' </summary>
    Sub AltFunCx()

        Dim _clConBanco As ClConBanco

        Dim _StrSql As New StringBuilder

        _StrSql.Append(" UPDATE Contasfun ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" codigo = '" & _Codigo & "' ")
        _StrSql.Append(", valor = '" & _valor & "' ")
        _StrSql.Append(", valorpgto = '" & _valor & "' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" sequencia = '" & _Sequencia & "' ")
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' The UPDATE has no WHERE, so Atualizacao is set on every Empresa row at once.
    ''' </summary>
    Sub AtuDadosLoja()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" UPDATE Empresa ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" Atualizacao = '" & _Atualizacao & "' ")
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Stores both discount forms on the order: _DescontoV in descontoval and _DescontoP in
    ''' descontoper. Neither is derived from the other here, and only the order number has its
    ''' quotes doubled.
    ''' </summary>
    Sub DescPedido()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" UPDATE pedido ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" descontoval = '" & _DescontoV & "' ")
        _StrSql.Append(", descontoper = '" & _DescontoP & "' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" numpedido = '" & Replace(_NumPedido, "'", "''") & "' ")
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Changes the delivery date of a single order line, identified by order number plus sequencia.
    ''' </summary>
    Sub AltDataEntrega()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" UPDATE det_pedido ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" entrega = '" & _DataEnt & "' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" numpedido = '" & _NumPedido & "' and sequencia = '" & _Sequencia & "'")
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Overwrites the quantity, delivered quantity, both factor fields and the value discount of an
    ''' order line. Unlike in AltDataEntrega, sequencia is appended without quotes, so _Sequencia
    ''' must render as a number.
    ''' </summary>
    Sub AltDetPed()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" UPDATE det_pedido ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" qtd = '" & _qtd_prod & "' ")
        _StrSql.Append(", qtdent = '" & _qtd_entr & "' ")
        _StrSql.Append(", qtdfator1 = '" & _qtd_fator1 & "' ")
        _StrSql.Append(", qtdfator2 = '" & _qtd_fator2 & "' ")
        _StrSql.Append(", descontov = '" & _DescontoV & "' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" numpedido = '" & _NumPedido & "' and sequencia = " & _Sequencia)
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' AltFatPro, AltCustoPro, AltVlPro and AltDescrPro each change one ProdutoFor column of the
    ''' row whose numeric sequencia is _Sequencia. This one stores _DescontoV as fator. custo and
    ''' valor both take _valor in the next two methods, so that field must hold the intended figure
    ''' before each of those calls.
    ''' </summary>
    Sub AltFatPro()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" UPDATE ProdutoFor ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" fator = '" & _DescontoV & "' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append("  sequencia = " & _Sequencia)
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    Sub AltCustoPro()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" UPDATE ProdutoFor ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" custo = '" & _valor & "' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append("  sequencia = " & _Sequencia)
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    Sub AltVlPro()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" UPDATE ProdutoFor ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" valor = '" & _valor & "' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append("  sequencia = " & _Sequencia)
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Only the description has its quotes doubled; sequencia is again appended without quotes.
    ''' </summary>
    Sub AltDescrPro()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" UPDATE ProdutoFor ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" Descricao = '" & Replace(_Descricao, "'", "''") & "' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append("  sequencia = " & _Sequencia)
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Stores _DescontoV as the Comissao of the PedidoFranquia row whose numeric sequencia is
    ''' _Sequencia, so the discount field carries this figure.
    ''' </summary>
    Sub CorrigeFatPro()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" UPDATE PedidoFranquia ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" Comissao = '" & _DescontoV & "' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append("  sequencia = " & _Sequencia)
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Marks every pedido row with this order number by setting controle to '*'.
    ''' </summary>
    Sub ConfTransf()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder
        _StrSql.Append(" UPDATE pedido ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" controle = '*' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" numpedido = '" & _NumPedido & "'")
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Subtracts _qtd_entr from the current qtdent instead of overwriting it, so each call lowers
    ''' the delivered quantity again; calling it twice for one return subtracts twice. The database
    ''' converts the quoted amount. The line is matched on order number, numeric cod_pro and numeric
    ''' sequencia.
    ''' </summary>
    Sub DevQtdPed()

        Dim _clConBanco As ClConBanco

        Dim _StrSql As New StringBuilder

        _StrSql.Append(" UPDATE det_pedido ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" qtdent = qtdent - '" & _qtd_entr & "' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" numpedido = '" & _NumPedido & "' and cod_pro = " & _CodPro & " and sequencia = " & _Sequencia)
        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Marks as checked ('/') every movement for a destination, invoice number (numnota) and entry
    ''' date. Unlike ConferidoEntrad2, it does not skip entrega = 'R', so refused items are
    ''' overwritten too. Gravar does not set numnota, so rows are found here only after numnota has
    ''' been written, for example by AtuaRomaneios.
    ''' </summary>
    Sub ConferidoEntrada()

        Dim _clConBanco As ClConBanco

        Dim _StrSql As New StringBuilder

        _StrSql.Append(" UPDATE Movimento ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" Entrega = '/' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" destino = '" & _Destino & "' and numnota = '" & _NumPedido & "' and datent = '" & _Data & "'")

        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Same '/' mark as ConferidoEntrada, but matched on the order number in pedido; rows already
    ''' refused with 'R' keep their state.
    ''' </summary>
    Sub ConferidoEntrad2()

        Dim _clConBanco As ClConBanco

        Dim _StrSql As New StringBuilder

        _StrSql.Append(" UPDATE Movimento ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" Entrega = '/' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" destino = '" & _Destino & "' and pedido = '" & _NumPedido & "' and datent = '" & _Data & "' and entrega <> 'R'")

        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Undoes the check for an order by setting entrega to a single space, again skipping refused
    ''' rows. SQL Server ignores trailing spaces when comparing strings, so this single space
    ''' compares equal to the empty string that Gravar and LiberaItemPedido write.
    ''' </summary>
    Sub ConferidoEntrad()

        Dim _clConBanco As ClConBanco

        Dim _StrSql As New StringBuilder

        _StrSql.Append(" UPDATE Movimento ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" Entrega = ' ' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" destino = '" & _Destino & "' and pedido = '" & _NumPedido & "' and datent = '" & _Data & "' and entrega <> 'R'")

        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Refuses one movement by sequencia. The 'R' keeps it out of ConferidoEntrad2 and
    ''' ConferidoEntrad until LiberaItemPedido clears it.
    ''' </summary>
    Sub RecusaItemPedido()

        Dim _clConBanco As ClConBanco

        Dim _StrSql As New StringBuilder

        _StrSql.Append(" UPDATE Movimento ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" Entrega = 'R' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" sequencia = " & _Sequencia)

        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Returns one movement to the empty entrega state that Gravar writes, lifting a refusal set by
    ''' RecusaItemPedido.
    ''' </summary>
    Sub LiberaItemPedido()

        Dim _clConBanco As ClConBanco

        Dim _StrSql As New StringBuilder

        _StrSql.Append(" UPDATE Movimento ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" Entrega = '' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" sequencia = " & _Sequencia)

        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Returns a reader over a single row with column At: the count of products whose Atualizacao
    ''' is at or after nome and whose venda differs from vendaAnt. The count is 0 when none qualify.
    ''' Rows where either of those two values is NULL are not counted, because &lt;&gt; is not true
    ''' for NULL.
    ''' </summary>
    Function VeriAtuP(nome As String) As SqlDataReader

        Dim _StrSql As String
        Dim _clConBanco As ClConBanco
        _StrSql = "select COUNT(*) as At from Produtos where Atualizacao >= '" & Replace(nome, "'", "''") & "' " & " and venda <> vendaAnt "
        _clConBanco = New ClConBanco
        Return _clConBanco.RetornaDataReader(_StrSql.ToString)

    End Function

    ''' <summary>
    ''' Writes _estatus onto a single order line; no particular status values are checked here.
    ''' </summary>
    Sub EsperaItem()

        Dim _clConBanco As ClConBanco

        Dim _StrSql As New StringBuilder

        _StrSql.Append(" UPDATE det_pedido ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" estatus = '" & _estatus & "' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" numpedido = '" & _NumPedido & "' and sequencia = " & _Sequencia)

        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Deletes every entregas row for the order whose seqped matches _Sequencia, removing all
    ''' deliveries recorded against that order line.
    ''' </summary>
    Sub ExcItemEntrega()

        Dim _clConBanco As ClConBanco

        Dim _StrSql As New StringBuilder

        _StrSql.Append(" delete from entregas ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" seqped = '" & _Sequencia & "' and numpedido = '" & _NumPedido & "' ")

        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Removes a purchase-order line for one order, supplier and product only while QtdEntre is
    ''' zero or less. A line that already has deliveries is left untouched, and the call then
    ''' changes nothing.
    ''' </summary>
    Sub ExcluirQtdFranquia()

        Dim _clConBanco As ClConBanco
        Dim _StrSql As New StringBuilder

        _StrSql.Append(" Delete from PedidoCompra ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" numPedido = '" & _Documento & "' and fornecedor = '" & _Fornec & "'" _
                       & " and cod_pro = '" & _CodPro & "' and QtdEntre <= 0")

        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Cancels every line of the purchase order by setting estatus to 'C' rather than deleting the
    ''' rows. _Documento is appended without quotes and must render as a number.
    ''' </summary>
    Sub CancelaPedCompra()

        Dim _clConBanco As ClConBanco

        Dim _StrSql As New StringBuilder

        _StrSql.Append(" UPDATE PedidoCompra ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" estatus = 'C' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" numpedido =  " & _Documento)

        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

    ''' <summary>
    ''' Moves one movement row, found by numeric sequencia, to a new invoice number, destination and
    ''' order number. ConferidoEntrada and ConferidoEntrad2 then find it under these new values.
    ''' </summary>
    Sub AtuaRomaneios()

        Dim _clConBanco As ClConBanco

        Dim _StrSql As New StringBuilder

        _StrSql.Append(" UPDATE movimento ")
        _StrSql.Append(" SET ")
        _StrSql.Append(" numnota = '" & _Documento & "' ")
        _StrSql.Append(", destino = '" & _Destino & "' ")
        _StrSql.Append(", pedido = '" & _NumPedido & "' ")
        _StrSql.Append(" WHERE ")
        _StrSql.Append(" sequencia =  " & _Sequencia)

        _clConBanco = New ClConBanco
        _clConBanco.ExecutaComando(_StrSql.ToString)

    End Sub

End Class
