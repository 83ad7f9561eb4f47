Imports System.Data.SqlClient

''' <summary>
''' ClnProduto: estoque por loja (ProdLoja) nas entradas, transferências, baixas,
''' balanço e defeitos; movimentos (Movimento, OutMov); pedidos das franquias (PedidoFranquia na
''' central, PedidoCompra na base da franquia) e produtos dos fornecedores (ProdutoFor).
''' Os campos _Nome ficam em ClnProduto.vb.
''' Lojas: _Desti é a loja que recebe, _Orige a que entrega.
''' </summary>
Partial Public Class ClnProduto

#Region "Parâmetros"

    ''' <summary>
    ''' @qtd01..@qtd10 from Qtd01..Qtd10, multiplied by sinal (1 or -1).
    ''' </summary>
    Private Function ParQtd2(ByVal sinal As Integer) As List(Of SqlParameter)
        Dim lista As New List(Of SqlParameter)
        Dim qtds() As String = {_Qtd01, _Qtd02, _Qtd03, _Qtd04, _Qtd05, _Qtd06, _Qtd07, _Qtd08, _Qtd09, _Qtd10}
        For i As Integer = 0 To 9
            Dim p As SqlParameter = ParInt2("@qtd" & Format(i + 1, "00"), qtds(i))
            p.Value = sinal * CInt(p.Value)
            lista.Add(p)
        Next
        Return lista
    End Function

#End Region

