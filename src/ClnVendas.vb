Partial Public Class ClnVendas
    ''' <summary>
    ''' Backing fields for the properties below. Every field except _Cod_Cli and _Cod_Usu is a
    ''' String, including dates, quantities and money, so callers keep numbers and dates as text.
    ''' The query methods splice some of that text straight into SQL: _Data, _Data2, _Empresa,
    ''' _Origem and _Familia. The other fields are only read and written through their properties in
    ''' this file.
    ''' </summary>
    Private _NumPedido, _NNFe, _CFOP, _Origem, _Destino, _Refer, _FormaPgto, _estatus, _Disponivel, _cond_ped, _controle As String
    Private _CodPro, _DataEnt, _Data, _Data2, _DataCred, _DataSaida, _DataRetorno As String
    Private _ValorCred, _ValorOrig, _valor As String
    Private _Qtd01, _Qtd02, _Qtd03, _Qtd04, _Qtd05, _Qtd06, _Qtd07, _Qtd08, _Qtd09, _Qtd10, _Maximo As String
    Private _Familia, _Cor, _ValorSaida, _ValorUnit As String
    ''' <summary>
    ''' _Cod_Usu is declared Integer, but its Cod_Usu property is typed String, so each get and set
    ''' goes through an implicit conversion.
    ''' </summary>
    Private _Cod_Cli, _Cod_Usu As Integer
    Private _qtd_prod, _qtd_entr, _qtd_fator1, _qtd_fator2, _Observacao, _Sequencia, _DescontoP, _DescontoV As String
    Private _Nome, _Usuario, _Descricao, _TipoPedido, _TpLan, _Lanc, _Codigo, _Motorista, _Ordem, _CampoPesq, _Banco, _Empresa, _Ano, _Mes As String
    Private _comaSql, _Atualizacao, _Documento, _Fornec, _CampoP, _Horas As String
    Private _MarEst, _CreEst As String

    Public Property CFOP() As String
        Get
            Return _CFOP
        End Get
        Set(ByVal value As String)
            _CFOP = value
        End Set
    End Property
    Public Property NNFe() As String
        Get
            Return _NNFe
        End Get
        Set(ByVal value As String)
            _NNFe = value
        End Set
    End Property
    Public Property MarEst() As String
        Get
            Return _MarEst
        End Get
        Set(ByVal value As String)
            _MarEst = value
        End Set
    End Property
    Public Property CreEst() As String
        Get
            Return _CreEst
        End Get
        Set(ByVal value As String)
            _CreEst = value
        End Set
    End Property
    Public Property Horas() As String
        Get
            Return _Horas
        End Get
        Set(ByVal value As String)
            _Horas = value
        End Set
    End Property
    Public Property CampoP() As String
        Get
            Return _CampoP
        End Get
        Set(ByVal value As String)
            _CampoP = value
        End Set
    End Property
    Public Property Cor() As String
        Get
            Return _Cor
        End Get
        Set(ByVal value As String)
            _Cor = value
        End Set
    End Property
    Public Property Fornec() As String
        Get
            Return _Fornec
        End Get
        Set(ByVal value As String)
            _Fornec = value
        End Set
    End Property
    ''' <summary>
    ''' Atuali reads and writes _Atualizacao, so the public name and the field name differ.
    ''' </summary>
    Public Property Atuali() As String
        Get
            Return _Atualizacao
        End Get
        Set(ByVal value As String)
            _Atualizacao = value
        End Set
    End Property
    Public Property ComaSql() As String
        Get
            Return _comaSql
        End Get
        Set(ByVal value As String)
            _comaSql = value
        End Set
    End Property
    ''' <summary>
    ''' The setter stores the upper-cased value, so "nf12" reads back as "NF12". Because ToUpper is
    ''' called on the argument, assigning Nothing raises a NullReferenceException. The same holds
    ''' for every setter below that calls ToUpper.
    ''' </summary>
    Public Property Documento() As String
        Get
            Return _Documento
        End Get
        Set(ByVal value As String)
            _Documento = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' Origem is stored exactly as given. LEstProdLoja and LEstProd_45Loja insert it in quotes as
    ''' the store filter, so set it before calling either of them.
    ''' </summary>
    Public Property Origem() As String
        Get
            Return _Origem
        End Get
        Set(ByVal value As String)
            _Origem = value
        End Set
    End Property
    Public Property Destino() As String
        Get
            Return _Destino
        End Get
        Set(ByVal value As String)
            _Destino = value
        End Set
    End Property
    ''' <summary>
    ''' Familia is compared with produtos.grupo in ListaAnalit and ListaAnalit_45. Unlike Refer or
    ''' Nome, it is stored without upper-casing.
    ''' </summary>
    Public Property Familia() As String
        Get
            Return _Familia
        End Get
        Set(ByVal value As String)
            _Familia = value
        End Set
    End Property
    Public Property Refer() As String
        Get
            Return _Refer
        End Get
        Set(ByVal value As String)
            _Refer = value.ToUpper
        End Set
    End Property
    Public Property Ano() As String
        Get
            Return _Ano
        End Get
        Set(ByVal value As String)
            _Ano = value
        End Set
    End Property
    ''' <summary>
    ''' Mes is upper-cased on assignment while Ano is stored as given.
    ''' </summary>
    Public Property Mes() As String
        Get
            Return _Mes
        End Get
        Set(ByVal value As String)
            _Mes = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' Empresa is stored untrimmed, and each query trims it when used. LCupom1, LCupom2,
    ''' RelaDefeitos and RelaDefFor insert it without quotes, so there it must be numeric text.
    ''' RelaRomaneios wraps it in quotes.
    ''' </summary>
    Public Property Empresa() As String
        Get
            Return _Empresa
        End Get
        Set(ByVal value As String)
            _Empresa = value
        End Set
    End Property
    Public Property Banco() As String
        Get
            Return _Banco
        End Get
        Set(ByVal value As String)
            _Banco = value.ToUpper
        End Set
    End Property
    Public Property CampoPesq() As String
        Get
            Return _CampoPesq
        End Get
        Set(ByVal value As String)
            _CampoPesq = value.ToUpper
        End Set
    End Property
    Public Property Ordem() As String
        Get
            Return _Ordem
        End Get
        Set(ByVal value As String)
            _Ordem = value.ToUpper
        End Set
    End Property
    Public Property Motorista() As String
        Get
            Return _Motorista
        End Get
        Set(ByVal value As String)
            _Motorista = value.ToUpper
        End Set
    End Property
    Public Property TpLan() As String
        Get
            Return _TpLan
        End Get
        Set(ByVal value As String)
            _TpLan = value.ToUpper
        End Set
    End Property
    Public Property Lanc() As String
        Get
            Return _Lanc
        End Get
        Set(ByVal value As String)
            _Lanc = value.ToUpper
        End Set
    End Property
    Public Property Codigo() As String
        Get
            Return _Codigo
        End Get
        Set(ByVal value As String)
            _Codigo = value
        End Set
    End Property

    Public Property TipoPedido() As String
        Get
            Return _TipoPedido
        End Get
        Set(ByVal value As String)
            _TipoPedido = value.ToUpper
        End Set
    End Property
    Public Property Descricao() As String
        Get
            Return _Descricao
        End Get
        Set(ByVal value As String)
            _Descricao = value.ToUpper
        End Set
    End Property

    Public Property Usuario() As String
        Get
            Return _Usuario
        End Get
        Set(ByVal value As String)
            _Usuario = value
        End Set
    End Property
    Public Property Nome() As String
        Get
            Return _Nome
        End Get
        Set(ByVal value As String)
            _Nome = value.ToUpper
        End Set
    End Property

    Public Property DescontoP() As String
        Get
            Return _DescontoP
        End Get
        Set(ByVal value As String)
            _DescontoP = value
        End Set
    End Property
    Public Property DescontoV() As String
        Get
            Return _DescontoV
        End Get
        Set(ByVal value As String)
            _DescontoV = value
        End Set
    End Property
    Public Property Sequencia() As String
        Get
            Return _Sequencia
        End Get
        Set(ByVal value As String)
            _Sequencia = value
        End Set
    End Property
    Public Property Observacao() As String
        Get
            Return _Observacao
        End Get
        Set(ByVal value As String)
            _Observacao = value
        End Set
    End Property
    Public Property DataCred() As String
        Get
            Return _DataCred
        End Get
        Set(ByVal value As String)
            _DataCred = value
        End Set
    End Property

    Public Property ValorCred() As String
        Get
            Return _ValorCred
        End Get
        Set(ByVal value As String)
            _ValorCred = value
        End Set
    End Property
    Public Property ValorOrig() As String
        Get
            Return _ValorOrig
        End Get
        Set(ByVal value As String)
            _ValorOrig = value
        End Set
    End Property

    Public Property qtd_prod() As String
        Get
            Return _qtd_prod
        End Get
        Set(ByVal value As String)
            _qtd_prod = value
        End Set
    End Property
    Public Property qtd_entr() As String
        Get
            Return _qtd_entr
        End Get
        Set(ByVal value As String)
            _qtd_entr = value
        End Set
    End Property
    Public Property qtd_fator1() As String
        Get
            Return _qtd_fator1
        End Get
        Set(ByVal value As String)
            _qtd_fator1 = value
        End Set
    End Property

    Public Property qtd_fator2() As String
        Get
            Return _qtd_fator2
        End Get
        Set(ByVal value As String)
            _qtd_fator2 = value
        End Set
    End Property

    ''' <summary>
    ''' Qtd01 to Qtd10 are ten text slots named after the prodloja columns that LTTabela returns and
    ''' the stock subqueries add together. No arithmetic is done on them in this class.
    ''' </summary>
    Public Property Qtd01() As String
        Get
            Return _Qtd01
        End Get
        Set(ByVal value As String)
            _Qtd01 = value
        End Set
    End Property
    Public Property Qtd02() As String
        Get
            Return _Qtd02
        End Get
        Set(ByVal value As String)
            _Qtd02 = value
        End Set
    End Property
    Public Property Qtd03() As String
        Get
            Return _Qtd03
        End Get
        Set(ByVal value As String)
            _Qtd03 = value
        End Set
    End Property
    Public Property Qtd04() As String
        Get
            Return _Qtd04
        End Get
        Set(ByVal value As String)
            _Qtd04 = value
        End Set
    End Property
    Public Property Qtd05() As String
        Get
            Return _Qtd05
        End Get
        Set(ByVal value As String)
            _Qtd05 = value
        End Set
    End Property
    Public Property Qtd06() As String
        Get
            Return _Qtd06
        End Get
        Set(ByVal value As String)
            _Qtd06 = value
        End Set
    End Property
    Public Property Qtd07() As String
        Get
            Return _Qtd07
        End Get
        Set(ByVal value As String)
            _Qtd07 = value
        End Set
    End Property
    Public Property Qtd08() As String
        Get
            Return _Qtd08
        End Get
        Set(ByVal value As String)
            _Qtd08 = value
        End Set
    End Property
    Public Property Qtd09() As String
        Get
            Return _Qtd09
        End Get
        Set(ByVal value As String)
            _Qtd09 = value
        End Set
    End Property
    Public Property Qtd10() As String
        Get
            Return _Qtd10
        End Get
        Set(ByVal value As String)
            _Qtd10 = value
        End Set
    End Property
    Public Property Maximo() As String
        Get
            Return _Maximo
        End Get
        Set(ByVal value As String)
            _Maximo = value
        End Set
    End Property
    Public Property NumPedido() As String
        Get
            Return _NumPedido
        End Get
        Set(ByVal value As String)
            _NumPedido = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' cod_cli is the only property typed Integer end to end, so an unset value reads as 0.
    ''' </summary>
    Public Property cod_cli() As Integer
        Get
            Return _Cod_Cli
        End Get
        Set(ByVal value As Integer)
            _Cod_Cli = value
        End Set
    End Property
    ''' <summary>
    ''' The getter converts the stored Integer to text, so an unset value reads "0". The setter
    ''' converts text to Integer, so "42" stores 42. Text that is not a number raises an
    ''' InvalidCastException at the assignment.
    ''' </summary>
    Public Property Cod_Usu() As String
        Get
            Return _Cod_Usu
        End Get
        Set(ByVal value As String)
            _Cod_Usu = value
        End Set
    End Property
    Public Property CodPro() As String
        Get
            Return _CodPro
        End Get
        Set(ByVal value As String)
            _CodPro = value
        End Set
    End Property

    ''' <summary>
    ''' DataEnt, DataSaida and DataRetorno are upper-cased on assignment, but Data and Data2 are
    ''' stored unchanged.
    ''' </summary>
    Public Property DataEnt() As String
        Get
            Return _DataEnt
        End Get
        Set(ByVal value As String)
            _DataEnt = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' Data is the inclusive upper bound of the date range in LEstProd, LEstProdLoja, LEstProd_45,
    ''' LEstProd_45Loja, ListaAnalit, ListaAnalit_45 and LEstProd2, where strDescricao is the lower
    ''' bound. PVendaCanceladaRem is the exception: there it is the lower bound.
    ''' </summary>
    Public Property Data() As String
        Get
            Return _Data
        End Get
        Set(ByVal value As String)
            _Data = value
        End Set
    End Property
    ''' <summary>
    ''' Data2 is read only by PVendaCanceladaRem, as its inclusive upper date bound.
    ''' </summary>
    Public Property Data2() As String
        Get
            Return _Data2
        End Get
        Set(ByVal value As String)
            _Data2 = value
        End Set
    End Property
    Public Property DataSaida() As String
        Get
            Return _DataSaida
        End Get
        Set(ByVal value As String)
            _DataSaida = value.ToUpper
        End Set
    End Property
    Public Property DataRetorno() As String
        Get
            Return _DataRetorno
        End Get
        Set(ByVal value As String)
            _DataRetorno = value.ToUpper
        End Set
    End Property
    Public Property Estatus() As String
        Get
            Return _estatus
        End Get
        Set(ByVal value As String)
            _estatus = value.ToUpper
        End Set
    End Property
    Public Property Disponivel() As String
        Get
            Return _Disponivel
        End Get
        Set(ByVal value As String)
            _Disponivel = value.ToUpper
        End Set
    End Property
    Public Property Cond_Ped() As String
        Get
            Return _cond_ped
        End Get
        Set(ByVal value As String)
            _cond_ped = value.ToUpper
        End Set
    End Property
    Public Property Controle() As String
        Get
            Return _controle
        End Get
        Set(ByVal value As String)
            _controle = value.ToUpper
        End Set
    End Property
    Public Property formapgto() As String
        Get
            Return _FormaPgto
        End Get
        Set(ByVal value As String)
            _FormaPgto = value.ToUpper
        End Set
    End Property
  
    Public Property valor() As String
        Get
            Return _valor
        End Get
        Set(ByVal value As String)
            _valor = value
        End Set
    End Property
    Public Property valorSaida() As String
        Get
            Return _ValorSaida
        End Get
        Set(ByVal value As String)
            _ValorSaida = value
        End Set
    End Property

    ''' <summary>
    ''' ValorUni reads and writes _ValorUnit, and like valor and valorSaida it keeps the amount as
    ''' unconverted text.
    ''' </summary>
    Public Property ValorUni() As String
        Get
            Return _ValorUnit
        End Get
        Set(ByVal value As String)
            _ValorUnit = value
        End Set
    End Property


    ''' <summary>
    ''' Returns every RLoja row, with Estatus renamed to St, sorted by Valor from highest to lowest.
    ''' The SQL text goes to a new ClConBanco, and assigning RetornaDataSet's result to the function
    ''' name makes it the return value. All query methods below follow this same pattern.
    ''' </summary>
    Public Function RLoja(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" select NomeUnidade, Valor, Data, Estatus as St from RLoja ")
        objSql.Append(" order by Valor  desc")

        Dim objConBanco As New ClConBanco()
        RLoja = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Limits RLoja to rows whose Grupo equals the trimmed Login.wwGrupo and whose estatus is 'A'.
    ''' It returns Atualizacao under the name Data, highest Valor first. Login.wwGrupo must already
    ''' be set when this runs.
    ''' </summary>
    Public Function RLojaNuvem(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" select Unidade, Valor, Atualizacao as Data from RLoja where Grupo = '" + Trim(Login.wwGrupo) + "' and estatus = 'A'")
        objSql.Append(" order by Valor  desc")

        Dim objConBanco As New ClConBanco()
        RLojaNuvem = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Lists Det_Venda lines dated from _Data through _Data2, both bounds inclusive, whose estatus
    ''' is the empty string, ordered by date and then Horario. Set both Data and Data2 before
    ''' calling, because both are spliced into the filter.
    ''' </summary>
    Public Function PVendaCanceladaRem(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" select sequencia as Seq, Data, numvenda as NVenda, Horario as Hor, cod_Pro as Barras, Qtd, Valor")
        objSql.Append(" from Det_Venda")
        objSql.Append(" where data >= '" + _Data + "' and data <= '" + _Data2 + "' and estatus = '' order by data, Horario  ")
        Dim objConBanco As New ClConBanco()
        PVendaCanceladaRem = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Long.Parse requires strDescricao to be a whole number that fits in a Long. It raises
    ''' ArgumentNullException, FormatException or OverflowException before any SQL is built. Because
    ''' the parsed value is re-emitted through ToString, surrounding spaces and leading zeros drop
    ''' out, so " 0042 " becomes 42. The join to FormaPgto supplies the payment-method name for each
    ''' Caixa row of that document at store _Empresa.
    ''' </summary>
    Public Function LCupom1(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" select FormaPgto.forma, Caixa.dataoper as Data, Caixa.Valor , Caixa.Usuario, caixa.sequencia")
        objSql.Append(" from Caixa, FormaPgto")
        objSql.Append(" where Caixa.Documento = " + Long.Parse(strDescricao).ToString() + " and caixa.unidade = " + Trim(_Empresa) + " and Caixa.formapgt = FormaPgto.codigo ")

        Dim objConBanco As New ClConBanco()
        LCupom1 = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Returns the item lines of one sale document at store _Empresa. The document number goes
    ''' through the same Long.Parse rule as LCupom1. Venda is the unit price times the quantity, so
    ''' 3 at 19.90 gives 59.70, and VUnit repeats the unit price.
    ''' </summary>
    Public Function LCupom2(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()

        ' Each sale barcode is split to find its product: the first eight characters match
        ' Produtos.codbarras and the last two match Produtos.DigCor, so "0001234505" matches code
        ' "00012345" with colour "05". Four scalar subqueries fetch description, colour, NCM and
        ' ICM this way. A line with no matching product gets NULL in those columns. More than one
        ' match makes SQL Server raise an error for that subquery.
        objSql.Append(" select CadVenda.codbarras as Barras, (select Produtos.descricao from Produtos " & _
                      " where LEFT(cadvenda.codbarras,8) = Produtos.codbarras and RIGHT(cadvenda.codbarras,2) = Produtos.DigCor) as Descricao, " & _
                               "(CadVenda.venda * cadvenda.qtd) as Venda," & _
                               "(select Produtos.Cor from Produtos " & _
                      " where LEFT(cadvenda.codbarras,8) = Produtos.codbarras and RIGHT(cadvenda.codbarras,2) = Produtos.DigCor) as Cor, " & _
                               "(select Produtos.cod_ncm from Produtos " & _
                      " where LEFT(cadvenda.codbarras,8) = Produtos.codbarras and RIGHT(cadvenda.codbarras,2) = Produtos.DigCor) as NCM, " & _
                               "cadvenda.qtd, cadvenda.Venda as VUnit, " & _
                               "(select Produtos.icm from Produtos " & _
                      " where LEFT(cadvenda.codbarras,8) = Produtos.codbarras and RIGHT(cadvenda.codbarras,2) = Produtos.DigCor) as ICM")
        objSql.Append(" from CadVenda")
        objSql.Append(" where CadVenda.Documento = " + Long.Parse(strDescricao).ToString() + " and CadVenda.Loja  = " + Trim(_Empresa))

        Dim objConBanco As New ClConBanco()
        LCupom2 = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Returns every prodloja row with its ten quantity columns. Rows are ordered by barcode,
    ''' colour and store, so one product's stock across stores appears together.
    ''' </summary>
    Public Function LTTabela(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" SELECT  Sequencia, Barras, Cor, Loja, Qtd01, Qtd02, Qtd03, Qtd04, Qtd05, Qtd06, Qtd07, Qtd08, Qtd09, Qtd10")
        objSql.Append(" FROM prodloja")
        objSql.Append(" order by barras, Cor, Loja ")

        Dim objConBanco As New ClConBanco()
        LTTabela = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    Public Function ColDespesasLoj(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()

        objSql.Append(" select sequencia, dataoper , valor, valorsaida, Usuario, descricao, codigo")
        objSql.Append(" FROM Caixa")
        objSql.Append(" where Dataoper >= @data and formapgt = 1 and documento = 0 and estatus = 'A'")

        Dim objConBanco As New ClConBanco()
        ColDespesasLoj = objConBanco.RetornaDataSet(objSql.ToString, New SqlClient.SqlParameter("@data", strDescricao))
    End Function
    ''' <summary>
    ''' Lists defeitos rows dated on or after strDescricao with estatus 'A', across all stores,
    ''' because no store filter is applied.
    ''' </summary>
    Public Function LColDefeitos(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" SELECT  sequencia, data, cod_pro, qtd, usuario")
        objSql.Append(" FROM defeitos")
        objSql.Append(" where data >= '" & strDescricao & "' and estatus = 'A'")

        Dim objConBanco As New ClConBanco()
        LColDefeitos = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Totals defect quantities per store and per day from strDescricao onward. Records of 2, 1 and
    ''' 4 at store 5 on the same day collapse into one row with Qtd 7. The inner join on
    ''' Filiais.cod_fil = defeitos.loja drops defects whose store has no Filiais row.
    ''' </summary>
    Public Function ListaDefeitos(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" select filiais.cod_fil as Num, filiais.nomefantasia as Loja, defeitos.Data , SUM(QTD) AS Qtd")
        objSql.Append(" from Filiais, defeitos ")
        objSql.Append(" where filiais.cod_fil = defeitos.loja and defeitos.data >= '" & strDescricao & "' group by filiais.cod_fil, filiais.nomefantasia, defeitos.data order by defeitos.data")

        Dim objConBanco As New ClConBanco()
        ListaDefeitos = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Lists movement lines sent from store _Empresa (quoted) on exactly the date strDescricao,
    ''' with the destination store's name taken from Filiais. The entrega &lt;&gt; '/' condition
    ''' keeps only the rows that ListaAnalit's receipt subqueries leave out, since those require
    ''' entrega = '/'.
    ''' </summary>
    Public Function RelaRomaneios(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" select Movimento.sequencia, Movimento.destino, Filiais.nomefantasia as Filial, Movimento.numnota, Movimento.pedido, movimento.codbarras as Barras")
        objSql.Append(" from Movimento, Filiais")
        objSql.Append(" where movimento.origem = '" + Trim(_Empresa) + "' and movimento.data = '" + strDescricao + "' and Movimento.destino = Filiais.cod_fil  and Movimento.entrega <> '/' order by movimento.data")
        Dim objConBanco As New ClConBanco()
        RelaRomaneios = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Lists the defects recorded at store _Empresa on the given date, with the product description
    ''' found by the eight-plus-two barcode split. A defect whose barcode matches no Produtos row is
    ''' left out by the join.
    ''' </summary>
    Public Function RelaDefeitos(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" select  Defeitos.sequencia as Seq, Defeitos .qtd, Defeitos .codbarras as Barras, Produtos .descricao, Defeitos .Data, Defeitos.controle ")
        objSql.Append(" from produtos, defeitos  ")
        objSql.Append(" where defeitos.loja = " + Trim(_Empresa) + " and defeitos.data = '" + strDescricao + "' and Produtos .codbarras = left(defeitos.codbarras,8) and produtos.digcor = right(defeitos.codbarras,2)  order by defeitos.data")
        Dim objConBanco As New ClConBanco()
        RelaDefeitos = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Groups defects with controle 'A' at store _Empresa on one date by supplier, date and product
    ''' cost. Valor is the summed quantity times custo, so 4 units at cost 10 gives 40. Because
    ''' custo is a grouping column, one supplier with products at two costs yields two rows for that
    ''' day. The supplier is found through Produtos.Fornecedor = Fornecedor.cod_aux.
    ''' </summary>
    Public Function RelaDefFor(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" select Fornecedor.nomefantasia as Fornecedor, defeitos.Data , SUM(defeitos.QTD) AS Qtd, Produtos .custo , (SUM(defeitos.QTD) * custo ) as Valor")
        objSql.Append(" from Fornecedor , defeitos ,Produtos ")
        objSql.Append(" where defeitos.data = '" & strDescricao & "' and defeitos.loja = " + Trim(_Empresa) + " and left(defeitos.codbarras,8) = Produtos .codbarras and RIGHT(defeitos.codbarras,2) = Produtos.DigCor and Produtos .Fornecedor = Fornecedor.cod_aux  and defeitos.controle = 'A' group by Fornecedor.nomefantasia, defeitos.data,Produtos .custo order by defeitos.data")

        Dim objConBanco As New ClConBanco()
        RelaDefFor = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Summarises cadvenda sales per product for all stores between strDescricao and _Data
    ''' inclusive, most units sold first. Sales lines join products by the barcode split. Estoq adds
    ''' the ten quantity columns of every prodloja row whose barras equals the eight-character code,
    ''' so it covers all stores and colours of that code.
    ''' </summary>
    Public Function LEstProd(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        ' Tot_Venda_Liq is revenue minus cost times units. With 3 sold at 20 and 2 at 25 and custo
        ' 12, that is 110 minus 60, or 50. MarkUp is venda / (custo + 0.001) - 1, so venda 150
        ' with custo 100 gives about 0.5. The added 0.001 keeps the divisor above zero when custo
        ' is 0.
        objSql.Append(" SELECT  produtos.codbarras as codigo, produtos.descricao as Descricao, fornecedor.nomefantasia as Fornecedor, " & _
                              " sum(cadvenda.qtd) as Vendas," & _
                              "(select sum(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) as Est from prodloja where prodloja.barras = produtos.codbarras) as Estoq, " & _
                              "produtos.custo, Produtos.venda, (sum(cadvenda.qtd * cadvenda.venda) - (Produtos .custo * sum(cadvenda.qtd))) as Tot_Venda_Liq," & _
                              "((produtos.venda / (produtos.custo + 0.001) - 1) ) as MarkUp, produtos.fornecedor as Fornec, produtos.referencia as Refer")
        objSql.Append(" FROM cadvenda, produtos,fornecedor")
        objSql.Append(" where Left(cadvenda.codbarras,8) = produtos.codbarras and right(cadvenda.codbarras,2) = produtos.digcor and cadvenda.data >= '" + strDescricao + "' and cadvenda.data <= '" + _Data + "' " & _
                                " and produtos.fornecedor = fornecedor.cod_aux group by produtos.codbarras, produtos.descricao, fornecedor.nomefantasia, Produtos.custo, produtos.venda, produtos.fornecedor, produtos.referencia " & _
                                " order by vendas desc")
        Dim objConBanco As New ClConBanco()
        LEstProd = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Same report as LEstProd, limited to cadvenda.loja equal to the quoted _Origem. The supplier
    ''' join uses fornecedor.cod_for instead of cod_aux. Estoq still spans every store, because its
    ''' subquery has no store condition.
    ''' </summary>
    Public Function LEstProdLoja(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" SELECT  produtos.codbarras as codigo, produtos.descricao as Descricao, fornecedor.nomefantasia as Fornecedor, " & _
                              " sum(cadvenda.qtd) as Vendas," & _
                              "(select sum(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) as Est from prodloja where prodloja.barras = produtos.codbarras) as Estoq, " & _
                              "produtos.custo, Produtos.venda, (sum(cadvenda.qtd * cadvenda.venda) - (Produtos .custo * sum(cadvenda.qtd))) as Tot_Venda_Liq," & _
                              "((produtos.venda / (produtos.custo + 0.001) - 1) ) as MarkUp, produtos.fornecedor as Fornec, produtos.referencia as Refer")
        objSql.Append(" FROM cadvenda, produtos,fornecedor")
        objSql.Append(" where Left(cadvenda.codbarras,8) = produtos.codbarras and right(cadvenda.codbarras,2) = produtos.digcor and cadvenda.data >= '" + strDescricao + "' and cadvenda.data <= '" + _Data + "'" & _
                      " and cadvenda.loja = '" + _Origem + "' and produtos.fornecedor = fornecedor.cod_for group by produtos.codbarras, produtos.descricao, fornecedor.nomefantasia, Produtos.custo, produtos.venda, produtos.fornecedor, produtos.referencia " & _
                      " order by vendas desc")

        Dim objConBanco As New ClConBanco()
        LEstProdLoja = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Same calculation as LEstProd but read from the vendas table instead of cadvenda, joining
    ''' suppliers on cod_aux across all stores.
    ''' </summary>
    Public Function LEstProd_45(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" SELECT  produtos.codbarras as codigo, produtos.descricao as Descricao, fornecedor.nomefantasia as Fornecedor, " & _
                              " sum(vendas.qtd) as Vendas," & _
                              "(select sum(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) as Est from prodloja where prodloja.barras = produtos.codbarras) as Estoq, " & _
                              "produtos.custo, Produtos.venda, (sum(vendas.qtd * vendas.venda) - (Produtos .custo * sum(vendas.qtd))) as Tot_Venda_Liq," & _
                              "((produtos.venda / (produtos.custo + 0.001) - 1) ) as MarkUp, produtos.fornecedor as Fornec, produtos.referencia as Refer")
        objSql.Append(" FROM vendas, produtos,fornecedor")
        objSql.Append(" where Left(vendas.codbarras,8) = produtos.codbarras and right(vendas.codbarras,2) = produtos.digcor and vendas.data >= '" + strDescricao + "' and vendas.data <= '" + _Data + "' " & _
                      " and produtos.fornecedor = fornecedor.cod_aux group by produtos.codbarras, produtos.descricao, fornecedor.nomefantasia, Produtos.custo, produtos.venda, produtos.fornecedor, produtos.referencia " & _
                      " order by vendas desc")

        Dim objConBanco As New ClConBanco()
        LEstProd_45 = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Same as LEstProd_45, restricted to vendas.loja equal to the quoted _Origem and joining
    ''' suppliers on fornecedor.cod_for, as LEstProdLoja does.
    ''' </summary>
    Public Function LEstProd_45Loja(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" SELECT  produtos.codbarras as codigo, produtos.descricao as Descricao, fornecedor.nomefantasia as Fornecedor, " & _
                              " sum(vendas.qtd) as Vendas," & _
                              "(select sum(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) as Est from prodloja where prodloja.barras = produtos.codbarras) as Estoq, " & _
                              "produtos.custo, Produtos.venda, (sum(vendas.qtd * vendas.venda) - (Produtos .custo * sum(vendas.qtd))) as Tot_Venda_Liq," & _
                              "((produtos.venda / (produtos.custo + 0.001) - 1) ) as MarkUp, produtos.fornecedor as Fornec, produtos.referencia as Refer")
        objSql.Append(" FROM vendas, produtos,fornecedor")
        objSql.Append(" where Left(vendas.codbarras,8) = produtos.codbarras and right(vendas.codbarras,2) = produtos.digcor and vendas.data >= '" + strDescricao + "' and vendas.data <= '" + _Data + "'" & _
                      " and vendas.loja = '" + _Origem + "'  and produtos.fornecedor = fornecedor.cod_for group by produtos.codbarras, produtos.descricao, fornecedor.nomefantasia, Produtos.custo, produtos.venda, produtos.fornecedor, produtos.referencia " & _
                      " order by vendas desc")

        Dim objConBanco As New ClConBanco()
        LEstProd_45Loja = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Returns one row per product in group _Familia, including products with no movement. Receipts
    ''' and sales come from correlated subqueries rather than joins, and isnull turns their missing
    ''' totals into 0. Ult_Entrada is the latest Movimento date with entrega '/' and origem equal to
    ''' destino, or '' when none exists. Receb and Vendas count only dates from strDescricao through
    ''' _Data. Sales match on the first eight barcode characters, so all colours add together. Rows
    ''' are ordered by units sold, highest first.
    ''' </summary>
    Public Function ListaAnalit(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" SELECT  produtos.codbarras as codigo, produtos.descricao as Descricao, " & _
                               "(select isnull(MAX(data),'') from Movimento where Movimento.codbarras  = produtos.codbarras and entrega = '/' and (Movimento.origem = Movimento.destino)) as Ult_Entrada," & _
                               "(select isnull(Sum(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10),0) from Movimento where Movimento.codbarras  = produtos.codbarras and entrega = '/' and (Movimento.origem = Movimento.destino) and movimento.data >= '" + strDescricao + "' and movimento.data <= '" + _Data + "') as Receb, " & _
                               " (Select isnull(sum(cadvenda.qtd),0) from cadvenda where Left(cadvenda.codbarras,8) = produtos.codbarras  and cadvenda.data >= '" + strDescricao + "' and cadvenda.data <= '" + _Data + "') as Vendas," & _
                               "(select isnull(sum(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10),0) as Est from prodloja where prodloja.barras = produtos.codbarras) as Estoq, " & _
                               "produtos.custo, Produtos.venda, ((produtos.venda / (produtos.custo + 0.001) - 1) ) as MarkUp, fornecedor.nomefantasia as Fornec")
        objSql.Append(" FROM produtos,fornecedor")
        objSql.Append(" where produtos.fornecedor = fornecedor.cod_aux and produtos.grupo = '" & _Familia & "' " & _
                            "group by produtos.codbarras, produtos.descricao, fornecedor.nomefantasia, Produtos.custo, produtos.venda  order by vendas desc")
        Dim objConBanco As New ClConBanco()
        ListaAnalit = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Same as ListaAnalit except that the Vendas subquery reads the vendas table instead of
    ''' cadvenda. Receipts, stock and markup are computed identically.
    ''' </summary>
    Public Function ListaAnalit_45(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" SELECT  produtos.codbarras as codigo, produtos.descricao as Descricao, " & _
                               "(select isnull(MAX(data),'') from Movimento where Movimento.codbarras  = produtos.codbarras and entrega = '/' and (Movimento.origem = Movimento.destino)) as Ult_Entrada," & _
                               "(select isnull(Sum(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10),0) from Movimento where Movimento.codbarras  = produtos.codbarras and entrega = '/' and (Movimento.origem = Movimento.destino) and movimento.data >= '" + strDescricao + "' and movimento.data <= '" + _Data + "') as Receb, " & _
                               " (Select isnull(sum(vendas.qtd),0) from vendas where Left(vendas.codbarras,8) = produtos.codbarras  and vendas.data >= '" + strDescricao + "' and vendas.data <= '" + _Data + "') as Vendas," & _
                               "(select isnull(sum(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10),0) as Est from prodloja where prodloja.barras = produtos.codbarras) as Estoq, " & _
                               "produtos.custo, Produtos.venda, ((produtos.venda / (produtos.custo + 0.001) - 1) ) as MarkUp, fornecedor.nomefantasia as Fornec")
        objSql.Append(" FROM produtos,fornecedor")
        objSql.Append(" where produtos.fornecedor = fornecedor.cod_aux and produtos.grupo = '" & _Familia & "' " & _
                            "group by produtos.codbarras, produtos.descricao, fornecedor.nomefantasia, Produtos.custo, produtos.venda  order by vendas desc")
        Dim objConBanco As New ClConBanco()
        ListaAnalit_45 = objConBanco.RetornaDataSet(objSql.ToString)
    End Function
    ''' <summary>
    ''' Totals purchases per product from det_compra lines whose compra has estatus 'P' and a date
    ''' from strDescricao through _Data. Lines link to products by cod_pro = produtos.codigo, not by
    ''' barcode. Soma is qtd plus qtdloc. total sums (qtd + qtdloc) times (valor - descontov), so 3
    ''' plus 2 units at 10 with a discount of 1 give 45. The largest total comes first.
    ''' </summary>
    Public Function LEstProd2(ByRef strDescricao As String) As DataSet
        Dim objSql As New System.Text.StringBuilder()
        objSql.Append(" SELECT  produtos.codigo, produtos.descricao as Descricao, produtos.unidade as Unid," & _
                              " sum(det_compra.qtd) as Qtd, sum(det_compra.qtdloc) as Loc, sum(det_compra.qtd + det_compra.qtdloc) as Soma," & _
                              " sum((det_compra.qtd + det_compra.qtdloc)* (det_compra.valor - det_compra.descontov)) as total")
        objSql.Append(" FROM det_compra, produtos, compra")
        objSql.Append(" where det_compra.cod_pro = produtos.codigo and det_compra.numpedido = compra.numpedido and compra.estatus = 'P' and compra.data >= '" + strDescricao + "' and compra.data <= '" + _Data + "'" & _
                                " group by codigo, descricao, unidade order by total desc")
        Dim objConBanco As New ClConBanco()
        LEstProd2 = objConBanco.RetornaDataSet(objSql.ToString)
    End Function


End Class
