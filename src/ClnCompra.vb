''' <summary>
''' Holds purchase-order, order-line, delivery and receipt values as string properties and turns
''' them into SQL text that is sent through ClConBanco, with a new ClConBanco created on each call.
''' Callers set the properties a method reads and then call the method. The Gravar and Alterar
''' methods write Compra, det_compra, ResCompra, Recibo and det_Recibo rows from those fields, the
''' Lista and Lst methods return DataSets for grids and reports, and the short functions at the end
''' run reads, updates and deletes keyed by their argument. Every method reads the same instance
''' fields, so a value left over from an earlier call is reused by the next call unless it is set
''' again. _Data is a date in some methods and a day count in others. Most setters uppercase their
''' input, so status codes and filter fragments are stored in capitals, and assigning Nothing to one
''' of those setters throws NullReferenceException.
''' </summary>
Public Class ClnCompra

    ''' <summary>
    ''' Order number. It is the key for Compra and det_compra in the updates and deletes, and it is
    ''' also written as the receipt number NumRec for Recibo and det_Recibo rows.
    ''' </summary>
    Dim _NumPedido As String
    Public Property NumPedido() As String
        Get
            NumPedido = _NumPedido
        End Get
        Set(ByVal value As String)
            ' Uppercasing means an order number entered as ab12 is stored and matched as AB12;
            ' assigning Nothing here throws NullReferenceException when ToUpper is called.
            _NumPedido = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Payment method code, uppercased. Gravar writes it to ResCompra.formapgto, which Lista and
    ''' Lista2 join to formapgto.codigo, so a ResCompra row only shows in those lists if this holds
    ''' an existing code.
    ''' </summary>
    Dim _FormaPgto As String
    Public Property formapgto() As String
        Get
            formapgto = _FormaPgto
        End Get
        Set(ByVal value As String)
            _FormaPgto = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Kept exactly as given, not uppercased. It is written to Compra.nota and to
    ''' det_Recibo.documento, and PCinCompra searches Compra.nota.
    ''' </summary>
    Dim _Nota As String
    Public Property Nota() As String
        Get
            Nota = _Nota
        End Get
        Set(ByVal value As String)
            _Nota = value
        End Set
    End Property

    ''' <summary>
    ''' Status code for whichever table the next write targets: Compra, det_compra, ResCompra or
    ''' Recibo. The queries test codes such as 'P', 'O' and 'E', and uppercasing makes a lowercase
    ''' entry match them.
    ''' </summary>
    Dim _estatus As String
    Public Property Estatus() As String
        Get
            Estatus = _estatus
        End Get
        Set(ByVal value As String)
            _estatus = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Written to Compra.disponivel; ListaEntrega only lists orders whose value is 'D'.
    ''' </summary>
    Dim _Disponivel As String
    Public Property Disponivel() As String
        Get
            Disponivel = _Disponivel
        End Get
        Set(ByVal value As String)
            _Disponivel = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Written to Compra.cond_ped; ListaEntrega only lists orders whose value is 'E'.
    ''' </summary>
    Dim _cond_ped As String
    Public Property Cond_Ped() As String
        Get
            Cond_Ped = _cond_ped
        End Get
        Set(ByVal value As String)
            _cond_ped = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Written to Compra.controle or Recibo.controle. ListaCompras and ListaEntrega pick only
    ''' orders whose controle is a single space, and ConfCompra sets it to '*', which removes an
    ''' order from both lists.
    ''' </summary>
    Dim _controle As String
    Public Property Controle() As String
        Get
            Controle = _controle
        End Get
        Set(ByVal value As String)
            _controle = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Product reference for det_compra.produto, entregas.produto and det_Recibo.codigo; kept as
    ''' given, not uppercased.
    ''' </summary>
    Dim _CodPro As String
    Public Property CodPro() As String
        Get
            CodPro = _CodPro
        End Get
        Set(ByVal value As String)
            _CodPro = value
        End Set
    End Property

    ''' <summary>
    ''' Due or delivery date text. It is written to dataentrega, entrega or atualizacao, and
    ''' ListaItemEntrega uses it as its date filter, so it must be set before that call.
    ''' </summary>
    Dim _DataEnt As String
    Public Property DataEnt() As String
        Get
            DataEnt = _DataEnt
        End Get
        Set(ByVal value As String)
            _DataEnt = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' _DataIni and _DataFin bound the inclusive date range in LstCompra and LstEntRec, and
    ''' ListaGraCompra uses _DataIni alone as a lower bound. Both are compared as quoted literals,
    ''' so they must be in a format the database reads as a date.
    ''' </summary>
    Dim _DataIni As String
    Public Property DataIni() As String
        Get
            DataIni = _DataIni
        End Get
        Set(ByVal value As String)
            _DataIni = value
        End Set
    End Property

    Dim _DataFin As String
    Public Property DataFin() As String
        Get
            DataFin = _DataFin
        End Get
        Set(ByVal value As String)
            _DataFin = value
        End Set
    End Property

    ''' <summary>
    ''' _Data is the order date for the inserts and updates, and the lower bound in PRefCompra,
    ''' LstCompraDet and the TotalPedido functions. ProrPgtoCompra, ProrEntregaCompra and
    ''' ProrEntregaProduto instead read it as a number of days to add, so it must be reset when
    ''' switching between those uses.
    ''' </summary>
    Dim _Data As String
    Public Property Data() As String
        Get
            Data = _Data
        End Get
        Set(ByVal value As String)
            _Data = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Upper bound paired with _Data in LstCompraDet.
    ''' </summary>
    Dim _Data2 As String
    Public Property Data2() As String
        Get
            Data2 = _Data2
        End Get
        Set(ByVal value As String)
            _Data2 = value.ToUpper
        End Set
    End Property

    Dim _Data3 As String
    Public Property Data3() As String
        Get
            Data3 = _Data3
        End Get
        Set(ByVal value As String)
            _Data3 = value.ToUpper
        End Set
    End Property

    Dim _Data4 As String
    Public Property Data4() As String
        Get
            Data4 = _Data4
        End Get
        Set(ByVal value As String)
            _Data4 = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' _Data5 and _Data6 bound the sales range of the Vendas column in LstCompra; _Data7 and _Data8
    ''' bound the range of its Venda_MesAnt column.
    ''' </summary>
    Dim _Data5 As String
    Public Property Data5() As String
        Get
            Data5 = _Data5
        End Get
        Set(ByVal value As String)
            _Data5 = value.ToUpper
        End Set
    End Property

    Dim _Data6 As String
    Public Property Data6() As String
        Get
            Data6 = _Data6
        End Get
        Set(ByVal value As String)
            _Data6 = value.ToUpper
        End Set
    End Property

    Dim _Data7 As String
    Public Property Data7() As String
        Get
            Data7 = _Data7
        End Get
        Set(ByVal value As String)
            _Data7 = value.ToUpper
        End Set
    End Property

    Dim _Data8 As String
    Public Property Data8() As String
        Get
            Data8 = _Data8
        End Get
        Set(ByVal value As String)
            _Data8 = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' _DataCred goes to Recibo.datapgto in GravarRecibo; _ValorCred goes to det_Recibo.credito in
    ''' GravarItemR.
    ''' </summary>
    Dim _DataCred As String
    Public Property DataCred() As String
        Get
            DataCred = _DataCred
        End Get
        Set(ByVal value As String)
            _DataCred = value
        End Set
    End Property

    Dim _ValorCred As String
    Public Property ValorCred() As String
        Get
            valorcred = _ValorCred
        End Get
        Set(ByVal value As String)
            _ValorCred = value
        End Set
    End Property

    Dim _ValorOrig As String
    Public Property ValorOrig() As String
        Get
            Valororig = _ValorOrig
        End Get
        Set(ByVal value As String)
            _ValorOrig = value
        End Set
    End Property

    ''' <summary>
    ''' Generic amount, used as Compra.valor, ResCompra.valorpedido, Recibo.valor and
    ''' det_Recibo.debito. AtuaRecibo inserts it without quotes, so there it must be numeric text
    ''' with a dot as the decimal separator.
    ''' </summary>
    Dim _valor As String
    Public Property valor() As String
        Get
            valor = _valor
        End Get
        Set(ByVal value As String)
            _valor = value
        End Set
    End Property

    Dim _ICM As String
    Public Property ICM() As String
        Get
            ICM = _ICM
        End Get
        Set(ByVal value As String)
            _ICM = value
        End Set
    End Property

    Dim _IPI As String
    Public Property Ipi() As String
        Get
            Ipi = _IPI
        End Get
        Set(ByVal value As String)
            _IPI = value
        End Set
    End Property

    Dim _ISS As String
    Public Property Iss() As String
        Get
            Iss = _ISS
        End Get
        Set(ByVal value As String)
            _ISS = value
        End Set
    End Property

    Dim _ValorSaida As String
    Public Property valorSaida() As String
        Get
            valorSaida = _ValorSaida
        End Get
        Set(ByVal value As String)
            _ValorSaida = value
        End Set
    End Property

    ''' <summary>
    ''' Unit price for det_compra.valor in GravarItem and AltDadosPedido.
    ''' </summary>
    Dim _ValorUnit As String
    Public Property ValorUni() As String
        Get
            ValorUni = _ValorUnit
        End Get
        Set(ByVal value As String)
            _ValorUnit = value
        End Set
    End Property

    ''' <summary>
    ''' Line quantity for det_compra.qtd, det_Recibo.qtd and entregas.qtd; _qtd_entr is the
    ''' already-delivered quantity, written to det_compra.qtdent.
    ''' </summary>
    Dim _qtd_prod As String
    Public Property qtd_prod() As String
        Get
            qtd_prod = _qtd_prod
        End Get
        Set(ByVal value As String)
            _qtd_prod = value
        End Set
    End Property

    Dim _qtd_entr As String
    Public Property qtd_entr() As String
        Get
            qtd_entr = _qtd_entr
        End Get
        Set(ByVal value As String)
            _qtd_entr = value
        End Set
    End Property

    ''' <summary>
    ''' Free text. GravarCompra, GravarItem and Alterar double its single quotes so it stays a
    ''' single SQL string literal; the other methods that write it insert it as given. The methods
    ''' that call Replace on it throw NullReferenceException if it was never set.
    ''' </summary>
    Dim _Observacao As String
    Public Property Observacao() As String
        Get
            Observacao = _Observacao
        End Get
        Set(ByVal value As String)
            _Observacao = value
        End Set
    End Property

    Dim _Telefone As String
    Public Property Telefone() As String
        Get
            Telefone = _Telefone
        End Get
        Set(ByVal value As String)
            _Telefone = value
        End Set
    End Property

    Dim _Representante As String
    Public Property Representante() As String
        Get
            Representante = _Representante
        End Get
        Set(ByVal value As String)
            _Representante = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' _DescontoP and _DescontoV are written to the percentage and value discount columns.
    ''' ListaItens and TotalPedido subtract descontov from the unit price before multiplying by
    ''' quantity, so in det_compra it acts as a per-unit amount.
    ''' </summary>
    Dim _DescontoP As String
    Public Property DescontoP() As String
        Get
            DescontoP = _DescontoP
        End Get
        Set(ByVal value As String)
            _DescontoP = value
        End Set
    End Property

    Dim _DescontoV As String
    Public Property DescontoV() As String
        Get
            DescontoV = _DescontoV
        End Get
        Set(ByVal value As String)
            _DescontoV = value
        End Set
    End Property

    ''' <summary>
    ''' Row sequence number for det_compra, entregas (through seqped), ResCompra and det_Recibo
    ''' rows. EsperaItem and ConfiEntre insert it unquoted, so there it must be numeric text.
    ''' </summary>
    Dim _Sequencia As String
    Public Property Sequencia() As String
        Get
            Sequencia = _Sequencia
        End Get
        Set(ByVal value As String)
            _Sequencia = value
        End Set
    End Property

    ''' <summary>
    ''' User name written to Recibo.usufin by GravarRecibo and AtuaRecibo, and to Recibo.usurev by
    ''' RevisaPedido.
    ''' </summary>
    Dim _Usuario As String
    Public Property Usuario() As String
        Get
            Usuario = _Usuario
        End Get
        Set(ByVal value As String)
            _Usuario = value
        End Set
    End Property

    Dim _Descricao As String
    Public Property Descricao() As String
        Get
            Descricao = _Descricao
        End Get
        Set(ByVal value As String)
            _Descricao = value.ToUpper()
        End Set
    End Property

    Dim _TipoPedido As String
    Public Property TipoPedido() As String
        Get
            TipoPedido = _TipoPedido
        End Get
        Set(ByVal value As String)
            _TipoPedido = value.ToUpper()
        End Set
    End Property

    Dim _TpLan As String
    Public Property TpLan() As String
        Get
            TpLan = _TpLan
        End Get
        Set(ByVal value As String)
            _TpLan = value.ToUpper()
        End Set
    End Property

    ''' <summary>
    ''' Only LstCompra reads this: the value 'G' selects its wider family filter. Because the setter
    ''' uppercases, 'g' behaves the same.
    ''' </summary>
    Dim _Lanc As String
    Public Property Lanc() As String
        Get
            Lanc = _Lanc
        End Get
        Set(ByVal value As String)
            _Lanc = value.ToUpper()
        End Set
    End Property

    Dim _Codigo As String
    Public Property Codigo() As String
        Get
            Codigo = _Codigo
        End Get
        Set(ByVal value As String)
            _Codigo = value
        End Set
    End Property

    ''' <summary>
    ''' Written to ResCompra.mes by Gravar and inserted unquoted as the month number in TotalPedMes,
    ''' where it must be plain digits.
    ''' </summary>
    Dim _Mes As String
    Public Property Mes() As String
        Get
            Mes = _Mes
        End Get
        Set(ByVal value As String)
            _Mes = value.ToUpper()
        End Set
    End Property

    ''' <summary>
    ''' Family code for ResCompra.cod_fam; TotalPedMes inserts it unquoted.
    ''' </summary>
    Dim _Cod_Fam As String
    Public Property Cod_Fam() As String
        Get
            Cod_Fam = _Cod_Fam
        End Get
        Set(ByVal value As String)
            _Cod_Fam = value
        End Set
    End Property

    Dim _Qtd As String
    Public Property Qtd() As String
        Get
            Qtd = _Qtd
        End Get
        Set(ByVal value As String)
            _Qtd = value
        End Set
    End Property

    ''' <summary>
    ''' Qtd01 to Qtd10 fill the ten det_compra slots dis01 to dis10 in GravarItem; ListaItens and
    ''' ListaGraCompra read those slots back.
    ''' </summary>
    Dim _Qtd01 As String
    Public Property Qtd01() As String
        Get
            Qtd01 = _Qtd01
        End Get
        Set(ByVal value As String)
            _Qtd01 = value
        End Set
    End Property

    Dim _Qtd02 As String
    Public Property Qtd02() As String
        Get
            Qtd02 = _Qtd02
        End Get
        Set(ByVal value As String)
            _Qtd02 = value
        End Set
    End Property

    Dim _Qtd03 As String
    Public Property Qtd03() As String
        Get
            Qtd03 = _Qtd03
        End Get
        Set(ByVal value As String)
            _Qtd03 = value
        End Set
    End Property

    Dim _Qtd04 As String
    Public Property Qtd04() As String
        Get
            Qtd04 = _Qtd04
        End Get
        Set(ByVal value As String)
            _Qtd04 = value
        End Set
    End Property

    Dim _Qtd05 As String
    Public Property Qtd05() As String
        Get
            Qtd05 = _Qtd05
        End Get
        Set(ByVal value As String)
            _Qtd05 = value
        End Set
    End Property

    Dim _Qtd06 As String
    Public Property Qtd06() As String
        Get
            Qtd06 = _Qtd06
        End Get
        Set(ByVal value As String)
            _Qtd06 = value
        End Set
    End Property

    Dim _Qtd07 As String
    Public Property Qtd07() As String
        Get
            Qtd07 = _Qtd07
        End Get
        Set(ByVal value As String)
            _Qtd07 = value
        End Set
    End Property

    Dim _Qtd08 As String
    Public Property Qtd08() As String
        Get
            Qtd08 = _Qtd08
        End Get
        Set(ByVal value As String)
            _Qtd08 = value
        End Set
    End Property

    Dim _Qtd09 As String
    Public Property Qtd09() As String
        Get
            Qtd09 = _Qtd09
        End Get
        Set(ByVal value As String)
            _Qtd09 = value
        End Set
    End Property

    Dim _Qtd10 As String
    Public Property Qtd10() As String
        Get
            Qtd10 = _Qtd10
        End Get
        Set(ByVal value As String)
            _Qtd10 = value
        End Set
    End Property

    Dim _Vencimento As String
    Public Property Vencimento() As String
        Get
            Vencimento = _Vencimento
        End Get
        Set(ByVal value As String)
            _Vencimento = value.ToUpper
        End Set
    End Property

    Dim _Custo As String
    Public Property Custo() As String
        Get
            Custo = _Custo
        End Get
        Set(ByVal value As String)
            _Custo = value
        End Set
    End Property

    ''' <summary>
    ''' Appended verbatim after the year test in Lista, so it must be empty or a complete SQL
    ''' fragment that starts with a space and a connector such as and. The setter uppercases the
    ''' whole fragment, including any literals inside it.
    ''' </summary>
    Dim _Pesq As String
    Public Property Pesq() As String
        Get
            Pesq = _Pesq
        End Get
        Set(ByVal value As String)
            _Pesq = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Family value written to det_compra.familia by GravarItem, uppercased.
    ''' </summary>
    Dim _Fami As String
    Public Property Fami() As String
        Get
            Fami = _Fami
        End Get
        Set(ByVal value As String)
            _Fami = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Year inserted unquoted in ListaMapFor, ListaMapFam and TotalPedMes, so it must be plain
    ''' digits before those calls.
    ''' </summary>
    Dim _Ano As String
    Public Property Ano() As String
        Get
            Ano = _Ano
        End Get
        Set(ByVal value As String)
            _Ano = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' _FilFor, _FilFam and _FilMes are appended in that order to the WHERE clause of
    ''' ListaAcuCompra. Each follows the same rule as _Pesq: it is either empty or a fragment that
    ''' begins with a connector, and it is uppercased by its setter.
    ''' </summary>
    Dim _FilMes As String
    Public Property FilMes() As String
        Get
            FilMes = _FilMes
        End Get
        Set(ByVal value As String)
            _FilMes = value.ToUpper
        End Set
    End Property

    Dim _FilFor As String
    Public Property FilFor() As String
        Get
            FilFor = _FilFor
        End Get
        Set(ByVal value As String)
            _FilFor = value.ToUpper
        End Set
    End Property

    Dim _FilFam As String
    Public Property FilFam() As String
        Get
            FilFam = _FilFam
        End Get
        Set(ByVal value As String)
            _FilFam = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Colour written to det_compra.cor by GravarItem.
    ''' </summary>
    Dim _NomeCor As String
    Public Property NomeCor() As String
        Get
            NomeCor = _NomeCor
        End Get
        Set(ByVal value As String)
            _NomeCor = value.ToUpper()
        End Set
    End Property

    ''' <summary>
    ''' Supplier code as an Integer. It is joined into the SQL with &amp;, which turns it into
    ''' decimal text (42 becomes '42'), and an unset value is written as '0'.
    ''' </summary>
    Dim _Cod_For As Integer
    Public Property cod_for() As Integer
        Get
            cod_for = _Cod_For
        End Get
        Set(ByVal value As Integer)
            _Cod_For = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as an Integer but exposed as a String. The setter converts the text, so a non-numeric
    ''' value throws InvalidCastException, and the getter returns the number as text: setting '007'
    ''' reads back as '7'.
    ''' </summary>
    Dim _Cod_Usu As Integer
    Public Property Cod_Usu() As String
        Get
            Cod_Usu = _Cod_Usu
        End Get
        Set(ByVal value As String)
            _Cod_Usu = value
        End Set
    End Property

    ''' <summary>
    ''' LIKE pattern that every month subquery of LstCompra1 to LstCompra4 applies to
    ''' entregas.estatus. '%' matches any status; an unset value becomes an empty pattern. It is
    ''' uppercased like the other filters.
    ''' </summary>
    Dim _FilEnt As String
    Public Property FilEnt() As String
        Get
            FilEnt = _FilEnt
        End Get
        Set(ByVal value As String)
            _FilEnt = value.ToUpper()
        End Set
    End Property

