''' <summary>
''' Holds the fields of one accounting entry and turns them into SQL text for payables (ContasP),
''' receivables (ContasR), employee accounts (ContasFun), cost centres, credits, cash movements,
''' holidays and sales rankings. Callers set the properties first, then call a listing, insert,
''' update or delete method. That method reads the backing fields, concatenates them into one
''' statement and hands it to a new ClConBanco. Grid queries come back as a DataSet, single lookups
''' and sums as a SqlDataReader, and writes go through ExecutaComando. Only the field values persist
''' between calls, so one instance can be reused by changing just the fields the next method reads.
''' Many text setters uppercase their input, which the fixed comparisons such as "P", "G", 'C' and
''' 'D' depend on.
''' </summary>
Public Class ClnContas

    'Declaracao das variaveis
    Private _codigo As String
    ''' <summary>
    ''' Despite its name, this value is written only into ContasFun.formapgto by GravarFun and into
    ''' Caixa.formapgt by GravarPg2.
    ''' </summary>
    Private _banco As String
    ''' <summary>
    ''' Carries a different key depending on the method. It is the sequencia row key in the Alterar
    ''' methods and TransfDocumento, and the documento number in AtuDtCompra, DelDtCompra and
    ''' DelDtCaixa. It is also seqven in GravarFun, PVVendedor and PVVales.
    ''' </summary>
    Private _sequencia As String
    ''' <summary>
    ''' Date range pasted between quotes into the ranged queries. Most compare with &gt;= and &lt;=,
    ''' so both ends are included. SomaVenda, SomaSalario and Valor1Par use &lt; for the end, so
    ''' rows dated exactly _datafin are left out there. Set both before calling any ranged query.
    ''' </summary>
    Private _dataini As String
    Private _datafin As String
    ''' <summary>
    ''' Second, inclusive date range read only by the V_Mes_Pas subquery of ListaRank, ListaRank01
    ''' and FListaRank. It places each employee's sales in another period beside the main period's
    ''' total.
    ''' </summary>
    Private _data1 As String
    Private _data2 As String
    ''' <summary>
    ''' Entry date used by the inserts and updates. PVVendedor and PVVales also compare
    ''' contasfun.data to it for equality.
    ''' </summary>
    Private _data As String
    Private _dataPg As String
    Private _valor As String
    Private _comissao As String
    Private _valorPg As String
    Private _controle As String
    Private _descricao As String
    Private _Documento As String
    ''' <summary>
    ''' Besides being stored as a tipo column, this drives ListaCr, ListaPg and ListaR2. There it is
    ''' matched against controle, and the value "P" switches each to a payment-date variant; which
    ''' columns change differs per method.
    ''' </summary>
    Private _Tipo As String
    Private _obs As String
    Private _Ano As String            ' Ano
    ''' <summary>
    ''' Day count added to ContasP.data and datapgto by AtuDtCompra. It is pasted unquoted, so it
    ''' must be integer text; a negative value moves the dates back.
    ''' </summary>
    Private _Dias As String
    Private _Mes As String            ' Mês
    Private _Fil As String            ' Filial
    ''' <summary>
    ''' Payment-form code pasted unquoted into ListaCredF's creditos.formapgt filter, so it must be
    ''' numeric text.
    ''' </summary>
    Private _Cod_Forma As String
    Private _TipoDoc As String
    Private _valorSai As String
    ''' <summary>
    ''' Unit number. GravarFun writes it to contasfun.empresa, and GravarPg and AlterarPg write it
    ''' to contasp.unidade. TransfDocumento, PVVendedor and PVVales paste it unquoted, so it must be
    ''' numeric text there.
    ''' </summary>
    Private _Empresa As String
    ''' <summary>
    ''' Read only by SomaVenda, where "G" selects the 'VENDAS LOJA' entries instead of 'VENDAS'.
    ''' </summary>
    Private _TipFun As String
    Private _Grupo As String
    Private _Classifica As String
    Private _Condicao As String
    ''' <summary>
    ''' Cost-centre reference. GravarPlanCta stores it in CentrodeCusto.Referencia and AlterarPg
    ''' writes it into ContasP.CentrodeCusto, which is the link LstResPCta sums on.
    ''' </summary>
    Private _Referencia As String
    Private _Modelo As String
    Private _Nome As String

    'Declaração Das Propriedades
    Public Property Modelo() As String
        Get
            Return _Modelo
        End Get
        Set(ByVal value As String)
            _Modelo = value
        End Set
    End Property
    ''' <summary>
    ''' Uppercasing calls ToUpper on the incoming value, so assigning Nothing to this or any other
    ''' uppercasing setter throws a NullReferenceException.
    ''' </summary>
    Public Property Nome() As String
        Get
            Return _Nome
        End Get
        Set(ByVal value As String)
            _Nome = value.ToUpper
        End Set
    End Property

    Public Property Referencia() As String
        Get
            Return (_Referencia)
        End Get
        Set(ByVal value As String)
            _Referencia = value.ToUpper
        End Set
    End Property
    Public Property Condicao() As String
        Get
            Return (_Condicao)
        End Get
        Set(ByVal value As String)
            _Condicao = value.ToUpper
        End Set
    End Property
    Public Property Classifica() As String
        Get
            Return (_Classifica)
        End Get
        Set(ByVal value As String)
            _Classifica = value.ToUpper
        End Set
    End Property
    Public Property Grupo() As String
        Get
            Return (_Grupo)
        End Get
        Set(ByVal value As String)
            _Grupo = value.ToUpper
        End Set
    End Property
    Public Property TipFun() As String
        Get
            Return (_TipFun)
        End Get
        Set(ByVal value As String)
            _TipFun = value.ToUpper
        End Set
    End Property
    Public Property Empresa() As String
        Get
            Return (_Empresa)
        End Get
        Set(ByVal value As String)
            _Empresa = value
        End Set
    End Property
    Public Property ValorSai() As String
        Get
            Return (_valorSai)
        End Get
        Set(value As String)
            _valorSai = value
        End Set
    End Property

    Public Property TipoDoc() As String
        Get
            Return (_TipoDoc)
        End Get
        Set(ByVal value As String)
            _TipoDoc = value
        End Set
    End Property
    Public Property Cod_forma() As String
        Get
            Return (_Cod_Forma)
        End Get
        Set(ByVal value As String)
            _Cod_Forma = value.ToUpper
        End Set
    End Property
    Public Property Dias() As String
        Get
            Return (_Dias)
        End Get
        Set(ByVal value As String)
            _Dias = value
        End Set
    End Property
    ''' <summary>
    ''' Ano and Mes are pasted unquoted into the year() and month() comparisons of the ListaCred
    ''' methods, so they must hold plain integers. ToUpper leaves digits unchanged.
    ''' </summary>
    Public Property Ano() As String
        Get
            Return _Ano
        End Get
        Set(ByVal value As String)
            _Ano = value.ToUpper
        End Set
    End Property
    Public Property Mes() As String
        Get
            Return _Mes
        End Get
        Set(ByVal value As String)
            _Mes = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' ListaCredFil pastes this unquoted as creditos.unidade, so it must be numeric text.
    ''' </summary>
    Public Property Fil() As String
        Get
            Return _Fil
        End Get
        Set(ByVal value As String)
            _Fil = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' Because the setter uppercases, assigning "p" still selects the "P" branches of ListaCr,
    ''' ListaPg and ListaR2.
    ''' </summary>
    Public Property Tipo() As String
        Get
            Return _Tipo
        End Get
        Set(ByVal value As String)
            _Tipo = value.ToUpper
        End Set
    End Property
    Public Property Documento() As String
        Get
            Return _Documento
        End Get
        Set(ByVal value As String)
            _Documento = value.ToUpper
        End Set
    End Property
    Public Property Descricao() As String
        Get
            Return _descricao
        End Get
        Set(ByVal value As String)
            _descricao = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' Serves as the person code in GravarFun, GravarCr, GravarPg and GravarPg2, and as cod_fil in
    ''' AtuRankLoja. PVVendedor and PVVales paste it unquoted, so there it must be numeric text.
    ''' </summary>
    Public Property Codigo() As String
        Get
            Return _codigo
        End Get
        Set(ByVal value As String)
            _codigo = value.ToUpper
        End Set
    End Property
    Public Property banco() As String
        Get
            Return (_banco)
        End Get
        Set(ByVal value As String)
            _banco = value
        End Set
    End Property
    Public Property Data() As String
        Get
            Return (_data)
        End Get
        Set(ByVal value As String)
            _data = value
        End Set
    End Property
    Public Property Sequencia() As String
        Get
            Return (_sequencia)
        End Get
        Set(ByVal value As String)
            _sequencia = value
        End Set
    End Property
    Public Property Data1() As String
        Get
            Return _data1
        End Get
        Set(ByVal value As String)
            _data1 = value
        End Set
    End Property
    Public Property Data2() As String
        Get
            Return _data2
        End Get
        Set(ByVal value As String)
            _data2 = value
        End Set
    End Property
    Public Property DataIni() As String
        Get
            Return _dataini
        End Get
        Set(ByVal value As String)
            _dataini = value
        End Set
    End Property
    ''' <summary>
    ''' ListaR2 reads this property rather than the field; both give the same _datafin value.
    ''' </summary>
    Public Property DataFin() As String
        Get
            Return _datafin
        End Get
        Set(ByVal value As String)
            _datafin = value
        End Set
    End Property
    Public Property DataPg() As String
        Get
            Return (_dataPg)
        End Get
        Set(ByVal value As String)
            _dataPg = value
        End Set
    End Property
    Public Property Comissao() As String
        Get
            Return (_comissao)
        End Get
        Set(ByVal value As String)
            _comissao = value
        End Set
    End Property
    Public Property Valor() As String
        Get
            Return (_valor)
        End Get
        Set(ByVal value As String)
            _valor = value
        End Set
    End Property
    Public Property ValorPg() As String
        Get
            Return (_valorPg)
        End Get
        Set(ByVal value As String)
            _valorPg = value
        End Set
    End Property
    Public Property Controle() As String
        Get
            Return (_controle)
        End Get
        Set(ByVal value As String)
            _controle = value
        End Set
    End Property
    Public Property Obs() As String
        Get
            Return _obs
        End Get
        Set(ByVal value As String)
            _obs = value.ToUpper
        End Set
    End Property

    'Rotina que faz o consulta
    Public Function LstPlanCta(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Lists cost centres whose condicao starts with strDescricao through LIKE 'x%', so an
        ' empty argument matches every row with a non-null condicao. Rows are ordered by
        ' Referencia, then Grupo, then Classificacao.
        objSQL.Append("select Sequencia as Seq, Referencia as Ref, Grupo, Classificacao, Nome, Tipo, Condicao")
        objSQL.Append(" from CentrodeCusto")
        objSQL.Append(" where condicao like '" & strDescricao & "%' order by Referencia, Grupo, Classificacao")
        Return (Persiste.RetornaDataSet(objSQL.ToString))

    End Function
    ''' <summary>
    ''' Builds a cost-centre by unit matrix with one row per CentroDeCusto. Columns '1' to '9' each
    ''' hold the sum of ContasP.valorpgto paid between _dataini and _datafin for that unit and that
    ''' reference. isnull turns a unit with no payments into 0 instead of NULL. 'Total Cta' comes
    ''' back as the literal 0 on every row, and Tp and Mo carry Condicao and Modelo. Example:
    ''' payments of 100 and 50 on unit 3 for reference X inside the range give 150 in column '3' of
    ''' X's row. Units above 9 appear in no column.
    ''' </summary>
    Public Function LstResPCta(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' The nine subqueries differ only in the Unidade number and the column alias. Another unit
        ' needs another copy with its own number and alias.
        objSQL.Append(" select CentroDeCusto.Referencia, CentroDeCusto.Grupo, CentroDeCusto.Classificacao " &
                      ", (select isnull(SUM(ContasP.valorpgto),0) from ContasP where  ContasP.datapgto >= '" & _dataini & "' and ContasP.datapgto <= '" & _datafin & "' and ContasP.Unidade  = 1  and ContasP.CentroDeCusto = CentroDeCusto .Referencia ) as '1' " &
                      ", (select isnull(SUM(ContasP.valorpgto),0) from ContasP where  ContasP.datapgto >= '" & _dataini & "' and ContasP.datapgto <= '" & _datafin & "' and ContasP.Unidade  = 2  and ContasP.CentroDeCusto = CentroDeCusto .Referencia ) as '2' " &
                      ", (select isnull(SUM(ContasP.valorpgto),0) from ContasP where  ContasP.datapgto >= '" & _dataini & "' and ContasP.datapgto <= '" & _datafin & "' and ContasP.Unidade  = 3  and ContasP.CentroDeCusto = CentroDeCusto .Referencia ) as '3' " &
                      ", (select isnull(SUM(ContasP.valorpgto),0) from ContasP where  ContasP.datapgto >= '" & _dataini & "' and ContasP.datapgto <= '" & _datafin & "' and ContasP.Unidade  = 4  and ContasP.CentroDeCusto = CentroDeCusto .Referencia ) as '4' " &
                      ", (select isnull(SUM(ContasP.valorpgto),0) from ContasP where  ContasP.datapgto >= '" & _dataini & "' and ContasP.datapgto <= '" & _datafin & "' and ContasP.Unidade  = 5  and ContasP.CentroDeCusto = CentroDeCusto .Referencia ) as '5' " &
                      ", (select isnull(SUM(ContasP.valorpgto),0) from ContasP where  ContasP.datapgto >= '" & _dataini & "' and ContasP.datapgto <= '" & _datafin & "' and ContasP.Unidade  = 6  and ContasP.CentroDeCusto = CentroDeCusto .Referencia ) as '6' " &
                      ", (select isnull(SUM(ContasP.valorpgto),0) from ContasP where  ContasP.datapgto >= '" & _dataini & "' and ContasP.datapgto <= '" & _datafin & "' and ContasP.Unidade  = 7  and ContasP.CentroDeCusto = CentroDeCusto .Referencia ) as '7', " &
                      "(select isnull(SUM(ContasP.valorpgto),0) from ContasP where  ContasP.datapgto >= '" & _dataini & "' and ContasP.datapgto <= '" & _datafin & "' and ContasP.Unidade  = 8  and ContasP.CentroDeCusto = CentroDeCusto .Referencia ) as '8', " &
                      "(select isnull(SUM(ContasP.valorpgto),0) from ContasP where  ContasP.datapgto >= '" & _dataini & "' and ContasP.datapgto <= '" & _datafin & "' and ContasP.Unidade  = 9  and ContasP.CentroDeCusto = CentroDeCusto .Referencia ) as '9' ," &
                      "  0 as 'Total Cta', CentroDeCusto.Condicao as Tp, CentroDeCusto.Modelo as Mo")
        objSQL.Append(" from CentroDeCusto order by centrodecusto.referencia")
        Return (Persiste.RetornaDataSet(objSQL.ToString))

    End Function
    Public Function ListaRankLoj(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Perc adds 0.01 to both the sales total and the cota, so a zero cota never divides by
        ' zero. Sales 0 against cota 0 give 0.01*100/0.01 = 100. Sales 5000 against cota 10000
        ' give 500001/10000.01, about 50. STR(...,4,2) returns text at most four characters wide,
        ' dropping decimals to fit, so Perc is a string, not a number.
        objSQL.Append("select Filiais.nomefantasia as Loja, Filiais.cnpj, Filiais.vendas as Cota, sum(contasfun.valor) as Vendas, str( ((sum(contasfun.valor)+0.01)* 100)/(Filiais.vendas+0.01),4,2) as Perc, filiais.cod_fil")
        objSQL.Append(" from filiais, contasfun, funcionario")
        ' Cota is filiais.vendas, the value AtuRankLoja writes. Only active filiais (estatus 'A')
        ' count, with contasfun entries described 'VENDAS' and datapgto in range. A filial with no
        ' such sales drops out because the joins need matching rows. Rows are sorted by summed
        ' sales, highest first.
        objSQL.Append(" where filiais.cod_fil = funcionario.empresa and funcionario.cod_fun = contasfun.codigo and contasfun.datapgto >= '" & _dataini & "' and contasfun.datapgto <= '" & _datafin & "' and contasfun.descricao = 'VENDAS' and filiais.estatus = 'A' group by nomefantasia, cnpj, filiais.vendas, filiais.cod_fil,Filiais.vendas order by vendas desc")
        Return (Persiste.RetornaDataSet(objSQL.ToString))

    End Function
    Public Function ListaRank(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Gives one row per employee with 'VENDAS' entries paid in _dataini.._datafin, summed as
        ' Vendas and sorted highest first. V_Mes_Pas sums the same employee's 'VENDAS' over
        ' _data1.._data2. It has no isnull, so an employee with nothing in that range gets NULL
        ' there.
        objSQL.Append("select funcionario.cod_fun as Num, funcionario.apelido as nome, " &
                      "funcionario.cargo, Filiais.nomefantasia as Loja, sum(contasfun.valor) as Vendas, (Select sum(contasfun.valor) from contasfun " &
                      "where contasfun.datapgto >= '" & _data1 & "' and contasfun.datapgto <= '" & _data2 & "' and contasfun.descricao = 'VENDAS' and contasfun.codigo = funcionario.cod_fun) as V_Mes_Pas")
        objSQL.Append(" from funcionario, filiais, contasfun")
        objSQL.Append(" where funcionario.empresa = filiais.cod_fil and funcionario.cod_fun = contasfun.codigo and contasfun.datapgto >= '" & _dataini & "' and contasfun.datapgto <= '" & _datafin & "' and contasfun.descricao = 'VENDAS' group by cod_fun, apelido, cargo, nomefantasia order by vendas desc")
        Return (Persiste.RetornaDataSet(objSQL.ToString))

    End Function
    Public Function ListaRank01(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Same ranking as ListaRank without the cargo column, grouped on funcionario.cod_fun.
        objSQL.Append("select funcionario.cod_fun as Num, funcionario.apelido as nome, " &
                      "Filiais.nomefantasia as Loja, sum(contasfun.valor) as Vendas, (Select sum(contasfun.valor) from contasfun " &
                      "where contasfun.datapgto >= '" & _data1 & "' and contasfun.datapgto <= '" & _data2 & "' and contasfun.descricao = 'VENDAS' and contasfun.codigo = funcionario.cod_fun) as V_Mes_Pas")
        objSQL.Append(" from funcionario, filiais, contasfun")
        objSQL.Append(" where funcionario.empresa = filiais.cod_fil and funcionario.cod_fun = contasfun.codigo and contasfun.datapgto >= '" & _dataini & "' and contasfun.datapgto <= '" & _datafin & "' and contasfun.descricao = 'VENDAS' group by funcionario.cod_fun, apelido, nomefantasia order by vendas desc")
        Return (Persiste.RetornaDataSet(objSQL.ToString))

    End Function
    Public Function ListaRankLj(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Unlike ListaRankLoj, sales come from a correlated subquery wrapped in isnull, so each
        ' active filial is listed, with 0 when its employees sold nothing in the range. The outer
        ' FROM pairs filiais with every funcionario row, and the GROUP BY folds those copies back
        ' to one row per filial. With an empty funcionario table, no filial is returned.
        objSQL.Append(" select Filiais.nomefantasia as Loja, Filiais.cnpj, Filiais.telefone, " &
                      "isnull((select sum(contasfun.valor) from ContasFun,Funcionario  where  funcionario.empresa = filiais.cod_fil  and funcionario.Cod_Fun = ContasFun .codigo and  contasfun.datapgto >= " &
                      "'" & _dataini & "' and contasfun.datapgto <= '" & _datafin & "'  and contasfun.descricao = 'VENDAS'),0) as Vendas, filiais.numip, filiais.cod_fil")
        objSQL.Append(" from filiais, funcionario")
        objSQL.Append(" where filiais.estatus = 'A' group by nomefantasia, cnpj, filiais.telefone, filiais.numip, filiais.cod_fil order by vendas desc")
        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    Public Function ListaCx(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' strDescricao is a payment date, compared for equality after Trim. Only contasfun rows
        ' with a positive valorpgto and a matching funcionario are returned, newest data first.
        objSQL.Append("select contasfun.descricao, contasfun.valor, contasfun.Data,contasfun.sequencia as seq")
        objSQL.Append(" FROM Contasfun, funcionario")
        objSQL.Append(" WHERE contasfun.datapgto = '" & Trim(strDescricao) & "'  and contasfun.valorpgto > 0 and contasfun.codigo = funcionario.cod_fun order by data desc")

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    Public Function LivroCx(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Payables counterpart of ListaCx: ContasP rows paid on the given date with valorpgto
        ' above 0, joined to the supplier's razao. Rows whose codigo has no Fornecedor row are
        ' dropped.
        objSQL.Append(" SELECT contasp.Sequencia as Seq, contasp.Data, contasp.descricao, contasp.valor, fornecedor.razao")
        objSQL.Append(" FROM ContasP, Fornecedor ")
        objSQL.Append(" WHERE   contasp.datapgto = '" & Trim(strDescricao) & "' and fornecedor.cod_for = contasp.codigo and contasp.valorpgto > 0 order by data desc")

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    Public Function ListaCr(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' With _Tipo "P", DataPgto is shown under the Data header and rows sort by payment date,
        ' newest first. Any other _Tipo shows the entry date and sorts oldest first. Both branches
        ' keep only rows whose controle equals _Tipo and treat strDescricao as a client-name
        ' prefix, so an empty string matches every client.
        If _Tipo = "P" Then
            objSQL.Append(" SELECT contasr.tipodoc as Tipo, contasr.documento as Documento, contasr.DataPgto as Data, " &
                      " contasr.descricao as Descricao, contasr.valor as Valor, contasr.valorpgto as Recebido, cliente.nome, contasr.Sequencia as Seq")
            objSQL.Append(" FROM ContasR, Cliente ")
            objSQL.Append(" WHERE  contasr.controle = '" & _Tipo & "' and cliente.nome like '" & Trim(strDescricao) & "%' and cliente.cod_cli = contasr.codigo order by datapgto desc")
        Else
            objSQL.Append(" SELECT contasr.tipodoc as Tipo, contasr.documento as Documento, contasr.Data, " &
                      " contasr.descricao as Descricao, contasr.valor as Valor, contasr.valorpgto as Recebido, cliente.nome, contasr.Sequencia as Seq")
            objSQL.Append(" FROM ContasR, Cliente ")
            objSQL.Append(" WHERE  contasr.controle = '" & _Tipo & "' and cliente.nome like '" & Trim(strDescricao) & "%' and  cliente.cod_cli = contasr.codigo order by data")
        End If

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    Public Function ListaPg(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder
        ' Same split as ListaCr for payables, plus a filter on contasp.data between _dataini and
        ' _datafin in both branches. The "P" branch therefore selects by entry date while it shows
        ' and sorts by DataPgto. strDescricao is a supplier razao prefix.
        If _Tipo = "P" Then
            objSQL.Append(" SELECT contasp.tipodoc as Tipo, contasp.documento as Documento, contasp.DataPgto as Data, " &
                          " contasp.descricao as Descricao, contasp.valor as Valor, contasp.valorpgto as Recebido, " &
                          "fornecedor.razao, contasp.Sequencia as Seq")
            objSQL.Append(" FROM ContasP, Fornecedor ")
            objSQL.Append(" WHERE  contasp.controle = '" & _Tipo & "' and fornecedor.razao like '" & Trim(strDescricao) & "%'  and contasp.data >= '" & _dataini & "' and contasp.data <= '" & _datafin & "' and fornecedor.cod_for = contasp.codigo order by datapgto desc")
        Else
            objSQL.Append(" SELECT contasp.tipodoc as Tipo, contasp.documento as Documento, contasp.Data, " &
                         " contasp.descricao as Descricao, contasp.valor as Valor, contasp.valorpgto as Recebido, " &
                         "fornecedor.razao, contasp.Sequencia as Seq")
            objSQL.Append(" FROM ContasP, Fornecedor ")

            objSQL.Append(" WHERE  contasp.controle = '" & _Tipo & "' and " &
                          "fornecedor.razao like '" & Trim(strDescricao) & "%' and " &
                          "contasp.data >= '" & _dataini & "' and " &
                          "contasp.data <= '" & _datafin & "' and " &
                          "fornecedor.cod_for = contasp.codigo order by data")

        End If
        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    Public Function ListaPg2(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Returns open payables (controle 'A') whose entry date equals the trimmed strDescricao
        ' exactly, together with the supplier's razao.
        objSQL.Append(" SELECT contasp.tipodoc as Tipo, contasp.documento as Documento, " &
                      "contasp.descricao as Descricao, contasp.valor as Valor, " &
                      "fornecedor.razao")
        objSQL.Append(" FROM ContasP, Fornecedor ")
        objSQL.Append(" WHERE  contasp.controle = 'A' and contasp.data = '" & Trim(strDescricao) & "' and contasp.codigo =  fornecedor.cod_for")

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    Public Function ListaFun(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Lists the ContasFun entries of one employee, whose codigo is strDescricao, with data
        ' inside _dataini.._datafin inclusive. Empresa is renamed Fil, and rows come newest first.
        objSQL.Append("select tipo, descricao, valor, Data, Documento, sequencia as Seq, Empresa as Fil")
        objSQL.Append(" FROM Contasfun")
        objSQL.Append(" WHERE codigo = '" & Trim(strDescricao) & "' and data >= '" & _dataini & "' and Data <= '" & _datafin & "'" & "order by data desc")

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    Public Function ListaF(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Here strDescricao is matched against controle, not codigo. The result is every ContasFun
        ' entry in that status, whatever the person or date.
        objSQL.Append("select tipo, descricao, valor, Data, Documento, sequencia")
        objSQL.Append(" FROM Contasfun")
        objSQL.Append(" WHERE controle = '" & Trim(strDescricao) & "'  order by data desc")

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    Public Function ListaR2(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' For _Tipo "P", the valor column carries valorpgto and rows are filtered and sorted by
        ' datapgto. Otherwise the recorded valor is shown and data is used. Both branches also
        ' require controle = _Tipo for the codigo given in strDescricao.
        If _Tipo = "P" Then
            objSQL.Append(" SELECT contasr.Documento, contasr.descricao, contasr.Data, contasr.valorpgto as valor")
        Else
            objSQL.Append(" SELECT contasr.Documento, contasr.descricao, contasr.Data, contasr.valor")
        End If
        objSQL.Append(" FROM ContasR")
        If _Tipo = "P" Then
            objSQL.Append(" WHERE   contasr.codigo = '" & Trim(strDescricao) & "' and contasr.datapgto >= '" & _dataini & "' and contasr.datapgto <= '" & DataFin & "' and controle = '" & _Tipo & "' order by datapgto desc")
        Else
            objSQL.Append(" WHERE   contasr.codigo = '" & Trim(strDescricao) & "' and contasr.data >= '" & _dataini & "' and contasr.data <= '" & DataFin & "' and controle = '" & _Tipo & "' order by data desc")
        End If

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    Public Function ListaF2(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Lists paid (controle 'P') ContasFun entries for one employee code with datapgto in
        ' range. comissao appears as Perc next to both the recorded and paid amounts.
        objSQL.Append("select tipo, descricao, comissao as Perc, valor, ValorPgto,Data, Documento, sequencia")
        objSQL.Append(" FROM Contasfun")
        objSQL.Append(" WHERE controle = 'P' and codigo = '" & Trim(strDescricao) & "' and datapgto >= '" & _dataini & "' and datapgto <= '" & _datafin & "' order by datapgto desc")

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    Public Function ListaR(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Correcao adds a flat 3% of valor for each month DATEDIFF counts between data and today,
        ' with no compounding. DATEDIFF counts month boundaries crossed, so an entry made on a
        ' month's last day counts 1 on the next day. Example: valor 200 with Meses 4 gives 200 +
        ' 200*0.03*4 = 224. Only open (controle 'A') entries of the given codigo are listed.
        objSQL.Append(" SELECT contasr.Documento, contasr.descricao, contasr.Data, contasr.valor, DATEDIFF(month, data, getdate()) as Meses, (contasr.valor + ((contasr.valor * 0.03) * DATEDIFF(month, data, getdate()))) as Correcao, contasr.sequencia as Seq, Banco, Unidade as Und")
        objSQL.Append(" FROM ContasR")
        objSQL.Append(" WHERE   contasr.codigo = '" & Trim(strDescricao) & "' and controle = 'A' order by data desc")

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    Public Function ListaP(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Lists open payables (controle 'A') for one supplier code, with documento shown as
        ' Pedido, newest first.
        objSQL.Append(" SELECT contasp.Documento as Pedido, contasp.descricao,  contasp.Data, contasp.valor, contasp.sequencia")
        objSQL.Append(" FROM ContasP")
        objSQL.Append(" WHERE   contasp.codigo = '" & Trim(strDescricao) & "' and controle = 'A' order by data desc")

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    Public Function ListaP2(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Paid counterpart of ListaP: controle 'P' rows show DataPgto and valorPgto under the Data
        ' and Valor headers, newest payment first.
        objSQL.Append(" SELECT contasp.Documento, contasp.descricao,  contasp.DataPgto as Data, contasp.valorPgto as Valor, contasp.sequencia as Seq")
        objSQL.Append(" FROM ContasP")
        objSQL.Append(" WHERE   contasp.codigo = '" & Trim(strDescricao) & "' and controle = 'P' order by datapgto desc")

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    Public Function ListaCredA(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Gives daily credit totals for the month in _Ano and _Mes, both pasted unquoted. Rows are
        ' grouped on the datacred value itself. If datacred holds a time part, same-day credits at
        ' different times form separate rows.
        objSQL.Append(" select datacred as Data, sum(valor) as Valor")
        objSQL.Append("  from creditos ")
        objSQL.Append("  where year(datacred) = " & _Ano & " and month(datacred) = " & _Mes & " group by datacred")

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function

    Public Function ListaCredF(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Like ListaCredA, limited to the payment form in _Cod_Forma and joined to formapgto for
        ' its Forma name. Credits whose formapgt has no formapgto row are dropped.
        objSQL.Append(" select creditos.datacred as Data, formapgto.Forma, sum(creditos.valor) as Valor")
        objSQL.Append(" from creditos, formapgto ")
        objSQL.Append(" where creditos.formapgt = formapgto.codigo and year(datacred) = " & _Ano & " and month(datacred) = " & _Mes & " and creditos.formapgt = " & _Cod_Forma & " group by datacred, forma")

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function

    Public Function ListaCredDesc(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Picks the payment form by its descricao text rather than its code, comparing it with
        ' _descricao, which the Descricao setter has uppercased. Only positive credits are summed.
        objSQL.Append(" select creditos.datacred as Data, formapgto.Descricao, sum(creditos.valor) as Valor")
        objSQL.Append(" from creditos, formapgto ")
        objSQL.Append(" where creditos.formapgt = formapgto.codigo and year(datacred) = " & _Ano & " and creditos.valor > 0 and month(datacred) = " & _Mes & " and formapgto.descricao = '" & _descricao & "' group by datacred, descricao")

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    Public Function ListaCredFil(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' ListaCredDesc further limited to one unit, where creditos.unidade equals _Fil.
        objSQL.Append(" select creditos.datacred as Data, formapgto.Descricao, sum(creditos.valor) as Valor")
        objSQL.Append(" from creditos, formapgto ")
        objSQL.Append(" where creditos.formapgt = formapgto.codigo and creditos.unidade = " & _Fil & " and year(datacred) = " & _Ano & " and creditos.valor > 0 and month(datacred) = " & _Mes & " and formapgto.descricao = '" & _descricao & "' group by datacred, descricao")

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function

    Public Function ListaFeriados(ByRef strDescricao As String) As DataSet

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Lists all holidays in date order, whatever their estatus. Seq is the key ExcluirFeriado
        ' expects.
        objSQL.Append(" select Descricao, Data, sequencia as Seq")
        objSQL.Append(" from Feriados ")
        objSQL.Append(" order by Data")

        Return (Persiste.RetornaDataSet(objSQL.ToString))
    End Function
    'Rotina que exclui registros
    Public Sub ExcluirFu(ByVal Nome As String)

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Removes the ContasFun entries whose sequencia matches. The argument carries that key
        ' even though it is named Nome.
        objSQL.Append(" DELETE FROM contasfun ")
        objSQL.Append(" WHERE sequencia = '" & Trim(Nome) & "'")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub
    Public Sub ExcluirF(ByVal Nome As String)

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Matches documento rather than sequencia, so every ContasFun entry sharing that document
        ' number is deleted at once.
        objSQL.Append(" DELETE FROM contasfun ")
        objSQL.Append(" WHERE documento = '" & Trim(Nome) & "'")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub
    Public Sub ExcluirCr(ByVal Nome As String)

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Deletes the ContasR row with this sequencia. ExcluirR below deletes by documento
        ' instead, which can remove several rows.
        objSQL.Append(" DELETE FROM contasr ")
        objSQL.Append(" WHERE sequencia = '" & Trim(Nome) & "'")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub
    Public Sub ExcluirR(ByVal Nome As String)

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        objSQL.Append(" DELETE FROM contasr ")
        objSQL.Append(" WHERE documento = '" & Trim(Nome) & "'")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub
    Public Sub ExcluirPg(ByVal Nome As String)

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' ExcluirPg and ExcluirP mirror ExcluirCr and ExcluirR for ContasP: one by the sequencia
        ' key, the other by every row with the given documento.
        objSQL.Append(" DELETE FROM contasp ")
        objSQL.Append(" WHERE sequencia = '" & Trim(Nome) & "'")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub
    Public Sub ExcluirP(ByVal Nome As String)

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        objSQL.Append(" DELETE FROM contasP ")
        objSQL.Append(" WHERE documento = '" & Trim(Nome) & "'")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub
    Public Sub ExcluirFeriado(ByVal Nome As String)

        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Deletes the holiday whose sequencia matches, the Seq value ListaFeriados returns.
        objSQL.Append(" DELETE FROM Feriados ")
        objSQL.Append(" WHERE sequencia = '" & Trim(Nome) & "'")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub

    'Rotina que cria a tabela 
    Public Sub CriarCr()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Creates ContasR with sequencia as an identity primary key, so inserts omit it and the
        ' server numbers the rows. data and datapgto are NOT NULL, so GravarCr must send both.
        ' decimal(9,2) holds up to 9,999,999.99 and smallint up to 32767. vbTab only spaces the
        ' text. The CREATE fails if the table already exists.
        objSQL.Append(" Create table ContasR ")
        objSQL.Append(" ( ")
        objSQL.Append(" sequencia" & vbTab & "int identity primary key ")
        objSQL.Append(", data" & vbTab & vbTab & "smalldatetime" & vbTab & "not null ")
        objSQL.Append(", codigo" & vbTab & vbTab & "smallint ")
        objSQL.Append(", valor" & vbTab & vbTab & "decimal(9,2) ")
        objSQL.Append(", descricao" & vbTab & "varchar(60) ")
        objSQL.Append(", datapgto" & vbTab & "smalldatetime" & vbTab & "not null")
        objSQL.Append(", valorpgto" & vbTab & "decimal(9,2)")
        objSQL.Append(", banco" & vbTab & vbTab & "smallint")
        objSQL.Append(", documento" & vbTab & "smallint")
        objSQL.Append(", obspgto" & vbTab & vbTab & "varchar(60)")
        objSQL.Append(", controle" & vbTab & "char(1)")
        objSQL.Append(" ); ")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub
    Public Sub AlterCr()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Adds a nullable smallint Documento column to an existing contasr table; AlterPg does the
        ' same for contasp.
        objSQL.Append(" ALTER TABLE contasr ADD Documento smallint ")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub
    Public Sub AlterPg()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        objSQL.Append(" ALTER TABLE contasp ADD Documento smallint ")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub
    Public Sub CriarPg()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Same layout as CriarCr, for ContasP.
        objSQL.Append(" Create table ContasP ")
        objSQL.Append(" ( ")
        objSQL.Append(" sequencia" & vbTab & "int identity primary key ")
        objSQL.Append(", data" & vbTab & vbTab & "smalldatetime" & vbTab & "not null ")
        objSQL.Append(", codigo" & vbTab & vbTab & "smallint ")
        objSQL.Append(", valor" & vbTab & vbTab & "decimal(9,2) ")
        objSQL.Append(", descricao" & vbTab & "varchar(60) ")
        objSQL.Append(", datapgto" & vbTab & "smalldatetime" & vbTab & "not null")
        objSQL.Append(", valorpgto" & vbTab & "decimal(9,2)")
        objSQL.Append(", banco" & vbTab & vbTab & "smallint")
        objSQL.Append(", documento" & vbTab & "smallint")
        objSQL.Append(", obspgto" & vbTab & vbTab & "varchar(60)")
        objSQL.Append(", controle" & vbTab & "char(1)")
        objSQL.Append(" ); ")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub

    Public Sub GravarPlanCta()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Inserts a cost centre from the current properties. Every value, Referencia included, is
        ' sent as single-quoted text, and sequencia is not listed. Nome, Grupo, Classifica, Tipo,
        ' Condicao and Referencia arrive uppercased by their setters, while Modelo does not.
        objSQL.Append(" INSERT INTO CentrodeCusto ")
        objSQL.Append(" ( ")
        objSQL.Append(" Nome ")
        objSQL.Append(", Grupo ")
        objSQL.Append(", Classificacao ")
        objSQL.Append(", Tipo ")
        objSQL.Append(", Condicao ")
        objSQL.Append(", Referencia ")
        objSQL.Append(", Modelo ")
        objSQL.Append(" ) ")
        objSQL.Append(" VALUES ( ")
        objSQL.Append(" '" & _Nome & "' ")                    'campo já como formatado
        objSQL.Append(", '" & _Grupo & "' ")
        objSQL.Append(", '" & _Classifica & "' ")
        objSQL.Append(", '" & _Tipo & "' ")
        objSQL.Append(", '" & _Condicao & "' ")
        objSQL.Append(", '" & _Referencia & "' ")
        objSQL.Append(", '" & _Modelo & "' ")
        objSQL.Append(" ); ")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub

    Public Sub GravarFun()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Inserts one ContasFun entry with every value sent as quoted text, which SQL Server
        ' converts to the column types. Valor, ValorPg and Comissao must therefore be text it can
        ' read as numbers, and the dates text it can read as dates. formapgto takes _banco,
        ' obspgto gets a single space, and seqven takes _sequencia, the value PVVendedor and
        ' PVVales later match on.
        objSQL.Append(" INSERT INTO ContasFun ")
        objSQL.Append(" ( ")
        objSQL.Append(" data ")
        objSQL.Append(", codigo ")
        objSQL.Append(", valor ")
        objSQL.Append(", descricao ")
        objSQL.Append(", controle ")
        objSQL.Append(", datapgto ")
        objSQL.Append(", valorpgto ")
        objSQL.Append(", formapgto ")
        objSQL.Append(", obspgto ")
        objSQL.Append(", documento ")
        objSQL.Append(", tipodoc ")
        objSQL.Append(", tipo ")
        objSQL.Append(", comissao ")
        objSQL.Append(", empresa ")
        objSQL.Append(", seqven ")
        objSQL.Append(" ) ")
        objSQL.Append(" VALUES ( ")
        objSQL.Append(" '" & _data & "' ")
        objSQL.Append(", '" & _codigo & "' ")
        objSQL.Append(", '" & _valor & "' ")
        objSQL.Append(", '" & _descricao & "' ")
        objSQL.Append(", '" & _controle & "' ")
        objSQL.Append(", '" & _dataPg & "' ")
        objSQL.Append(", '" & _valorPg & "' ")
        objSQL.Append(", '" & _banco & "' ")
        objSQL.Append(", ' ' ")
        objSQL.Append(", '" & _Documento & "' ")
        objSQL.Append(", '" & _TipoDoc & "' ")
        objSQL.Append(", '" & _Tipo & "' ")
        objSQL.Append(", '" & _comissao & "' ")
        objSQL.Append(", '" & _Empresa & "' ")
        objSQL.Append(", '" & _sequencia & "' ")
        objSQL.Append(" ); ")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub
    Public Sub GravarCr()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' New receivables are written with valorpgto 0, formapgto 0 and a blank obspgto; AlterarCr
        ' is what later sets the paid amount and note. Unlike GravarFun, tipo, comissao and
        ' empresa are not written.
        objSQL.Append(" INSERT INTO ContasR ")
        objSQL.Append(" ( ")
        objSQL.Append(" data ")
        objSQL.Append(", codigo ")
        objSQL.Append(", valor ")
        objSQL.Append(", descricao ")
        objSQL.Append(", controle ")
        objSQL.Append(", datapgto ")
        objSQL.Append(", valorpgto ")
        objSQL.Append(", formapgto ")
        objSQL.Append(", obspgto ")
        objSQL.Append(", documento ")
        objSQL.Append(", tipodoc ")
        objSQL.Append(" ) ")
        objSQL.Append(" VALUES ( ")
        objSQL.Append(" '" & _data & "' ")
        objSQL.Append(", '" & _codigo & "' ")
        objSQL.Append(", '" & _valor & "' ")
        objSQL.Append(", '" & _descricao & "' ")
        objSQL.Append(", '" & _controle & "' ")
        objSQL.Append(", '" & _dataPg & "' ")
        objSQL.Append(", 0 ")
        objSQL.Append(", 0 ")
        objSQL.Append(", ' ' ")
        objSQL.Append(", '" & _Documento & "' ")
        objSQL.Append(", '" & _TipoDoc & "' ")
        objSQL.Append(" ); ")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub
    Public Sub GravarPg()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Same as GravarCr for ContasP, plus unidade from _Empresa, which LstResPCta splits
        ' payments by. CentrodeCusto is not set here; AlterarPg writes it.
        objSQL.Append(" INSERT INTO ContasP ")
        objSQL.Append(" ( ")
        objSQL.Append(" data ")
        objSQL.Append(", codigo ")
        objSQL.Append(", valor ")
        objSQL.Append(", descricao ")
        objSQL.Append(", controle ")
        objSQL.Append(", datapgto ")
        objSQL.Append(", valorpgto ")
        objSQL.Append(", formapgto ")
        objSQL.Append(", obspgto ")
        objSQL.Append(", documento ")
        objSQL.Append(", tipodoc ")
        objSQL.Append(", unidade ")
        objSQL.Append(" ) ")
        objSQL.Append(" VALUES ( ")
        objSQL.Append(" '" & _data & "' ")
        objSQL.Append(", '" & _codigo & "' ")
        objSQL.Append(", '" & _valor & "' ")
        objSQL.Append(", '" & _descricao & "' ")
        objSQL.Append(", '" & _controle & "' ")
        objSQL.Append(", '" & _dataPg & "' ")
        objSQL.Append(", 0 ")
        objSQL.Append(", 0 ")
        objSQL.Append(", ' ' ")
        objSQL.Append(", '" & _Documento & "' ")
        objSQL.Append(", '" & _TipoDoc & "' ")
        objSQL.Append(", '" & _Empresa & "' ")
        objSQL.Append(" ); ")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub

    Public Sub GravarPg2()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Writes a Caixa movement: valor and valorsaida come from Valor and ValorSai, formapgt
        ' from _banco and documento from _Documento. DelDtCaixa later deletes by that documento.
        objSQL.Append(" INSERT INTO Caixa ")
        objSQL.Append(" ( ")
        objSQL.Append(" dataoper ")
        objSQL.Append(", codigo ")
        objSQL.Append(", descricao ")
        objSQL.Append(", controle ")
        objSQL.Append(", valor ")
        objSQL.Append(", valorsaida ")
        objSQL.Append(", formapgt ")
        objSQL.Append(", documento ")
        objSQL.Append(" ) ")
        objSQL.Append(" VALUES ( ")
        objSQL.Append(" '" & _data & "' ")
        objSQL.Append(", '" & _codigo & "' ")
        objSQL.Append(", '" & _descricao & "' ")
        objSQL.Append(", '" & _controle & "' ")
        objSQL.Append(", '" & _valor & "' ")
        objSQL.Append(", '" & _valorSai & "' ")
        objSQL.Append(", '" & _banco & "' ")
        objSQL.Append(", '" & _Documento & "' ")
        objSQL.Append(" ); ")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub
    Public Sub GravarFer()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Stores every holiday with estatus 'A'.
        objSQL.Append(" INSERT INTO Feriados ")
        objSQL.Append(" ( ")
        objSQL.Append(" data ")
        objSQL.Append(", descricao ")
        objSQL.Append(", estatus ")
        objSQL.Append(" ) ")
        objSQL.Append(" VALUES ( ")
        objSQL.Append(" '" & _data & "' ")
        objSQL.Append(", '" & _descricao & "' ")
        objSQL.Append(", 'A' ")
        objSQL.Append(" ); ")

        Persiste.ExecutaComando(objSQL.ToString)
    End Sub

    'Rotina que faz a alteração
    Public Sub AlterarPlanCta()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Rewrites the cost centre whose sequencia equals _sequencia. Referencia is not in the SET
        ' list, so it keeps its inserted value and ContasP rows pointing at it stay linked.
        objSQL.Append(" UPDATE CentrodeCusto ")
        objSQL.Append(" SET ")
        objSQL.Append(" Grupo = '" & _Grupo & "'")
        objSQL.Append(", Classificacao = '" & _Classifica & "'")
        objSQL.Append(", Nome = '" & _Nome & "'")
        objSQL.Append(", Tipo = '" & _Tipo & "'")
        objSQL.Append(", Condicao = '" & _Condicao & "'")
        objSQL.Append(", Modelo = '" & _Modelo & "'")
        objSQL.Append(" WHERE ")
        objSQL.Append(" sequencia = '" & _sequencia & "' ")

        Persiste.ExecutaComando(objSQL.ToString)

    End Sub
    Public Sub AlterarFu()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Updates the ContasFun entry found by _sequencia. codigo, comissao, empresa, documento
        ' and seqven are not in the SET list and keep their inserted values. Every listed column
        ' is overwritten from the current fields, so load them all first, since an unset field is
        ' written as empty quotes.
        objSQL.Append(" UPDATE ContasFun ")
        objSQL.Append(" SET ")
        objSQL.Append(" data = '" & _data & "'")
        objSQL.Append(", valor = '" & _valor & "'")
        objSQL.Append(", descricao = '" & _descricao & "'")
        objSQL.Append(", valorpgto = '" & _valorPg & "'")
        objSQL.Append(", obspgto = '" & _obs & "'")
        objSQL.Append(", datapgto = '" & _dataPg & "'")
        objSQL.Append(", controle = '" & _controle & "'")
        objSQL.Append(", tipo = '" & _Tipo & "'")
        objSQL.Append(", tipodoc = '" & _TipoDoc & "'")
        objSQL.Append(" WHERE ")
        objSQL.Append(" sequencia = '" & _sequencia & "' ")

        Persiste.ExecutaComando(objSQL.ToString)

    End Sub
    Public Sub AlterarCr()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Same pattern for ContasR, also setting documento; tipodoc is left unchanged here.
        objSQL.Append(" UPDATE ContasR ")
        objSQL.Append(" SET ")
        objSQL.Append(" data = '" & _data & "'")
        objSQL.Append(", valor = '" & _valor & "'")
        objSQL.Append(", descricao = '" & _descricao & "'")
        objSQL.Append(", valorpgto = '" & _valorPg & "'")
        objSQL.Append(", obspgto = '" & _obs & "'")
        objSQL.Append(", datapgto = '" & _dataPg & "'")
        objSQL.Append(", controle = '" & _controle & "'")
        objSQL.Append(", documento = '" & _Documento & "'")
        objSQL.Append(" WHERE ")
        objSQL.Append(" sequencia = '" & _sequencia & "' ")

        Persiste.ExecutaComando(objSQL.ToString)

    End Sub
    Public Sub AlterarPg()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Besides the ContasR-style columns, sets unidade from _Empresa and CentrodeCusto from
        ' _Referencia. These are the two keys LstResPCta uses to place a paid amount in its unit
        ' column and cost-centre row.
        objSQL.Append(" UPDATE ContasP ")
        objSQL.Append(" SET ")
        objSQL.Append(" data = '" & _data & "'")
        objSQL.Append(", valor = '" & _valor & "'")
        objSQL.Append(", descricao = '" & _descricao & "'")
        objSQL.Append(", valorpgto = '" & _valorPg & "'")
        objSQL.Append(", obspgto = '" & _obs & "'")
        objSQL.Append(", datapgto = '" & _dataPg & "'")
        objSQL.Append(", controle = '" & _controle & "'")
        objSQL.Append(", documento = '" & _Documento & "'")
        objSQL.Append(", tipodoc = '" & _TipoDoc & "'")
        objSQL.Append(", unidade = '" & _Empresa & "'")
        objSQL.Append(", CentrodeCusto = '" & _Referencia & "'")
        objSQL.Append(" WHERE ")
        objSQL.Append(" sequencia = '" & _sequencia & "' ")

        Persiste.ExecutaComando(objSQL.ToString)

    End Sub
    Public Sub AtuRankLoja()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Stores a filial's sales target, which ListaRankLoj reads back as Cota, on the row whose
        ' cod_fil equals _codigo. _valor is pasted unquoted, so it must be a plain SQL number.
        objSQL.Append(" UPDATE filiais ")
        objSQL.Append(" SET ")
        objSQL.Append(" vendas = " & _valor & "")
        objSQL.Append(" WHERE ")
        objSQL.Append(" cod_fil = '" & _codigo & "' ")

        Persiste.ExecutaComando(objSQL.ToString)

    End Sub
    Public Sub TransfDocumento()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Moves one receivable, found by _sequencia, to the unit in _Empresa. The value is
        ' unquoted, so it must be numeric text.
        objSQL.Append(" UPDATE ContasR ")
        objSQL.Append(" SET ")
        objSQL.Append(" unidade = " & _Empresa & "")
        objSQL.Append(" WHERE ")
        objSQL.Append(" sequencia = '" & _sequencia & "' ")

        Persiste.ExecutaComando(objSQL.ToString)

    End Sub
    Public Sub AtuDtCompra()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' In SQL Server, adding a number to a smalldatetime adds that many days. With _Dias "30",
        ' data and datapgto of every ContasP row with this documento move 30 days later. documento
        ' is matched against _sequencia, so set Sequencia to the document number first.
        objSQL.Append(" update ContasP set data = data + " & _Dias & ", datapgto = datapgto + " & _Dias & " where documento = '" & _sequencia & "'")
        Persiste.ExecutaComando(objSQL.ToString)

    End Sub
    Public Sub DelDtCompra()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Deletes every ContasP row whose documento equals _sequencia, the same set AtuDtCompra
        ' shifts.
        objSQL.Append(" delete ContasP where documento = '" & _sequencia & "'")
        Persiste.ExecutaComando(objSQL.ToString)

    End Sub

    Public Sub DelDtCaixa()
        Dim Persiste As New ClConBanco
        Dim objSQL As New System.Text.StringBuilder

        ' Deletes Caixa movements by documento. GravarPg2 fills that column from _Documento, so
        ' Sequencia must carry the same number here.
        objSQL.Append(" delete caixa where documento = '" & _sequencia & "'")
        Persiste.ExecutaComando(objSQL.ToString)

    End Sub
    'Rotina que consulta o ultimo registro da tabela de bancos
    Public Function UltimoRegistro(ByVal nome As String) As SqlClient.SqlDataReader

        ' Sorts bancos by codigo descending, so the first row read holds the highest codigo. The
        ' SqlDataReader goes to the caller, which must read it and close it.
        Dim strdadoBm As String = "select banco,codigo from bancos order by codigo desc"
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)
    End Function
    'Rotina que faz a consulta  de todos os Bancos
    Public Function ListarBanco(ByVal nome As String) As SqlClient.SqlDataReader

        ' Returns every column and row of bancos as a reader, in no set order since there is no
        ' ORDER BY.
        Dim strdadoBm As String = "select * from bancos "
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)

    End Function
    'Rotina que retorna os registros
    Public Function PesqContasP(ByVal nome As String) As SqlClient.SqlDataReader

        ' Returns the full ContasP row whose sequencia matches the trimmed argument. PesqContasR
        ' and PesqContasF do the same for ContasR and ContasFun.
        Dim strdadoBm As String = "select * from contasp where sequencia = '" & Trim(nome) & "'"
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)

    End Function
    Public Function PesqContasR(ByVal nome As String) As SqlClient.SqlDataReader

        Dim strdadoBm As String = "select * from contasr where sequencia = '" & Trim(nome) & "'"
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)

    End Function
    Public Function PesqContasF(ByVal nome As String) As SqlClient.SqlDataReader

        Dim strdadoBm As String = "select * from contasfun where sequencia = '" & Trim(nome) & "'"
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)

    End Function
    Public Function Calc13V(ByVal nome As String) As SqlClient.SqlDataReader
        ' Totals one employee's 'VENDAS' with data inside _dataini.._datafin, both ends included.
        ' SUM over no rows yields NULL, which the reader returns as DBNull, so test for it before
        ' converting.
        Dim strdadoBm As String = "select sum(valor) as valor from contasfun where descricao = 'VENDAS' and codigo = '" & Trim(nome) & "' and data >= '" & _dataini & "' and data <= '" & _datafin & "'"
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)

    End Function
    Public Function SomaVenda(ByVal nome As String) As SqlClient.SqlDataReader

        Dim strdadoBm As String
        ' TipFun "G" sums 'VENDAS LOJA' entries, any other value sums 'VENDAS'. Here the end date
        ' is exclusive, unlike Calc13V. A range from the first day of one month to the first day
        ' of the next therefore covers exactly that month.
        If _TipFun = "G" Then
            strdadoBm = "select sum(valor) as valor from contasfun where descricao = 'VENDAS LOJA' and codigo = '" & Trim(nome) & "' and data >= '" & _dataini & "' and data < '" & _datafin & "'"
        Else
            strdadoBm = "select sum(valor) as valor from contasfun where descricao = 'VENDAS' and codigo = '" & Trim(nome) & "' and data >= '" & _dataini & "' and data < '" & _datafin & "'"
        End If
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)

    End Function
    Public Function SomaSalario(ByVal nome As String) As SqlClient.SqlDataReader
        ' Sums 'SALÁRIO' entries, with the accented text as written, over the range with an
        ' exclusive end.
        Dim strdadoBm As String = "select sum(valor) as valor from contasfun where descricao = 'SALÁRIO' and codigo = '" & Trim(nome) & "' and data >= '" & _dataini & "' and data < '" & _datafin & "'"
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)

    End Function
    Public Function Calc13S(ByVal nome As String) As SqlClient.SqlDataReader
        ' Same sum as SomaSalario, but with an inclusive end date.
        Dim strdadoBm As String = "select sum(valor) as Valor from contasfun where descricao = 'SALÁRIO' and codigo = '" & Trim(nome) & "' and data >= '" & _dataini & "' and data <= '" & _datafin & "'"
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)

    End Function
    Public Function Valor1Par(ByVal nome As String) As SqlClient.SqlDataReader
        ' Sums valorpgto, the amount paid, rather than valor, for '1A PARCELA 13O SAL' entries in
        ' the half-open range.
        Dim strdadoBm As String = "select sum(valorpgto) as Valor from contasfun where descricao = '1A PARCELA 13O SAL' and codigo = '" & Trim(nome) & "' and data >= '" & _dataini & "' and data < '" & _datafin & "'"
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)

    End Function
    Public Function PVVendedor(ByVal nome As String) As SqlClient.SqlDataReader
        ' Finds the ContasFun rows GravarFun wrote for one sale: documento from the argument, and
        ' data, empresa, codigo and seqven from the fields. The last three are pasted unquoted, so
        ' Empresa, Codigo and Sequencia must be numeric text. PVVales runs the identical query.
        Dim strdadoBm As String = "select * from contasfun where documento = '" & Trim(nome) & "' and data = '" & _data & "' and empresa = " & _Empresa & " and codigo = " & _codigo & " and seqven = " & _sequencia
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)

    End Function

    Public Function PVVales(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strdadoBm As String = "select * from contasfun where documento = '" & Trim(nome) & "' and data = '" & _data & "' and empresa = " & _Empresa & " and codigo = " & _codigo & " and seqven = " & _sequencia
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)

    End Function
    Public Function FListaRank(ByVal nome As String) As SqlClient.SqlDataReader
        ' Reader form of ListaRank, with the same columns, ranges and ordering.
        Dim strdadoBm As String = "select funcionario.cod_fun as Num, funcionario.apelido as nome, funcionario.cargo, Filiais.nomefantasia as Loja, " &
                                  "sum(contasfun.valor) as Vendas, (Select sum(contasfun.valor) from contasfun " &
                                  "where contasfun.datapgto >= '" & _data1 & "' and contasfun.datapgto <= '" & _data2 & "' " &
                                  "and contasfun.descricao = 'VENDAS' and contasfun.codigo = funcionario.cod_fun) as V_Mes_Pas " &
                                  " from funcionario, filiais, contasfun " &
                                  " where funcionario.empresa = filiais.cod_fil and funcionario.cod_fun = contasfun.codigo " &
                                  "and contasfun.datapgto >= '" & _dataini & "' and contasfun.datapgto <= '" & _datafin & "' " &
                                  "and contasfun.descricao = 'VENDAS' group by cod_fun, apelido, cargo, nomefantasia order by vendas desc"
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)

    End Function

    Public Function PesqPlanCta(ByVal nome As String) As SqlClient.SqlDataReader
        ' Returns one cost centre by sequencia, the key AlterarPlanCta updates by.
        Dim strdadoBm As String = "select * from CentrodeCusto where sequencia = '" & Trim(nome) & "'"
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)
    End Function

    Public Function FPlanCta(ByVal nome As String) As SqlClient.SqlDataReader
        ' Returns all cost centres of one grupo, ordered by Referencia.
        Dim strdadoBm As String = "select * from CentrodeCusto where grupo = '" & Trim(nome) & "' order by Referencia"
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)
    End Function
    Public Function FiltroPlanCta(ByVal nome As String) As SqlClient.SqlDataReader
        ' GROUP BY on Grupo alone yields each distinct grupo once. The D and C variants below
        ' limit it to condicao 'D' or 'C', values the Condicao setter stores uppercased.
        Dim strdadoBm As String = "select Grupo from CentrodeCusto group by Grupo"
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)
    End Function
    Public Function FiltroPlanCtaD(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strdadoBm As String = "select Grupo from CentrodeCusto where condicao = 'D' group by Grupo"
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)
    End Function
    Public Function FiltroPlanCtaC(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strdadoBm As String = "select Grupo from CentrodeCusto  where condicao = 'C' group by Grupo"
        Dim Persiste As New ClConBanco

        Return Persiste.RetornaDataReader(strdadoBm.ToString)
    End Function
End Class