#Region "Estoque por loja (ProdLoja)"

    ''' <summary>
    ''' Adds (sinal 1) or removes (sinal -1) Qtd01..Qtd10 on the ProdLoja row of CodigoBar/Cor in
    ''' the store.
    ''' </summary>
    Private Sub SomaProdLoja2(ByVal loja As String, ByVal sinal As Integer)
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE ProdLoja ")
        SQL.Append(" SET qtd01 = qtd01 + @qtd01, qtd02 = qtd02 + @qtd02, qtd03 = qtd03 + @qtd03, qtd04 = qtd04 + @qtd04, qtd05 = qtd05 + @qtd05 ")
        SQL.Append(", qtd06 = qtd06 + @qtd06, qtd07 = qtd07 + @qtd07, qtd08 = qtd08 + @qtd08, qtd09 = qtd09 + @qtd09, qtd10 = qtd10 + @qtd10 ")
        SQL.Append(" WHERE barras = @barras and cor = @cor and loja = @loja ")

        Dim pars As List(Of SqlParameter) = ParQtd2(sinal)
        pars.Add(Par2("@barras", Trim(_CodigoBar)))
        pars.Add(Par2("@cor", Trim(_Cor)))
        pars.Add(ParInt2("@loja", loja))

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, pars.ToArray)
    End Sub

    ''' <summary>
    ''' New ProdLoja row of CodigoBar/Cor in the store with Qtd01..Qtd10 times sinal.
    ''' </summary>
    Private Sub GravaProdLoja2(ByVal loja As String, ByVal sinal As Integer)
        Dim SQL As New Text.StringBuilder
        SQL.Append(" INSERT INTO ProdLoja ")
        SQL.Append(" ( barras, cor, loja, qtd01, qtd02, qtd03, qtd04, qtd05, qtd06, qtd07, qtd08, qtd09, qtd10 ) ")
        SQL.Append(" VALUES ( @barras, @cor, @loja, @qtd01, @qtd02, @qtd03, @qtd04, @qtd05, @qtd06, @qtd07, @qtd08, @qtd09, @qtd10 ); ")

        Dim pars As List(Of SqlParameter) = ParQtd2(sinal)
        pars.Add(Par2("@barras", Trim(_CodigoBar)))
        pars.Add(Par2("@cor", Trim(_Cor)))
        pars.Add(ParInt2("@loja", loja))

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, pars.ToArray)
    End Sub

    ''' <summary>
    ''' Entry in the receiving store (Desti): transfers, goods entry, "Entrar em Estoque".
    ''' </summary>
    Public Sub AtuaTEntLoj()
        SomaProdLoja2(_Desti, 1)
    End Sub

    ''' <summary>
    ''' Takes the pieces out of the receiving store (Desti): transfer reversal, accepted defects.
    ''' </summary>
    Public Sub AtuaTEntLoj2()
        SomaProdLoja2(_Desti, -1)
    End Sub

    ''' <summary>
    ''' Exit from the sending store (Orige): transfers and write-offs.
    ''' </summary>
    Public Sub AtuaTSaiLoj()
        SomaProdLoja2(_Orige, -1)
    End Sub

    ''' <summary>
    ''' Transfer reversal: the pieces go back to the sending store (Orige).
    ''' </summary>
    Public Sub AtuaTSaiLoj2()
        SomaProdLoja2(_Orige, 1)
    End Sub

    ''' <summary>
    ''' BaixaProdutos with "Entrar em Estoque": adds the pieces to the store's own row (Filial).
    ''' </summary>
    Public Sub AtuaCadLoja()
        SomaProdLoja2(_Filial, 1)
    End Sub

    ''' <summary>
    ''' Transfer reversal when the receiving store (Desti) has no row yet: the row starts negative.
    ''' </summary>
    Public Sub GraProUni2()
        GravaProdLoja2(_Desti, -1)
    End Sub

    ''' <summary>
    ''' Transfer out of a store (Orige) that has no row for the product: the row starts negative.
    ''' </summary>
    Public Sub GraProUni3()
        GravaProdLoja2(_Orige, -1)
    End Sub

    ''' <summary>
    ''' Stock take: the counted Qtd01..Qtd10 become the stock of CodigoBar/Cor in Desti.
    ''' </summary>
    Public Sub AtuaBalanco()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE ProdLoja ")
        SQL.Append(" SET qtd01 = @qtd01, qtd02 = @qtd02, qtd03 = @qtd03, qtd04 = @qtd04, qtd05 = @qtd05 ")
        SQL.Append(", qtd06 = @qtd06, qtd07 = @qtd07, qtd08 = @qtd08, qtd09 = @qtd09, qtd10 = @qtd10 ")
        SQL.Append(" WHERE barras = @barras and cor = @cor and loja = @loja ")

        Dim pars As List(Of SqlParameter) = ParQtd2(1)
        pars.Add(Par2("@barras", Trim(_CodigoBar)))
        pars.Add(Par2("@cor", Trim(_Cor)))
        pars.Add(ParInt2("@loja", _Desti))

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, pars.ToArray)
    End Sub

    ''' <summary>
    ''' Sets every size of every product of the store to zero (before a stock take).
    ''' </summary>
    Public Sub ZeraEstoque(ByVal Nome As String)
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE ProdLoja ")
        SQL.Append(" SET qtd01 = 0, qtd02 = 0, qtd03 = 0, qtd04 = 0, qtd05 = 0 ")
        SQL.Append(", qtd06 = 0, qtd07 = 0, qtd08 = 0, qtd09 = 0, qtd10 = 0 ")
        SQL.Append(" WHERE loja = @loja ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, ParInt2("@loja", Nome))
    End Sub

    ''' <summary>
    ''' ProdLoja row of the barcode (argument) and Cor in the store being counted (Desti).
    ''' </summary>
    Public Function PesqProd2(ByVal nome As String) As SqlDataReader
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT * FROM ProdLoja WHERE barras = @barras and cor = @cor and loja = @loja ")
        Return New ClConBanco().RetornaDataReader(SQL.ToString, Par2("@barras", Trim(nome)), Par2("@cor", Trim(_Cor)), ParInt2("@loja", _Desti))
    End Function

    ''' <summary>
    ''' ProdLoja row of the barcode (argument) and Cor in the receiving store (Desti).
    ''' </summary>
    Public Function PesqProd5(ByVal nome As String) As SqlDataReader
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT * FROM ProdLoja WHERE barras = @barras and cor = @cor and loja = @loja ")
        Return New ClConBanco().RetornaDataReader(SQL.ToString, Par2("@barras", Trim(nome)), Par2("@cor", Trim(_Cor)), ParInt2("@loja", _Desti))
    End Function

    ''' <summary>
    ''' ProdLoja row of CodigoBar and the colour (argument) in the sending store (Orige).
    ''' </summary>
    Public Function PesqFOrige(ByVal nome As String) As SqlDataReader
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT * FROM ProdLoja WHERE barras = @barras and cor = @cor and loja = @loja ")
        Return New ClConBanco().RetornaDataReader(SQL.ToString, Par2("@barras", Trim(_CodigoBar)), Par2("@cor", Trim(nome)), ParInt2("@loja", _Orige))
    End Function

    ''' <summary>
    ''' Stock of one reference (argument) in the store Filial, one row per barcode and colour:
    ''' Barras, referencia, cor, Descricao (colour name), qtd01..qtd10 (cells 4 to 13). Products
    ''' with no pieces in the store are left out.
    ''' </summary>
    Public Function Lista4(ByRef strDescricao As String) As DataSet
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT ProdLoja.barras as Barras, Produtos.referencia, ProdLoja.cor,")
        SQL.Append(" COALESCE((select max(Cores.descricao) from Cores where Cores.codigo = ProdLoja.cor), '') as Descricao,")
        SQL.Append(" sum(ProdLoja.qtd01) as qtd01, sum(ProdLoja.qtd02) as qtd02, sum(ProdLoja.qtd03) as qtd03, sum(ProdLoja.qtd04) as qtd04, sum(ProdLoja.qtd05) as qtd05,")
        SQL.Append(" sum(ProdLoja.qtd06) as qtd06, sum(ProdLoja.qtd07) as qtd07, sum(ProdLoja.qtd08) as qtd08, sum(ProdLoja.qtd09) as qtd09, sum(ProdLoja.qtd10) as qtd10")
        SQL.Append(" FROM ProdLoja, Produtos ")
        SQL.Append(" WHERE ProdLoja.barras = Produtos.codbarras and ProdLoja.cor = Produtos.cor and Produtos.referencia = @referencia and ProdLoja.loja = @loja ")
        SQL.Append(" GROUP BY ProdLoja.barras, Produtos.referencia, ProdLoja.cor ")
        SQL.Append(" HAVING sum(ProdLoja.qtd01 + ProdLoja.qtd02 + ProdLoja.qtd03 + ProdLoja.qtd04 + ProdLoja.qtd05 + ProdLoja.qtd06 + ProdLoja.qtd07 + ProdLoja.qtd08 + ProdLoja.qtd09 + ProdLoja.qtd10) <> 0 ")
        SQL.Append(" ORDER BY ProdLoja.barras ")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString, Par2("@referencia", Trim(strDescricao)), ParInt2("@loja", _Filial))
    End Function

    ''' <summary>
    ''' Products of one reference (argument) for a goods entry, quantities to be typed in the grid:
    ''' codBarras, referencia, cor, Descricao (colour name), qtd01..qtd10 = 0 (cells 4 to 13),
    ''' Produto (product description).
    ''' </summary>
    Public Function Lista5(ByRef strDescricao As String) As DataSet
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT Produtos.codbarras as codBarras, Produtos.referencia, Produtos.cor,")
        SQL.Append(" COALESCE((select max(Cores.descricao) from Cores where Cores.codigo = Produtos.cor), '') as Descricao,")
        SQL.Append(" 0 as qtd01, 0 as qtd02, 0 as qtd03, 0 as qtd04, 0 as qtd05, 0 as qtd06, 0 as qtd07, 0 as qtd08, 0 as qtd09, 0 as qtd10,")
        SQL.Append(" Produtos.descricao as Produto")
        SQL.Append(" FROM Produtos ")
        SQL.Append(" WHERE Produtos.referencia = @referencia ")
        SQL.Append(" ORDER BY Produtos.codbarras ")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString, Par2("@referencia", Trim(strDescricao)))
    End Function

#End Region

#Region "Movimentos"

    ''' <summary>
    ''' One movement line (Movimento) of CodigoBar/Cor: goods entry (no Orige: origem = unidade = 0),
    ''' or a transfer Orige -> Desti registered by the central (unidade = Orige). estatus goes to
    ''' confirma, so the stores' confirmation screens (confirma &lt;&gt; 'A') do not list it again.
    ''' Tam01..Tam10, when set, are the delivered quantities (ent01..ent10).
    ''' </summary>
    Public Sub GravMov()
        Dim xOrigem As String = Trim(If(_Orige, ""))
        If xOrigem = "" Then xOrigem = "0"
        Dim xUsuConf As String = ""
        If Trim(If(_Entrega, "")) = "/" Then xUsuConf = _Usuario

        Dim SQL As New Text.StringBuilder
        SQL.Append(" INSERT INTO Movimento ")
        SQL.Append(" ( ")
        SQL.Append(" origem, destino, unidade, pedido, numnota, referencia, grupo, codigo, codbarras, cor ")
        SQL.Append(", data, datent, qtd01, qtd02, qtd03, qtd04, qtd05, qtd06, qtd07, qtd08, qtd09, qtd10 ")
        SQL.Append(", ent01, ent02, ent03, ent04, ent05, ent06, ent07, ent08, ent09, ent10 ")
        SQL.Append(", entrega, confirma, usuario, usuconf, custo ")
        SQL.Append(" ) ")
        SQL.Append(" VALUES ( ")
        SQL.Append(" @origem, @destino, @origem, @pedido, @numnota, @referencia ")
        SQL.Append(", (select max(grupo) from Produtos where codbarras = @codbarras) ")
        SQL.Append(", (select max(sequencia) from Produtos where codbarras = @codbarras) ")
        SQL.Append(", @codbarras, @cor ")
        SQL.Append(", @data, @data, @qtd01, @qtd02, @qtd03, @qtd04, @qtd05, @qtd06, @qtd07, @qtd08, @qtd09, @qtd10 ")
        SQL.Append(", @ent01, @ent02, @ent03, @ent04, @ent05, @ent06, @ent07, @ent08, @ent09, @ent10 ")
        SQL.Append(", @entrega, @confirma, @usuario, @usuconf, @custo ")
        SQL.Append(" ); ")

        Dim pars As List(Of SqlParameter) = ParQtd2(1)
        Dim tams() As String = {_Tam01, _Tam02, _Tam03, _Tam04, _Tam05, _Tam06, _Tam07, _Tam08, _Tam09, _Tam10}
        For i As Integer = 0 To 9
            pars.Add(ParInt2("@ent" & Format(i + 1, "00"), tams(i)))
        Next
        pars.Add(ParInt2("@origem", xOrigem))
        pars.Add(ParInt2("@destino", _Desti))
        pars.Add(Par2("@pedido", Trim(If(_NumPedido, ""))))
        pars.Add(ParInt2("@numnota", _NumNota))
        pars.Add(Par2("@referencia", Trim(If(_referencia, ""))))
        pars.Add(Par2("@codbarras", Trim(If(_CodigoBar, ""))))
        pars.Add(Par2("@cor", Trim(If(_Cor, ""))))
        pars.Add(Par2("@data", _Data))
        pars.Add(Par2("@entrega", _Entrega))
        pars.Add(Par2("@confirma", _estatus))
        pars.Add(Par2("@usuario", _Usuario))
        pars.Add(Par2("@usuconf", xUsuConf))
        pars.Add(Num1("@custo", _Custo))

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, pars.ToArray)
    End Sub

    ''' <summary>
    ''' Store-to-store transfer confirmed: the movement line (Sequencia) gets Entrega ("/") and
    ''' the user who confirmed.
    ''' </summary>
    Public Sub AtuaRomTransf()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE Movimento ")
        SQL.Append(" SET entrega = @entrega, usuconf = @usuconf ")
        SQL.Append(" WHERE sequencia = @sequencia ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, Par2("@entrega", _Entrega), Par2("@usuconf", _Usuario), ParInt2("@sequencia", _Sequencia))
    End Sub

    ''' <summary>
    ''' Transfer reversed: the movement line (Sequencia) is open again (Entrega " ") and loses the
    ''' confirming user.
    ''' </summary>
    Public Sub AtuaRomTransf2()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE Movimento ")
        SQL.Append(" SET entrega = @entrega, usuconf = '' ")
        SQL.Append(" WHERE sequencia = @sequencia ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, Par2("@entrega", _Entrega), ParInt2("@sequencia", _Sequencia))
    End Sub

    ''' <summary>
    ''' Direct write-off / entry (BaixaProdutos) in OutMov: Codigo is the full scanned barcode,
    ''' Qtd negative for an exit, Observacao the motive.
    ''' </summary>
    Public Sub GravOMov()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" INSERT INTO OutMov ")
        SQL.Append(" ( ")
        SQL.Append(" data, codbarras, referencia, unidade, qtd, custo, venda, observacao, usuario, registro ")
        SQL.Append(" ) ")
        SQL.Append(" VALUES ( ")
        SQL.Append(" @data, @codbarras, @referencia, @unidade, @qtd, @custo, @venda, @observacao, @usuario, getdate() ")
        SQL.Append(" ); ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, Par2("@data", _Data), Par2("@codbarras", Trim(If(_Codigo, ""))), Par2("@referencia", _referencia),
            ParInt2("@unidade", _Unidade), ParInt2("@qtd", _Qtd), Num1("@custo", _Custo), Num1("@venda", _Venda),
            Par2("@observacao", _Observacao), Par2("@usuario", _Usuario))
    End Sub

    ''' <summary>
    ''' Write-offs of the store (Unidade) on the date (argument), one row per barcode and motive:
    ''' Barras, Total (pieces written off; entries count negative), Loja, Motivo.
    ''' </summary>
    Public Function LOutMov(ByRef strDescricao As String) As DataSet
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT OutMov.codbarras as Barras, sum(0 - OutMov.qtd) as Total, Filiais.nomefantasia as Loja, OutMov.observacao as Motivo")
        SQL.Append(" FROM OutMov, Filiais ")
        SQL.Append(" WHERE OutMov.unidade = Filiais.cod_fil and OutMov.unidade = @unidade and OutMov.data = @data ")
        SQL.Append(" GROUP BY OutMov.codbarras, Filiais.nomefantasia, OutMov.observacao ")
        SQL.Append(" ORDER BY OutMov.codbarras ")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString, ParInt2("@unidade", _Unidade), Par2("@data", Trim(strDescricao)))
    End Function

    ''' <summary>
    ''' Write-offs of the store (Unidade) on the date (argument), one row per scan: Barras,
    ''' Produtos, Qtd (positive = exit, negative = entry, as the report prints them), Loja,
    ''' NomeLoja, Usuario, Observacao (cell 6).
    ''' </summary>
    Public Function ReLOutMov(ByRef strDescricao As String) As DataSet
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT OutMov.codbarras as Barras,")
        SQL.Append(" COALESCE((select max(Produtos.descricao) from Produtos where Produtos.codbarras = LEFT(OutMov.codbarras, 8)), '') as Produtos,")
        SQL.Append(" (0 - OutMov.qtd) as Qtd, OutMov.unidade as Loja, Filiais.nomefantasia as NomeLoja, OutMov.usuario as Usuario, OutMov.observacao as Observacao")
        SQL.Append(" FROM OutMov, Filiais ")
        SQL.Append(" WHERE OutMov.unidade = Filiais.cod_fil and OutMov.unidade = @unidade and OutMov.data = @data ")
        SQL.Append(" ORDER BY OutMov.sequencia ")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString, ParInt2("@unidade", _Unidade), Par2("@data", Trim(strDescricao)))
    End Function

    ''' <summary>
    ''' Product code (barras) of an auxiliary barcode read by the collector (argument).
    ''' </summary>
    Public Function PesqAuxBarras(ByVal nome As String) As SqlDataReader
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT barras FROM AuxBarras WHERE codaux = @codaux ")
        Return New ClConBanco().RetornaDataReader(SQL.ToString, Par2("@codaux", Trim(nome)))
    End Function

#End Region

#Region "Pedidos das franquias"

    ''' <summary>
    ''' Products a supplier (cod_for, argument) sells to the franchises: Sequencia, Descricao.
    ''' Inactive ones (estatus 'I') are left out.
    ''' </summary>
    Public Function PesquisaProFor(ByVal nome As String) As SqlDataReader
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT sequencia, descricao FROM ProdutoFor ")
        SQL.Append(" WHERE cod_for = @codfor and COALESCE(estatus, 'A') <> 'I' ORDER BY descricao ")
        Return New ClConBanco().RetornaDataReader(SQL.ToString, ParInt2("@codfor", nome))
    End Function

    ''' <summary>
    ''' One supplier product (ProdutoFor.sequencia, argument): cod_pro, valor, fator, descricao.
    ''' </summary>
    Public Function PesquiPedFor(ByVal nome As String) As SqlDataReader
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT * FROM ProdutoFor WHERE sequencia = @sequencia ")
        Return New ClConBanco().RetornaDataReader(SQL.ToString, ParInt2("@sequencia", nome))
    End Function

    ''' <summary>
    ''' Product by its Produtos.sequencia (ProdutoFor.cod_pro, argument): codbarras, descricao.
    ''' </summary>
    Public Function PesquiSeqProd(ByVal nome As String) As SqlDataReader
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT * FROM Produtos WHERE sequencia = @sequencia ")
        Return New ClConBanco().RetornaDataReader(SQL.ToString, ParInt2("@sequencia", nome))
    End Function

    ''' <summary>
    ''' Lines of an order (argument) in PedidoCompra of the base the connection points to.
    ''' </summary>
    Public Function PesqPedCompra(ByVal nome As String) As SqlDataReader
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT * FROM PedidoCompra WHERE numpedido = @numpedido ")
        Return New ClConBanco().RetornaDataReader(SQL.ToString, Par2("@numpedido", Trim(nome)))
    End Function

    ''' <summary>
    ''' One order line in PedidoCompra (franchise base, Controle 'E' = ordered from the central):
    ''' NumPedido, Codigo (ProdutoFor.sequencia), CodigoBar, Qtd, Custo (unit price), Fornecedor,
    ''' Data, estatus, Usuario. Its sequencia is the central line's (PedidoFranquia in DB_Adm), by
    ''' which Ajustar Qtd and the cost change update the copy: for a new item (novo) the line
    ''' GravCopiaPedido writes next, for an order sent again the line already there.
    ''' </summary>
    Private Sub GravaPedidoCompra2(ByVal novo As Boolean)
        Dim franquia = Login.wcxbanco
        Login.wcxbanco = "Data Source=" & Trim(Login.wLinha2) & ";Initial Catalog=DB_Adm;" & Login.wAcessoBanco
        Dim central As New ClConBanco
        Login.wcxbanco = franquia
        Dim seq = central.RetornaDataSet(If(novo, "SELECT IDENT_CURRENT('PedidoFranquia') + 1",
            "SELECT max(sequencia) FROM PedidoFranquia WHERE Pedido = @numpedido and CNPJFra = @cnpjfra and Produto = @produto and SeqProFor = @cod_pro"),
            Par2("@numpedido", Trim(If(_NumPedido, ""))), Par2("@cnpjfra", Trim(If(_Filial, ""))), Par2("@produto", Trim(If(_CodigoBar, ""))), ParInt2("@cod_pro", _Codigo)).Tables(0).Rows(0)(0)

        Dim SQL As New Text.StringBuilder
        SQL.Append(" INSERT INTO PedidoCompra ")
        SQL.Append(" ( ")
        SQL.Append(" sequencia, numpedido, cod_pro, Produto, Qtd, QtdEntre, valor, Fornecedor, Registro, Estatus, Controle, usuario ")
        SQL.Append(" ) ")
        SQL.Append(" VALUES ( ")
        SQL.Append(" @sequencia, @numpedido, @cod_pro, @produto, @qtd, 0, @valor, @fornecedor, @registro, @estatus, 'E', @usuario ")
        SQL.Append(" ); ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, ParInt2("@sequencia", CStr(seq)), Par2("@numpedido", Trim(If(_NumPedido, ""))), ParInt2("@cod_pro", _Codigo), Par2("@produto", Trim(If(_CodigoBar, ""))),
            ParInt2("@qtd", _Qtd), Num1("@valor", _Custo), ParInt2("@fornecedor", _Fornecedor), Par2("@registro", _Data),
            Par2("@estatus", _estatus), Par2("@usuario", _Usuario))
    End Sub

    ''' <summary>
    ''' New item of a franchise order, written in the franchise base (PedFranquias).
    ''' </summary>
    Public Sub GravarCompra()
        GravaPedidoCompra2(True)
    End Sub

    ''' <summary>
    ''' Sends one line of an existing order again to the franchise base ("Atualizar" after the old
    ''' lines were deleted).
    ''' </summary>
    Public Sub GraComp()
        GravaPedidoCompra2(False)
    End Sub

    ''' <summary>
    ''' Central copy of a franchise order line (PedidoFranquia): Filial is the franchise CNPJ, Nome
    ''' its name, Custo the unit price, Comissao the commission per piece (custo = price -
    ''' commission), Codigo the ProdutoFor.sequencia.
    ''' </summary>
    Public Sub GravCopiaPedido()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" INSERT INTO PedidoFranquia ")
        SQL.Append(" ( ")
        SQL.Append(" Pedido, Data, CNPJFra, Empresa, Produto, SeqProFor, DescriPro, Qtd, Ent, valor, Comissao, custo ")
        SQL.Append(", Fornecedor, Estatus, RegistroFra, Observacao, Referencia ")
        SQL.Append(" ) ")
        SQL.Append(" VALUES ( ")
        SQL.Append(" @pedido, @data, @cnpjfra, @empresa, @produto, @seqprofor, @descripro, @qtd, 0, @valor, @comissao, @valor - @comissao ")
        SQL.Append(", @fornecedor, @estatus, @registrofra, @observacao, @referencia ")
        SQL.Append(" ); ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, Par2("@pedido", Trim(If(_NumPedido, ""))), Par2("@data", _Data), Par2("@cnpjfra", Trim(If(_Filial, ""))),
            Par2("@empresa", _Nome), Par2("@produto", Trim(If(_CodigoBar, ""))), ParInt2("@seqprofor", _Codigo), Par2("@descripro", _Descricao),
            ParInt2("@qtd", _Qtd), Num1("@valor", _Custo), Num1("@comissao", _Comissao), ParInt2("@fornecedor", _Fornecedor),
            Par2("@estatus", _estatus), Par2("@registrofra", _Usuario), Par2("@observacao", _Observacao), Par2("@referencia", _referencia))
    End Sub

    ''' <summary>
    ''' Franchise orders since the date (argument), for the main screen: Data, Pedido, Empresa,
    ''' Qtd, Ent, Total, St, Fornecedor.
    ''' </summary>
    Public Function LstPedFraq(ByRef strDescricao As String) As DataSet
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT PedidoFranquia.Data, PedidoFranquia.Pedido, PedidoFranquia.Empresa, sum(PedidoFranquia.Qtd) as Qtd,")
        SQL.Append(" sum(COALESCE(PedidoFranquia.Ent, 0)) as Ent, sum(PedidoFranquia.Qtd * PedidoFranquia.valor) as Total,")
        SQL.Append(" PedidoFranquia.Estatus as St, COALESCE(Fornecedor.nomefantasia, '') as Fornecedor")
        SQL.Append(" FROM PedidoFranquia LEFT JOIN Fornecedor ON Fornecedor.cod_for = PedidoFranquia.Fornecedor ")
        SQL.Append(" WHERE PedidoFranquia.Data >= @data ")
        SQL.Append(" GROUP BY PedidoFranquia.Data, PedidoFranquia.Pedido, PedidoFranquia.Empresa, PedidoFranquia.Estatus, Fornecedor.nomefantasia ")
        SQL.Append(" ORDER BY PedidoFranquia.Data desc, PedidoFranquia.Pedido ")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString, Par2("@data", Trim(strDescricao)))
    End Function

#End Region

End Class