#Region "Lista itens da compra"
    ''' <summary>
    ''' Lists the lines of one order: each det_compra row with its product description, quantity,
    ''' unit value, quantity × value as Total, and delivery date. The description comes from a
    ''' correlated subquery on Produtos.Referencia, and isnull returns 'Produto não localizado' when
    ''' no product matches.
    ''' </summary>
    Public Function LstItemComprado(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" select Det_Compra.produto as Ref, isnull((select produtos.descricao from Produtos where Produtos.Referencia = Det_Compra.produto group by Produtos.descricao ),'Produto não localizado') as Produto, Det_Compra.qtd , Det_Compra.valor , (Det_Compra.qtd * Det_Compra.valor ) as Total, Det_Compra.entrega")
        COMANDOSQL.Append(" from Det_Compra ")
        ' Trim removes surrounding spaces and Replace doubles any single quote, so an order number
        ' such as AB'1 becomes the literal 'AB''1'.
        COMANDOSQL.Append(" where Det_Compra.numPedido = '" + Trim(strDescricao).Replace("'", "''") + "'")

        oConBanco = New ClConBanco
        ' Each method creates its own ClConBanco, so no connection object is shared between calls.
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function
    ''' <summary>
    ''' Builds a supplier-by-month pivot of delivered quantities for one year. There is one row per
    ''' supplier, ordered by trade name, and twelve correlated subqueries, Janeiro to Dezembro. Each
    ''' subquery sums entregas.qtd for that supplier's orders in status 'P' whose Compra.dataentrega
    ''' falls in its month. isnull turns a month with no deliveries into 0, and Total is the
    ''' constant 0.
    ''' </summary>
    Public Function LstCompra1(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        ' strDescricao goes unquoted into YEAR(...) = , so it must be the year as digits, and
        ' _FilEnt must be set first. The month comes from the order's delivery date, not from the
        ' entregas row, so a delivery counts in the month the order was due.
        COMANDOSQL.Append(" select fornecedor.nomefantasia as nome, (select isnull(SUM(entregas.qtd),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 1 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Janeiro, (select isnull(SUM(entregas.qtd),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 2 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Fevereiro, (select isnull(SUM(entregas.qtd),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 3 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Marco, (select isnull(SUM(entregas.qtd),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 4 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Abril, (select isnull(SUM(entregas.qtd),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 5 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Maio, (select isnull(SUM(entregas.qtd),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 6 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Junho, (select isnull(SUM(entregas.qtd),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 7 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Julho, (select isnull(SUM(entregas.qtd),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 8 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Agosto, (select isnull(SUM(entregas.qtd),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 9 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Setembro, (select isnull(SUM(entregas.qtd),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 10 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Outubro, (select isnull(SUM(entregas.qtd),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 11 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Novembro, (select isnull(SUM(entregas.qtd),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 12 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Dezembro, 0 as Total")
        COMANDOSQL.Append(" FROM fornecedor ")
        COMANDOSQL.Append(" order by nomefantasia")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function
    ''' <summary>
    ''' Same supplier-by-month pivot as LstCompra1, but each cell sums entregas.qtd ×
    ''' det_compra.valor, giving a value instead of a count. For example, one March delivery of 10
    ''' units on a line priced 5.50 adds 55 to Marco.
    ''' </summary>
    Public Function LstCompra2(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        ' Apart from the summed expression, the filters, the year rule and the _FilEnt pattern
        ' match LstCompra1. A change to one month's conditions has to be repeated in all twelve
        ' subqueries of both methods to keep them consistent.
        COMANDOSQL.Append(" select fornecedor.nomefantasia as nome, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 1 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Janeiro, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 2 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Fevereiro, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 3 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Marco, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 4 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Abril, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 5 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Maio, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 6 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Junho, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 7 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Julho, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 8 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Agosto, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 9 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Setembro, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 10 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Outubro, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 11 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Novembro, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas,compra, det_compra where compra.cod_for = Fornecedor.cod_for and  entregas.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 12 and YEAR(compra.dataentrega) = " + strDescricao + " and entregas.seqped = det_compra.sequencia and Compra.estatus = 'P' and entregas.estatus like '" + _FilEnt + "') as Dezembro, 0 as Total")
        COMANDOSQL.Append(" FROM fornecedor ")
        COMANDOSQL.Append(" order by nomefantasia")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function


    ''' <summary>
    ''' Family-by-month pivot of delivered quantities. There is one row per Familias entry, ordered
    ''' by description, and each month column sums entregas.qtd for det_compra lines whose familia
    ''' equals the family code. Only orders in status 'P' whose delivery date falls in that month of
    ''' the year given in strDescricao are counted.
    ''' </summary>
    Public Function LstCompra3(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        ' Here the line is tied to its order through det_compra.numPedido = Compra.numPedido, and
        ' entregas reaches the line only through seqped = sequencia. The year and _FilEnt follow
        ' the same rules as in LstCompra1.
        COMANDOSQL.Append("  select familias.descricao as nome, (select isnull(SUM(entregas.qtd),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 1 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Janeiro, (select isnull(SUM(entregas.qtd),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 2 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Fevereiro, (select isnull(SUM(entregas.qtd),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 3 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Marco, (select isnull(SUM(entregas.qtd),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 4 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Abril, (select isnull(SUM(entregas.qtd),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 5 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Maio, (select isnull(SUM(entregas.qtd),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 6 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Junho, (select isnull(SUM(entregas.qtd),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 7 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Julho, (select isnull(SUM(entregas.qtd),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 8 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Agosto, (select isnull(SUM(entregas.qtd),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 9 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Setembro, (select isnull(SUM(entregas.qtd),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 10 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Outubro, (select isnull(SUM(entregas.qtd),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 11 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Novembro, (select isnull(SUM(entregas.qtd),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 12 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Dezembro, 0 as Total")
        COMANDOSQL.Append(" from Familias ")
        COMANDOSQL.Append(" order by descricao")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function
    ''' <summary>
    ''' Family-by-month pivot of delivered value, the monetary counterpart of LstCompra3. Each cell
    ''' is the sum of entregas.qtd × det_compra.valor; for example, 4 units at 12 each in a January
    ''' order add 48 to Janeiro.
    ''' </summary>
    Public Function LstCompra4(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" select familias.descricao as nome, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 1 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Janeiro, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 2 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Fevereiro, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 3 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Marco, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 4 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Abril, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 5 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Maio, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 6 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Junho, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 7 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Julho, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 8 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Agosto, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 9 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Setembro, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 10 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Outubro, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 11 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Novembro, (select isnull(SUM(entregas.qtd * det_compra.valor),0) from entregas, det_Compra,compra where det_compra.familia = Familias.codigo and  det_compra.numPedido =  Compra.numPedido  and month(Compra.dataentrega) = 12 and YEAR(compra.dataentrega) = " + strDescricao + " and Compra.estatus = 'P' and entregas.seqped = det_compra.sequencia and entregas.estatus like '" + _FilEnt + "') as Dezembro, 0 as Total")
        COMANDOSQL.Append(" from Familias ")
        COMANDOSQL.Append(" order by descricao")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

#End Region

#Region "Lista Compra"
    ''' <summary>
    ''' Summarises ResCompra rows for one year. Rows are grouped by status, supplier name, family
    ''' description, due date and the two codes, with summed quantity and summed valorpedido.
    ''' </summary>
    Public Function ListaAcuCompra(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" SELECT rescompra.estatus as St, fornecedor.razao as Fornecedor, familias.descricao as Familia, sum(rescompra.qtd) as qtd, sum(valorpedido) as Valor, rescompra.vencimento, rescompra.cod_for as Fornec, rescompra.cod_fam as Fam")
        COMANDOSQL.Append(" FROM fornecedor, familias, rescompra ")
        ' _FilFor, _FilFam and _FilMes follow '@ano ' directly, so each must be empty or start
        ' with a connector. ResCompra joins familias on sequencia, not on codigo.
        COMANDOSQL.Append(" WHERE year(rescompra.data) = @ano " + _FilFor + _FilFam + _FilMes + " and rescompra.cod_for = fornecedor.cod_for  and rescompra.cod_fam = familias.sequencia group by rescompra.estatus, fornecedor.razao, familias.descricao, rescompra.vencimento, rescompra.cod_for, rescompra.cod_fam")

        oConBanco = New ClConBanco
        ' Only the year travels as a SqlParameter, trimmed before it is bound; the filter
        ' fragments are part of the SQL text.
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString, New SqlClient.SqlParameter("@ano", Trim(strDescricao)))

    End Function
    ''' <summary>
    ''' Lists one supplier's orders whose controle is still a single space, newest order number
    ''' first. ConfCompra sets controle to '*', which takes an order off this list.
    ''' </summary>
    Public Function ListaCompras(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" SELECT  compra.numpedido as Pedido, compra.data as Data, compra.Representante, compra.valor")
        COMANDOSQL.Append(" FROM compra, fornecedor ")
        COMANDOSQL.Append(" WHERE compra.controle = ' ' and compra.cod_for = fornecedor.cod_for and  compra.cod_for = '" + strDescricao + "' order by Pedido desc")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' Detailed ResCompra listing for one year, with supplier, family and payment method names,
    ''' ordered by status and then by order number descending. The inner joins drop any row whose
    ''' supplier, family or payment method has no match.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" SELECT  rescompra.estatus as St, fornecedor.razao as Fornecedor, Familias.descricao as Familia, rescompra.mes, rescompra.pedido,  rescompra.qtd, formapgto.forma, rescompra.custo, rescompra.valorpedido, rescompra.vencimento, rescompra.data as Data,  rescompra.sequencia as seq, rescompra.cod_fam, rescompra.cod_for")
        COMANDOSQL.Append(" FROM rescompra, fornecedor, formapgto, familias ")
        ' _Pesq is inserted after the year test; leaving it empty lists the whole year.
        COMANDOSQL.Append(" WHERE year(rescompra.data) = @ano " + _Pesq + " and rescompra.cod_for = fornecedor.cod_for and rescompra.cod_fam = familias.sequencia and rescompra.formapgto = formapgto.codigo order by st,Pedido desc")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString, New SqlClient.SqlParameter("@ano", Trim(strDescricao)))

    End Function

    ''' <summary>
    ''' Lists all ResCompra rows of one supplier, newest order first, with no date limit;
    ''' strDescricao is the trimmed supplier code. As in Lista, rows without a matching family or
    ''' payment method are excluded.
    ''' </summary>
    Public Function Lista2(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" SELECT  rescompra.estatus as St,  Familias.descricao as Familia, rescompra.pedido, rescompra.qtd, rescompra.custo, rescompra.valorpedido as Valor, rescompra.sequencia as seq, formapgto.forma")
        COMANDOSQL.Append(" FROM rescompra, fornecedor, formapgto, familias ")
        COMANDOSQL.Append(" WHERE rescompra.cod_for = '" + Trim(strDescricao) + "' and rescompra.cod_for = fornecedor.cod_for and rescompra.cod_fam = familias.sequencia and rescompra.formapgto = formapgto.codigo order by rescompra.Pedido desc")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' Finds every order line for one product reference placed on or after _Data, with line status,
    ''' colour and supplier trade name. Produto is a subquery on Produtos grouped by description: it
    ''' is NULL when the reference has no product, and SQL Server raises an error if the reference
    ''' carries two different descriptions.
    ''' </summary>
    Public Function PRefCompra(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" select Compra.numPedido as Pedido,Compra.Data, Det_Compra.estatus, Det_Compra.cor, Det_Compra.produto as Referencia, (select descricao from Produtos where Produtos .Referencia = '" + Trim(strDescricao) + "' group by descricao) as Produto, Det_Compra.qtd, det_compra.valor as Custo, Fornecedor.nomefantasia as Fornecedor")
        COMANDOSQL.Append(" from Compra, Det_Compra, fornecedor ")
        COMANDOSQL.Append(" where Det_Compra.numPedido = Compra.numPedido and Compra.cod_for = Fornecedor.cod_For and Det_Compra.produto = '" + Trim(strDescricao) + "' and compra.data >= '" + Trim(_Data) + "'")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' Lists every line of the orders whose Compra.nota equals the trimmed argument, with the unit
    ''' value as Custo and the supplier trade name.
    ''' </summary>
    Public Function PCinCompra(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" select Compra.numPedido as Pedido,Compra.Data, Det_Compra.estatus, Det_Compra.cor, Det_Compra.produto as Referencia, (select descricao from Produtos where Produtos .Referencia = '" + Trim(strDescricao) + "' group by descricao) as Produto, Det_Compra.qtd, det_compra.valor as Custo, Fornecedor.nomefantasia as Fornecedor")
        COMANDOSQL.Append(" from Compra, Det_Compra, fornecedor ")
        COMANDOSQL.Append(" where Det_Compra.numPedido = Compra.numPedido and Compra.cod_for = Fornecedor.cod_For and Compra.nota = '" + Trim(strDescricao) + "'")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' Lists the orders that have lines due on the given date. An order qualifies when controle is
    ''' a single space, status is 'P', cond_ped is 'E', disponivel is 'D', and at least one line on
    ''' that date has qtdent below qtd. Grouping by order number gives one row per order even when
    ''' several lines are pending; rows are ordered by tipopedido descending.
    ''' </summary>
    Public Function ListaEntrega(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" SELECT  det_compra.numpedido as Pedido, fornecedor.nome as Fornecedor, fornecedor.enderecoent as Endereco, compra.tipopedido")
        COMANDOSQL.Append(" FROM compra, fornecedor, det_compra ")
        COMANDOSQL.Append(" WHERE compra.controle = ' ' and compra.estatus = 'P'  and det_compra.numpedido = compra.numpedido and compra.cod_for = fornecedor.cod_for and det_compra.entrega = '" + strDescricao + "' and det_compra.qtdent < det_compra.qtd  and compra.cond_ped = 'E' and compra.disponivel = 'D' group by det_compra.numpedido, fornecedor.nome, fornecedor.enderecoent, compra.tipopedido order by compra.tipopedido desc")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' Returns the lines of one order with their ten dis slots and family. Total is qtd × (valor −
    ''' descontov): 4 units at 10.00 with a 1.50 discount give 34.00. TotalPedido sums the same
    ''' formula over the whole order.
    ''' </summary>
    Public Function ListaItens(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" SELECT  det_compra.sequencia as Seq, det_compra.produto as Referencia, det_compra.observacao as Descricao, det_compra.cor as Cor, det_compra.qtd, det_compra.valor as Valor, det_compra.descontov as Desconto, ((det_compra.qtd * (det_compra.valor - det_compra.descontov))) as Total, det_compra.qtdent as Entregue, det_compra.estatus as Sit, det_compra.dis01, det_compra.dis02, det_compra.dis03, det_compra.dis04, det_compra.dis05, det_compra.dis06, det_compra.dis07, det_compra.dis08, det_compra.dis09, det_compra.dis10, det_compra.familia as Grup")
        COMANDOSQL.Append(" FROM det_compra")
        COMANDOSQL.Append(" WHERE numpedido = '" + Trim(strDescricao) + "'")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' Lists the lines of one receipt. Total is qtd × (credito + debito), for example 2 × (30 + 5)
    ''' = 70; GravarItemR writes _ValorCred as credito and _valor as debito. Grouping is by every
    ''' other selected column, so two lines identical in all of them come back as one row with their
    ''' totals added.
    ''' </summary>
    Public Function LstItensRec(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" SELECT  det_recibo.sequencia as Seq, Det_Recibo.codigo as Referencia, Det_Recibo.Descricao , det_recibo.Qtd, det_recibo.Credito as Custo, sum(Det_Recibo.qtd * (Det_Recibo.Credito + Det_Recibo .Debito ))  as Total, det_recibo.Documento ")
        COMANDOSQL.Append(" FROM det_Recibo")
        COMANDOSQL.Append(" WHERE NumRec = '" + Trim(strDescricao) + "'  group by Det_Recibo .sequencia , Det_Recibo.codigo, Det_Recibo.Descricao , det_recibo.Qtd, det_recibo.Credito , det_recibo.documento")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' Lists receipts whose controle equals the argument, with single quotes doubled. The supplier
    ''' is matched through Fornecedor.COD_AUX, so a receipt appears only if its cod_for holds that
    ''' code.
    ''' </summary>
    Public Function LstRecibo(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" select Recibo.NumRec as Recibo, Recibo.datapgto as Data, Fornecedor.nomefantasia as Fornec, Recibo.valor, recibo.controle as St")
        COMANDOSQL.Append(" from Recibo, Fornecedor")
        COMANDOSQL.Append(" where Recibo.controle = '" + strDescricao.Replace("'", "''") + "' and Recibo.cod_for = Fornecedor.COD_AUX ")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' Lists every receipt whose controle is not 'P' and whose value is not zero, with the
    ''' finishing and revising users, ordered by controle descending.
    ''' </summary>
    Public Function LstRecibo2(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" select Recibo.NumRec as Recibo, Recibo.datapgto as Data, Fornecedor.nomefantasia as Fornec, Recibo.valor, recibo.controle as St, Recibo.Observacao, recibo.usufin as Finalizado, Recibo.usurev as Revisado")
        COMANDOSQL.Append(" from Recibo, Fornecedor")
        COMANDOSQL.Append(" where Recibo.controle <> 'P' and Recibo.cod_for = Fornecedor.COD_AUX and recibo.valor <> 0 order by recibo.Controle desc")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' Lists an order's lines due on _DataEnt, with the quantity still owed in the column named #,
    ''' computed as qtd − qtdent: 12 ordered with 5 delivered shows 7. Lines are joined to produtos
    ''' by produtos.sequencia, so a line whose produto matches no sequencia is left out.
    ''' </summary>
    Public Function ListaItemEntrega(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" SELECT  det_compra.sequencia as Seq, produtos.descricao, det_compra.qtd, (det_compra.qtd - det_compra.qtdent) as #, det_compra.produto")
        COMANDOSQL.Append(" FROM det_compra, produtos ")
        COMANDOSQL.Append(" WHERE numpedido = '" + Trim(strDescricao) + "' and det_compra.produto = produtos.sequencia and det_compra.entrega = '" + _DataEnt + "'")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' Lists orders in status 'P' dated on or after the given date, with gross value, discount and
    ''' Total = valor − descontoval (500 − 25 = 475). Rows are ordered by date ascending, then by
    ''' order number descending within each date.
    ''' </summary>
    Public Function ListaCompra(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" SELECT  compra.numpedido as Pedido, compra.data, compra.dataentrega as Entrega, fornecedor.nomefantasia as nome, compra.telefone, compra.valor, compra.descontoval as Desconto, (compra.valor - compra.descontoval) as Total, compra.nota")
        COMANDOSQL.Append(" FROM compra, fornecedor ")
        COMANDOSQL.Append(" WHERE  compra.data >= '" + Trim(strDescricao) + "' and compra.cod_for = fornecedor.cod_for and compra.estatus = 'P' order by data,numpedido desc")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' Totals ResCompra per supplier trade name for the year in _Ano, excluding status 'E'. Pieces
    ''' is the sum of qtd and Valor is the sum of qtd × custo. _Ano goes in unquoted, so it must be
    ''' set to the year digits before the call.
    ''' </summary>
    Public Function ListaMapFor(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" select fornecedor.nomefantasia as Nome, sum(rescompra.qtd) as Pecas, sum(rescompra.qtd * rescompra.custo) as Valor")
        COMANDOSQL.Append(" FROM fornecedor, rescompra ")
        COMANDOSQL.Append(" WHERE  fornecedor.cod_for = rescompra.cod_for and rescompra.estatus <> 'E'  and year(rescompra.data) = " + _Ano + " group by nomefantasia")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' Same totals per family description, joining ResCompra.cod_fam to familias.sequencia.
    ''' Grouping is by description only, so two families that share a description are merged into
    ''' one row.
    ''' </summary>
    Public Function ListaMapFam(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" select familias.descricao as Familias, sum(rescompra.qtd) as Pecas, sum(rescompra.qtd * rescompra.custo) as Valor")
        COMANDOSQL.Append(" FROM familias, rescompra ")
        COMANDOSQL.Append(" WHERE   rescompra.cod_fam = familias.sequencia and rescompra.estatus <> 'E' and year(rescompra.data) = " + _Ano + " group by descricao")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' Builds a per-family purchasing report. For each family it returns current stock (Est_Atual),
    ''' goods received between _DataIni and _DataFin (Receb), open purchase quantity and value for
    ''' lines due in that range whose estatus is a single space (Compra, Valor), sales between
    ''' _Data5 and _Data6 (Vendas), sales between _Data7 and _Data8 (Venda_MesAnt), and an empty
    ''' Perc column. All eight date fields and _Lanc must be set before the call.
    ''' </summary>
    Public Function LstCompra(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        ' Stock and received quantities add the ten qtd slots of each row, and Receb counts only
        ' movements with entrega '/' whose origem equals destino. Vendas matches the first 8
        ' characters of a sale's barcode against produtos.codbarras and characters 11–12 against
        ' digcor, so for ABCDEFGHIJKL it compares ABCDEFGH and KL. Venda_MesAnt instead matches
        ' the first two characters against the family code and falls back to 1, not 0, when
        ' nothing matches.
        COMANDOSQL.Append(" select familias.codigo as Cod, familias.descricao, isnull((Select sum(prodloja.qtd01+prodloja.qtd02+prodloja.qtd03+prodloja.qtd04+prodloja.qtd05+prodloja.qtd06+prodloja.qtd07+prodloja.qtd08+prodloja.qtd09+prodloja.qtd10) from prodloja,produtos where prodloja.barras = produtos.codbarras and prodloja.cor = produtos.cor and produtos.grupo = familias.codigo ),0) as Est_Atual, isnull((Select sum(movimento.qtd01+movimento.qtd02+movimento.qtd03+movimento.qtd04+movimento.qtd05+movimento.qtd06+movimento.qtd07+movimento.qtd08+movimento.qtd09+movimento.qtd10) from movimento,produtos where movimento.codbarras = produtos.codbarras and movimento.cor = produtos.cor and produtos.grupo = familias.codigo  and movimento.data >= '" + _DataIni + "' and movimento.data <= '" + _DataFin + "' and entrega = '/' and (Movimento.origem = Movimento.destino)),0) as Receb, isnull((Select sum(det_compra.qtd) from det_compra where  det_compra.familia = familias.codigo  and det_compra.entrega >= '" + _DataIni + "' and det_compra.entrega <= '" + _DataFin + "' and estatus = ' '),0) as Compra, isnull((Select sum((det_compra.qtd)*Det_Compra.valor) from det_compra where  det_compra.familia = familias.codigo  and det_compra.entrega >= '" + _DataIni + "' and det_compra.entrega <= '" + _DataFin + "' and estatus = ' '),0) as Valor, isnull((Select sum(cadvenda.qtd) from cadvenda,produtos where left(cadvenda.codbarras,8) = produtos.codbarras and right(left(cadvenda.codbarras,12),2) = produtos.digcor and produtos.grupo = familias.codigo and cadvenda.data >= '" + _Data5 + "' and cadvenda.data <= '" + _Data6 + "'),0) as Vendas, (isnull((select SUM(qtd) from CadVenda where Data >= '" + _Data7 + "' and Data <= '" + _Data8 + "' and LEFT(codbarras,2) =  familias.codigo),1)) as Venda_MesAnt, '' as Perc")

        ' With 'G', a family is kept if its stock total is zero or more or its open purchases are
        ' zero or more. Families with no stock rows pass, because isnull gives 0.
        If _Lanc = "G" Then
            COMANDOSQL.Append(" from familias where (isnull((Select sum(prodloja.qtd01+prodloja.qtd02+prodloja.qtd03+prodloja.qtd04+prodloja.qtd05+prodloja.qtd06+prodloja.qtd07+prodloja.qtd08+prodloja.qtd09+prodloja.qtd10) from prodloja,produtos where prodloja.barras = produtos.codbarras and prodloja.cor = produtos.cor and produtos.grupo = familias.codigo ),0) >=0   or (Select sum(det_compra.qtd) from det_compra where det_compra.familia = familias.codigo  and det_compra.entrega >= '" + _DataIni + "' and det_compra.entrega <= '" + _DataFin + "' and estatus = ' ') >=0 )")
        Else
            ' Otherwise a family appears only if it has at least one matching open det_compra line
            ' in the range: with none, sum returns NULL, and NULL >= 0 is not true.
            COMANDOSQL.Append(" from familias where (Select sum(det_compra.qtd) from det_compra where det_compra.familia = familias.codigo  and det_compra.entrega >= '" + _DataIni + "' and det_compra.entrega <= '" + _DataFin + "' and estatus = ' ') >= 0")
        End If
        ' Every computed column is a subquery, so this GROUP BY only folds identical family rows
        ' into one and leaves the totals unchanged.
        COMANDOSQL.Append(" group by familias.codigo, familias.descricao, familias.codigo")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' Drill-down for one family: the open lines (estatus a single space) due between _Data and
    ''' _Data2 inclusive, with order, product, colour, quantity, price and supplier. It uses the
    ''' same line filters as the Compra and Valor columns of LstCompra, and also requires the line's
    ''' order and supplier to exist.
    ''' </summary>
    Public Function LstCompraDet(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" select det_compra.numpedido as Pedido, det_compra.Produto as Referencia, Det_Compra.observacao as Descricao, det_compra.Cor, det_compra.qtd, det_compra.valor, Fornecedor.razao as Fornecedor")
        COMANDOSQL.Append(" from Det_Compra, Fornecedor,compra")
        COMANDOSQL.Append(" where Det_Compra.numPedido = Compra.numPedido and Compra.cod_for = Fornecedor.cod_For and Det_Compra.familia = '" + strDescricao + "' and det_compra.entrega >= '" + _Data + "' and det_compra.entrega <= '" + _Data2 + "' and det_compra.estatus = ' '")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function


    ''' <summary>
    ''' Returns the ten dis slot quantities, renamed Qtd01 to Qtd10, for every line of one product
    ''' in orders with status 'P' whose delivery date is on or after _DataIni.
    ''' </summary>
    Public Function ListaGraCompra(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" select det_compra.numPedido as Pedido, Compra.dataentrega as Data, Det_Compra.cor, Det_Compra.Dis01 as Qtd01, Det_Compra.Dis02 as Qtd02, Det_Compra.Dis03 as Qtd03, Det_Compra.Dis04 as Qtd04, Det_Compra.Dis05 as Qtd05, Det_Compra.Dis06 as Qtd06, Det_Compra.Dis07 as Qtd07, Det_Compra.Dis08 as Qtd08, Det_Compra.Dis09 as Qtd09, Det_Compra.Dis10 as Qtd10")
        COMANDOSQL.Append(" from Det_Compra, Compra")
        COMANDOSQL.Append(" where Det_Compra.numPedido = Compra.numPedido  and Compra.estatus = 'P' and det_compra.produto = '" + Trim(strDescricao) + "' and compra.dataentrega >= '" + _DataIni + "'")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function

    ''' <summary>
    ''' For one supplier, lists the deliveries with entregas.estatus '/' that are still open
    ''' (obsstatus other than 'F'). Each row has the order's nota as Num_Aux and the delivered
    ''' quantity as Qtd_Ped. Qtd_Rec is the stock movements for the product reference between
    ''' _DataIni and _DataFin, counted like Receb in LstCompra. BaixaEntregas sets obsstatus to 'F',
    ''' which removes an order's deliveries from this list.
    ''' </summary>
    Public Function LstEntRec(ByRef strDescricao As String) As DataSet
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder
        COMANDOSQL.Append(" select entregas.numPedido as Pedido, (select compra.nota from compra where compra.numpedido = entregas.numpedido) as Num_Aux,entregas.produto as Referencia, entregas.qtd as Qtd_Ped, isnull((select SUM(movimento.qtd01+movimento.qtd02+movimento.qtd03+movimento.qtd04+movimento.qtd05+movimento.qtd06+movimento.qtd07+movimento.qtd08+movimento.qtd09+movimento.qtd10) as Total from Movimento,produtos where Movimento.Cor = Produtos.Cor and Movimento .codbarras = Produtos .codbarras and produtos.referencia = entregas.produto and Movimento.Data >= '" + _DataIni + "' and Movimento.Data <= '" + _DataFin + "' and Movimento.entrega = '/' and Movimento.origem = Movimento.destino ),0) as Qtd_Rec, Produtos.descricao, Produtos.custo, entregas.data as Entrega")
        COMANDOSQL.Append(" from entregas, Produtos, compra")
        ' The supplier code is unquoted, so it must be digits. Qtd_Rec covers every movement of
        ' the reference in the range, so two open deliveries of the same product show the same
        ' received total.
        COMANDOSQL.Append(" where entregas.produto = Produtos.Referencia and entregas.estatus  = '/' and entregas.obsstatus <> 'F' and compra.cod_for = " + Trim(strDescricao) + " and entregas.numpedido = Compra.numPedido group by entregas.numpedido, entregas.produto, Produtos.descricao , Produtos.custo, entregas.qtd, entregas.Data")

        oConBanco = New ClConBanco
        Return oConBanco.RetornaDataSet(COMANDOSQL.ToString)

    End Function
#End Region

#Region "Excluir"

    ''' <summary>
    ''' Deletes one ResCompra row by sequencia; the related order, its lines and its deliveries are
    ''' not touched.
    ''' </summary>
    Public Sub Excluir(ByVal Nome As String)
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" DELETE FROM ResCompra ")
        COMANDOSQL.Append(" WHERE sequencia = '" + Trim(Nome) + "'")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub

#End Region

#Region "Gravar rescompra"
    ''' <summary>
    ''' Inserts one order header from the fields. The column list and the value list are in the same
    ''' order, so a new column must be added at the same position in both. Every value, numbers
    ''' included, is sent as a quoted literal for the database to convert. The order number is not
    ''' supplied; UltimoRegistro returns order numbers in descending order.
    ''' </summary>
    Public Sub GravarCompra()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" INSERT INTO Compra ")
        COMANDOSQL.Append(" ( ")
        COMANDOSQL.Append(" data ")
        COMANDOSQL.Append(", dataentrega ")
        COMANDOSQL.Append(", cod_for ")
        COMANDOSQL.Append(", telefone ")
        COMANDOSQL.Append(", representante ")
        COMANDOSQL.Append(", cod_usu ")
        COMANDOSQL.Append(", valor ")
        COMANDOSQL.Append(", estatus ")
        COMANDOSQL.Append(", controle ")
        COMANDOSQL.Append(", cond_ped ")
        COMANDOSQL.Append(", tipopedido ")
        COMANDOSQL.Append(", descontoval ")
        COMANDOSQL.Append(", descontoper ")
        COMANDOSQL.Append(", observacao ")
        COMANDOSQL.Append(", disponivel ")
        COMANDOSQL.Append(", nota ")
        COMANDOSQL.Append(" ) ")
        COMANDOSQL.Append(" VALUES ( ")
        COMANDOSQL.Append(" '" + _Data + "' ")
        COMANDOSQL.Append(", '" + _DataEnt + "' ")
        ' _Cod_For and _Cod_Usu are Integers joined with &, which turns them into text; an unset
        ' one is written as '0'.
        COMANDOSQL.Append(", '" & _Cod_For & "'")
        COMANDOSQL.Append(", '" + _Telefone + "'")
        COMANDOSQL.Append(", '" + _Representante + "'")
        COMANDOSQL.Append(", '" & _Cod_Usu & "'")
        COMANDOSQL.Append(", '" + _valor + "' ")
        COMANDOSQL.Append(", '" + _estatus + "' ")
        COMANDOSQL.Append(", '" + _controle + "' ")
        COMANDOSQL.Append(", '" + _cond_ped + "' ")
        COMANDOSQL.Append(", '" + _TipoPedido + "' ")
        COMANDOSQL.Append(", '" + _DescontoV + "' ")
        COMANDOSQL.Append(", '" + _DescontoP + "' ")
        ' Doubling single quotes turns a remark such as it's into the literal 'it''s'. If
        ' _Observacao was never set, Replace throws NullReferenceException and nothing is
        ' inserted.
        COMANDOSQL.Append(", '" + _Observacao.Replace("'", "''") + "' ")
        COMANDOSQL.Append(", '" + _Disponivel + "' ")
        COMANDOSQL.Append(", '" + _Nota + "' ")
        COMANDOSQL.Append(" ); ")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub

    ''' <summary>
    ''' Inserts a receipt header, writing _DataCred as datapgto and _Usuario as usufin. LstRecibo
    ''' finds receipts by controle, and Ultimorecibo returns receipt numbers in descending order.
    ''' </summary>
    Public Sub GravarRecibo()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" INSERT INTO Recibo ")
        COMANDOSQL.Append(" ( ")
        COMANDOSQL.Append(" data ")
        COMANDOSQL.Append(", dataentrega ")
        COMANDOSQL.Append(", datapgto ")
        COMANDOSQL.Append(", cod_for ")
        COMANDOSQL.Append(", valor ")
        COMANDOSQL.Append(", estatus ")
        COMANDOSQL.Append(", controle ")
        COMANDOSQL.Append(", usufin ")
        COMANDOSQL.Append(" ) ")
        COMANDOSQL.Append(" VALUES ( ")
        COMANDOSQL.Append(" '" + _Data + "' ")
        COMANDOSQL.Append(", '" + _DataEnt + "' ")
        COMANDOSQL.Append(", '" + _DataCred + "' ")
        COMANDOSQL.Append(", '" & _Cod_For & "'")
        COMANDOSQL.Append(", '" + _valor + "' ")
        COMANDOSQL.Append(", '" + _estatus + "' ")
        COMANDOSQL.Append(", '" + _controle + "' ")
        COMANDOSQL.Append(", '" + _Usuario + "' ")
        COMANDOSQL.Append(" ); ")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub

    ''' <summary>
    ''' Inserts one ResCompra summary row: _NumPedido goes to pedido, _valor to valorpedido and
    ''' _FormaPgto to formapgto.
    ''' </summary>
    Public Sub Gravar()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" INSERT INTO ResCompra ")
        COMANDOSQL.Append(" ( ")
        COMANDOSQL.Append(" data ")
        COMANDOSQL.Append(", cod_for ")
        COMANDOSQL.Append(", cod_fam ")
        COMANDOSQL.Append(", mes ")
        COMANDOSQL.Append(", pedido ")
        COMANDOSQL.Append(", qtd ")
        COMANDOSQL.Append(", custo ")
        COMANDOSQL.Append(", valorpedido ")
        COMANDOSQL.Append(", formapgto ")
        COMANDOSQL.Append(", vencimento ")
        COMANDOSQL.Append(", estatus ")
        COMANDOSQL.Append(" ) ")
        COMANDOSQL.Append(" VALUES ( ")
        COMANDOSQL.Append(" '" + _Data + "'")
        COMANDOSQL.Append(", '" & _Cod_For & "'")
        COMANDOSQL.Append(", '" + _Cod_Fam + "'")
        COMANDOSQL.Append(", '" + _Mes + "'")
        COMANDOSQL.Append(", '" + _NumPedido + "'")
        COMANDOSQL.Append(", '" + _Qtd + "'")
        COMANDOSQL.Append(", '" + _Custo + "'")
        COMANDOSQL.Append(", '" + _valor + "'")
        COMANDOSQL.Append(", '" + _FormaPgto + "'")
        COMANDOSQL.Append(", '" + _Vencimento + "'")
        COMANDOSQL.Append(", '" + _estatus + "'")
        COMANDOSQL.Append(" ); ")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub

    ''' <summary>
    ''' Inserts one det_compra line for order _NumPedido. _qtd_prod is the total quantity, Qtd01 to
    ''' Qtd10 are the ten dis slots, _qtd_entr is the delivered quantity, _ValorUnit the price,
    ''' _DataEnt the due date, _NomeCor the colour and _Fami the family. ListaEntrega needs qtdent
    ''' below qtd, so a line inserted with _qtd_entr equal to or above _qtd_prod never shows as
    ''' pending there.
    ''' </summary>
    Public Sub GravarItem()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" INSERT INTO det_compra ")
        COMANDOSQL.Append(" ( ")
        COMANDOSQL.Append(" numpedido ")
        COMANDOSQL.Append(", produto ")
        COMANDOSQL.Append(", qtd ")
        COMANDOSQL.Append(", dis01 ")
        COMANDOSQL.Append(", dis02 ")
        COMANDOSQL.Append(", dis03 ")
        COMANDOSQL.Append(", dis04 ")
        COMANDOSQL.Append(", dis05 ")
        COMANDOSQL.Append(", dis06 ")
        COMANDOSQL.Append(", dis07 ")
        COMANDOSQL.Append(", dis08 ")
        COMANDOSQL.Append(", dis09 ")
        COMANDOSQL.Append(", dis10 ")
        COMANDOSQL.Append(", qtdent ")
        COMANDOSQL.Append(", estatus ")
        COMANDOSQL.Append(", valor ")
        COMANDOSQL.Append(", descontop ")
        COMANDOSQL.Append(", descontov ")
        COMANDOSQL.Append(", entrega ")
        COMANDOSQL.Append(", observacao ")
        COMANDOSQL.Append(", cor ")
        COMANDOSQL.Append(", familia ")
        COMANDOSQL.Append(" ) ")
        COMANDOSQL.Append(" VALUES ( ")
        COMANDOSQL.Append(" '" + _NumPedido + "'")
        COMANDOSQL.Append(", '" + _CodPro + "' ")
        COMANDOSQL.Append(", '" + _qtd_prod + "' ")
        COMANDOSQL.Append(", '" + _Qtd01 + "' ")
        COMANDOSQL.Append(", '" + _Qtd02 + "' ")
        COMANDOSQL.Append(", '" + _Qtd03 + "' ")
        COMANDOSQL.Append(", '" + _Qtd04 + "' ")
        COMANDOSQL.Append(", '" + _Qtd05 + "' ")
        COMANDOSQL.Append(", '" + _Qtd06 + "' ")
        COMANDOSQL.Append(", '" + _Qtd07 + "' ")
        COMANDOSQL.Append(", '" + _Qtd08 + "' ")
        COMANDOSQL.Append(", '" + _Qtd09 + "' ")
        COMANDOSQL.Append(", '" + _Qtd10 + "' ")
        COMANDOSQL.Append(", '" + _qtd_entr + "' ")
        COMANDOSQL.Append(", '" + _estatus + "' ")
        COMANDOSQL.Append(", '" + _ValorUnit + "' ")
        COMANDOSQL.Append(", '" + _DescontoP + "' ")
        COMANDOSQL.Append(", '" + _DescontoV + "' ")
        COMANDOSQL.Append(", '" + _DataEnt + "' ")
        COMANDOSQL.Append(", '" + _Observacao.Replace("'", "''") + "' ")
        COMANDOSQL.Append(", '" + _NomeCor + "' ")
        COMANDOSQL.Append(", '" + _Fami + "' ")
        COMANDOSQL.Append(" ); ")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub

    ''' <summary>
    ''' Inserts one receipt line under receipt number _NumPedido. _ValorCred becomes credito and
    ''' _valor becomes debito, which LstItensRec adds before multiplying by qtd. _DataEnt becomes
    ''' atualizacao, _CodPro codigo and _Nota documento; Observacao is inserted as given.
    ''' </summary>
    Public Sub GravarItemR()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" INSERT INTO det_Recibo ")
        COMANDOSQL.Append(" ( ")
        COMANDOSQL.Append(" NumRec ")
        COMANDOSQL.Append(", qtd ")
        COMANDOSQL.Append(", Descricao ")
        COMANDOSQL.Append(", credito ")
        COMANDOSQL.Append(", debito ")
        COMANDOSQL.Append(", observacao ")
        COMANDOSQL.Append(", atualizacao ")
        COMANDOSQL.Append(", codigo ")
        COMANDOSQL.Append(", documento ")
        COMANDOSQL.Append(" ) ")
        COMANDOSQL.Append(" VALUES ( ")
        COMANDOSQL.Append(" '" + _NumPedido + "'")
        COMANDOSQL.Append(", '" + _qtd_prod + "' ")
        COMANDOSQL.Append(", '" + _Descricao + "' ")
        COMANDOSQL.Append(", '" + _ValorCred + "' ")
        COMANDOSQL.Append(", '" + _valor + "' ")
        COMANDOSQL.Append(", '" + _Observacao + "' ")
        COMANDOSQL.Append(", '" + _DataEnt + "' ")
        COMANDOSQL.Append(", '" + _CodPro + "' ")
        COMANDOSQL.Append(", '" + _Nota + "' ")
        COMANDOSQL.Append(" ); ")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub

#End Region

#Region "Alterar"
    ''' <summary>
    ''' Rewrites the editable header columns of order _NumPedido. estatus, controle, cod_usu and the
    ''' two discounts are not touched here; TransfPedido, PedOrcamento, ConfCompra and DescPedido
    ''' change the status, control flag and discounts.
    ''' </summary>
    Public Sub Alterar()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" UPDATE Compra ")
        COMANDOSQL.Append(" SET ")
        COMANDOSQL.Append(" cod_for = '" & _Cod_For & "' ")
        COMANDOSQL.Append(", valor = '" + _valor + "' ")
        COMANDOSQL.Append(", dataentrega = '" + _DataEnt + "' ")
        COMANDOSQL.Append(", telefone = '" + _Telefone + "' ")
        COMANDOSQL.Append(", representante = '" + _Representante + "' ")
        COMANDOSQL.Append(", data = '" + _Data + "' ")
        COMANDOSQL.Append(", cond_ped = '" + _cond_ped + "' ")
        COMANDOSQL.Append(", tipopedido = '" + _TipoPedido + "' ")
        COMANDOSQL.Append(", observacao = '" + _Observacao.Replace("'", "''") + "' ")
        COMANDOSQL.Append(", disponivel = '" + _Disponivel + "' ")
        COMANDOSQL.Append(", nota = '" + _Nota + "' ")
        COMANDOSQL.Append(" WHERE ")
        COMANDOSQL.Append(" numpedido = '" + _NumPedido + "' ")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub

    ''' <summary>
    ''' Updates controle, value, finishing user and remark of receipt _NumPedido. Valor is inserted
    ''' without quotes, so _valor must be a numeric literal such as 150.75; with a comma, as in
    ''' 150,75, the SET list gets an extra item and the statement fails.
    ''' </summary>
    Public Sub AtuaRecibo()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" UPDATE Recibo ")
        COMANDOSQL.Append(" SET ")
        COMANDOSQL.Append(" controle = '" + _controle + "' ")
        COMANDOSQL.Append(", Valor = " + _valor)
        COMANDOSQL.Append(", usufin = '" + _Usuario + "' ")
        COMANDOSQL.Append(", observacao = '" + _Observacao + "' ")
        COMANDOSQL.Append(" WHERE ")
        COMANDOSQL.Append(" numrec = '" + _NumPedido + "' ")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub

    ''' <summary>
    ''' Writes only the two header discount columns of order _NumPedido; ListaCompra subtracts
    ''' descontoval from valor for its Total.
    ''' </summary>
    Public Sub DescPedido()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" UPDATE Compra ")
        COMANDOSQL.Append(" SET ")
        COMANDOSQL.Append(" descontoval = '" + _DescontoV + "' ")
        COMANDOSQL.Append(", descontoper = '" + _DescontoP + "' ")
        COMANDOSQL.Append(" WHERE ")
        COMANDOSQL.Append(" numpedido = '" + _NumPedido + "' ")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub

    ''' <summary>
    ''' Moves the due date of one line, identified by both order number and sequence, to _DataEnt.
    ''' ListaEntrega and ListaItemEntrega select lines by this date, so the line moves to the new
    ''' day's list.
    ''' </summary>
    Public Sub AltDataEntrega()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" UPDATE det_Compra ")
        COMANDOSQL.Append(" SET ")
        COMANDOSQL.Append(" entrega = '" + _DataEnt + "' ")
        COMANDOSQL.Append(" WHERE ")
        COMANDOSQL.Append(" numpedido = '" + _NumPedido + "' and sequencia = '" + _Sequencia + "'")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub

    ''' <summary>
    ''' Replaces the product, description, quantity and unit price of the det_compra line with
    ''' sequence _Sequencia. The WHERE uses the sequence alone, without the order number, so every
    ''' line with that sequence is changed.
    ''' </summary>
    Public Sub AltDadosPedido()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" UPDATE det_Compra ")
        COMANDOSQL.Append(" SET ")
        COMANDOSQL.Append(" produto = '" + _CodPro + "' ")
        COMANDOSQL.Append(", observacao = '" + _Observacao + "' ")
        COMANDOSQL.Append(", qtd = '" + _qtd_prod + "' ")
        COMANDOSQL.Append(", valor = '" + _ValorUnit + "' ")
        COMANDOSQL.Append(" WHERE ")
        COMANDOSQL.Append(" sequencia = '" + _Sequencia + "'")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub
    ''' <summary>
    ''' Applies the same product, description and quantity to the entregas rows whose seqped is
    ''' _Sequencia. The report queries link entregas to det_compra by seqped = sequencia, so running
    ''' this after AltDadosPedido with the same fields keeps both tables in step.
    ''' </summary>
    Public Sub AltDadosEntrega()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" UPDATE entregas ")
        COMANDOSQL.Append(" SET ")
        COMANDOSQL.Append(" produto = '" + _CodPro + "' ")
        COMANDOSQL.Append(", descricao = '" + _Observacao + "' ")
        COMANDOSQL.Append(", qtd = '" + _qtd_prod + "' ")
        COMANDOSQL.Append(" WHERE ")
        COMANDOSQL.Append(" seqped = '" + _Sequencia + "'")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub
    ''' <summary>
    ''' Sets the status of one line of order _NumPedido; the sequence is unquoted here, so
    ''' _Sequencia must be digits. Any status other than a single space removes the line from the
    ''' open-purchase figures of LstCompra and LstCompraDet.
    ''' </summary>
    Public Sub EsperaItem()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" UPDATE det_Compra ")
        COMANDOSQL.Append(" SET ")
        COMANDOSQL.Append(" estatus = '" + _estatus + "' ")
        COMANDOSQL.Append(" WHERE ")
        COMANDOSQL.Append(" numpedido = '" + _NumPedido + "' and sequencia = " + _Sequencia)

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub
    ''' <summary>
    ''' Sets the status of one ResCompra row by its unquoted sequence. Status 'E' excludes the row
    ''' from ListaMapFor and ListaMapFam.
    ''' </summary>
    Public Sub ConfiEntre()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" UPDATE resCompra ")
        COMANDOSQL.Append(" SET ")
        COMANDOSQL.Append(" estatus = '" + _estatus + "' ")
        COMANDOSQL.Append(" WHERE ")
        COMANDOSQL.Append(" sequencia = " + _Sequencia)

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub
    ''' <summary>
    ''' Confirms order _NumPedido by setting controle to '*'. This takes it off ListaCompras and
    ''' ListaEntrega, which both require a single space in controle.
    ''' </summary>
    Public Sub ConfCompra()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" UPDATE compra ")
        COMANDOSQL.Append(" SET ")
        COMANDOSQL.Append(" controle = '*' ")
        COMANDOSQL.Append(" WHERE ")
        COMANDOSQL.Append(" numpedido = '" + _NumPedido + "'")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub

    ''' <summary>
    ''' Deletes one receipt line by its sequence alone.
    ''' </summary>
    Public Sub ExcItemRec()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" delete from det_Recibo ")
        COMANDOSQL.Append(" WHERE ")
        COMANDOSQL.Append(" sequencia = '" + _Sequencia + "'")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub

    ''' <summary>
    ''' Deletes one order line, matched on both sequence and order number.
    ''' </summary>
    Public Sub ExcluirItem()
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" delete from det_Compra ")
        COMANDOSQL.Append(" WHERE ")
        COMANDOSQL.Append(" sequencia = '" + _Sequencia + "' and numpedido = '" + _NumPedido + "' ")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub
#End Region

    ''' <summary>
    ''' Deletes all lines of the given order; ExcluirPedido removes the header, and entregas rows
    ''' are left in place.
    ''' </summary>
    Public Sub ExcluirItensPed(ByVal Nome As String)
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" DELETE FROM det_Compra ")
        COMANDOSQL.Append(" WHERE numpedido = '" + Trim(Nome) + "'")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub

    ''' <summary>
    ''' Deletes the order header; DELETE without FROM is accepted by SQL Server. The order's lines
    ''' stay unless ExcluirItensPed also runs.
    ''' </summary>
    Public Sub ExcluirPedido(ByVal Nome As String)
        Dim oConBanco As ClConBanco
        Dim COMANDOSQL As Text.StringBuilder = New Text.StringBuilder

        COMANDOSQL.Append(" DELETE Compra ")
        COMANDOSQL.Append(" WHERE numpedido = '" + Trim(Nome) + "'")

        oConBanco = New ClConBanco
        oConBanco.ExecutaComando(COMANDOSQL.ToString)

    End Sub

    ''' <summary>
    ''' Returns a reader over every order number in descending order of numpedido, so the first row
    ''' holds the greatest value under the column's sort rules.
    ''' </summary>
    Public Function UltimoRegistro(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "select numpedido from Compra order by numpedido desc"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function


    ''' <summary>
    ''' Closes all deliveries of one order by setting obsstatus to 'F', which LstEntRec excludes.
    ''' The statement runs through RetornaDataReader; an UPDATE produces no result rows to read.
    ''' </summary>
    Public Function BaixaEntregas(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "update Entregas set obsstatus = 'F' where numpedido = '" + nome + "'"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function
    ''' <summary>
    ''' Marks receipt nome as revised: controle becomes 'R', and usurev records _Usuario, which
    ''' LstRecibo2 shows as Revisado.
    ''' </summary>
    Public Function RevisaPedido(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "update recibo set controle = 'R', usurev = '" + _Usuario + "' where numrec = '" & nome & "'"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function

    ''' <summary>
    ''' Returns every receipt number in descending order; the first row is the greatest.
    ''' </summary>
    Public Function Ultimorecibo(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "select NumRec from Recibo order by NumRec desc"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function

    ''' <summary>
    ''' Reads the whole Compra row for one trimmed order number.
    ''' </summary>
    Public Function PesquisaVenda(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "select * from Compra where numpedido = '" + Trim(nome) + "'"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function
    ''' <summary>
    ''' Reads one det_compra line by sequence and order. The order number comes from _NumPedido and
    ''' is inserted unquoted, so it must be set first and be digits.
    ''' </summary>
    Public Function PesquisaItemPed(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "select * from det_compra where sequencia = '" + Trim(nome) + "' and numpedido = " + _NumPedido
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function


    ''' <summary>
    ''' Sum of qtd × custo over one supplier's ResCompra rows dated from _Data on, returned as
    ''' wTotVal; with no rows the sum is NULL, not 0.
    ''' </summary>
    Public Function TotalPedidoF(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "select sum(qtd * custo) as wTotVal from rescompra where cod_for = '" + Trim(nome) + "' and data >= '" + _Data + "'"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function

    ''' <summary>
    ''' Counts ResCompra rows from _Data on with a non-null qtd, across all suppliers, returned as
    ''' wTotPed.
    ''' </summary>
    Public Function TotalPedidoG(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "select count(qtd) as wTotPed from rescompra where data >= '" + _Data + "'"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function

    ''' <summary>
    ''' Same count restricted to one supplier, returned as wTot; it covers the same rows that
    ''' TotalPedidoF sums.
    ''' </summary>
    Public Function TotalPedidoP(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "select count(qtd) as wTot from rescompra where cod_for = '" + Trim(nome) + "' and data >= '" + _Data + "'"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function

    ''' <summary>
    ''' Deletes the cash entries whose documento is 'CPR:' followed by the trimmed order number and
    ''' whose valorsaida is positive; order 57 matches 'CPR:57'. Entries with valorsaida zero or
    ''' below stay.
    ''' </summary>
    Public Function CancePgPedido(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "delete from caixa where documento = 'CPR:" + Trim(nome) + "' and valorsaida > 0"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function

    ''' <summary>
    ''' Deletes the order header, with single quotes in the number doubled. CanceDetPedCompra and
    ''' CanceEntPedCompra remove the lines and deliveries of the same order.
    ''' </summary>
    Public Function CancePedCompra(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "delete from compra where numpedido = '" + Trim(nome).Replace("'", "''") + "'"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function

    ''' <summary>
    ''' Deletes all lines of the order, with the same quoting as CancePedCompra.
    ''' </summary>
    Public Function CanceDetPedCompra(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "delete from det_compra where numpedido = '" + Trim(nome).Replace("'", "''") + "'"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function

    ''' <summary>
    ''' Deletes the order's deliveries; the number is unquoted here, so it must be digits.
    ''' </summary>
    Public Function CanceEntPedCompra(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "delete from entregas where numpedido = " + Trim(nome)
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function

    Public Function TotalPedido(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "select sum(qtd * (valor - descontov)) as wTotP from det_compra where numpedido = '" + Trim(nome) + "'"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function

    ''' <summary>
    ''' Returns the order count, summed quantity and summed valorpedido in ResCompra for the year,
    ''' month, supplier and family in _Ano, _Mes, _Cod_For and _Cod_Fam. All four are unquoted, so
    ''' each must be numeric text. count(pedido) counts rows with a non-null pedido, not distinct
    ''' orders.
    ''' </summary>
    Public Function TotalPedMes(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "select count(pedido) as Pedido, sum(qtd) as Qtd, sum(valorpedido) as Valor from rescompra where year(data) = " + _Ano + "  and month(data) = " + _Mes + "  and cod_for = " & _Cod_For & "  and cod_fam = " + _Cod_Fam
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function

    ''' <summary>
    ''' Sets the order's status to 'P' only when its valor is positive; an order worth 0 keeps its
    ''' current status. ListaCompra, ListaEntrega and the monthly pivots all require status 'P'.
    ''' </summary>
    Public Function TransfPedido(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "update compra set estatus = 'P' where numpedido = '" + Trim(nome) + "' and valor > 0"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function

    ''' <summary>
    ''' Sets the order's status to 'O' unconditionally, which takes it out of every query here that
    ''' requires 'P'.
    ''' </summary>
    Public Function PedOrcamento(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "update compra set estatus = 'O' where numpedido = '" + Trim(nome) + "'"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function

    ''' <summary>
    ''' Postpones an order's payables by adding _Data to the data of every ContasP row whose
    ''' documento is 'cpr:' plus the order number. On a datetime column SQL Server adds the integer
    ''' as days, so _Data '15' moves the 10th of a month to the 25th. CInt throws
    ''' InvalidCastException on non-numeric _Data before any SQL runs.
    ''' </summary>
    Public Function ProrPgtoCompra(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "update ContasP set data = data + " + CInt(_Data).ToString + " where documento = 'cpr:" + Trim(nome).Replace("'", "''") + "'"
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function

    ''' <summary>
    ''' Moves the order's dataentrega forward by _Data days. Here _Data is appended as text without
    ''' CInt and the order number is unquoted, so both must be digits.
    ''' </summary>
    Public Function ProrEntregaCompra(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "update Compra set dataentrega = dataentrega + " + _Data + " where numpedido = " + Trim(nome)
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function
    ''' <summary>
    ''' Moves the due date of every line of the order forward by _Data days, including lines already
    ''' delivered. Calling it together with ProrEntregaCompra shifts the header and its lines by the
    ''' same amount.
    ''' </summary>
    Public Function ProrEntregaProduto(ByVal nome As String) As SqlClient.SqlDataReader
        Dim comando As String = "update det_compra set entrega = entrega + " + _Data + " where numpedido = " + Trim(nome)
        Dim oConBanco As New ClConBanco
        Return oConBanco.RetornaDataReader(comando.ToString)
    End Function
End Class
