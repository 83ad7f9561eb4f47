' Builds SQL text for the CadFranquias register and for period reports over FechaFranq,
' FechaFranqPa and FechaFranqEst, then hands it to ClConBanco, which returns a DataSet or a
' SqlDataReader or runs the command. The report methods read the period from DatIni and DatFin,
' and LstFraEst also reads Grupo, so callers set those properties before calling them. Alterar
' likewise needs Codigo, Roildis and Mark set first. Every value taken from a property or argument
' passes through EscapaTexto before it is placed inside quotes, and each call creates its own
' ClConBanco.
Imports System.Text

Public Class ClnFranquias1

    Private _Mes As String
    Private _Ano As String
    Private _DatIni As String
    Private _DatFin As String
    Private _Grupo As String
    Private _razao As String
    Private _nomefantasia As String
    Private _cnpj As String
    Private _inscest As String
    Private _endereco As String
    Private _bairro As String
    Private _cidade As String
    Private _estado As String
    Private _cep As String
    Private _telefone As String
    Private _email As String
    Private _Roildis As String
    Private _Mark As String


    Private _Codigo As String


    Public Property Codigo() As String
        Get
            Return _Codigo
        End Get
        Set(ByVal value As String)
            _Codigo = value
        End Set
    End Property


    Public Property Roildis() As String
        Get
            Return _Roildis
        End Get
        Set(ByVal value As String)
            _Roildis = value
        End Set
    End Property
    Public Property Mark() As String
        Get
            Return _Mark
        End Get
        Set(ByVal value As String)
            _Mark = value
        End Set
    End Property

    Public Property Grupo() As String
        Get
            Return _Grupo
        End Get
        Set(ByVal value As String)
            _Grupo = value
        End Set
    End Property
    Public Property Mes() As String
        Get
            Return _Mes
        End Get
        Set(ByVal value As String)
            _Mes = value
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
    Public Property DatIni() As String
        Get
            Return _DatIni
        End Get
        Set(ByVal value As String)
            _DatIni = value
        End Set
    End Property
    Public Property DatFin() As String
        Get
            Return _DatFin
        End Get
        Set(ByVal value As String)
            _DatFin = value
        End Set
    End Property

    ''' <summary>
    ''' Doubles each single quote so the value stays inside its SQL literal, e.g. copo d'agua
    ''' becomes copo d''agua. Nothing passes through unchanged, and the &amp; concatenation then
    ''' inserts it as empty text.
    ''' </summary>
    Private Shared Function EscapaTexto(ByVal valor As String) As String
        If valor Is Nothing Then Return Nothing
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Runs a prefix search on Nome. The argument is trimmed, so "  Loja " gives Nome like 'Loja%'.
    ''' An empty argument matches every non-null name.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet
        Dim sql As New StringBuilder
        Dim mConexao As ClConBanco
        sql.Append(" SELECT  Nome, Cnpj, Sequencia as Seq, Roildis, Mark")
        sql.Append(" FROM CadFranquias ")
        sql.Append(" WHERE Nome like '" & EscapaTexto(Trim(strDescricao)) & "%' order by nome")
        mConexao = New ClConBanco()
        Return mConexao.RetornaDataSet(sql.ToString())
    End Function
    ''' <summary>
    ''' Lists active franchises (Estatus 'A') by name. Three columns come from the same correlated
    ''' sum of FechaFranq.valor over the inclusive DatIni to DatFin range: Valor is the sum,
    ''' Royalties is the sum times roildis/100, and Marketing is the sum times Mark/100. Because of
    ''' isnull, a franchise with no rows in the period shows Valor 0 rather than NULL.
    ''' </summary>
    Public Function LstFranqGer(ByRef strDescricao As String) As DataSet
        Dim sql As New StringBuilder
        Dim mConexao As ClConBanco
        sql.Append(" select CadFranquias.cnpj, CadFranquias.Nome,")
        sql.Append(" (select isnull(sum(FechaFranq.valor),0) from FechaFranq where FechaFranq.data >= '" & EscapaTexto(_DatIni) & "'")
        sql.Append(" and FechaFranq.data <= '" & EscapaTexto(_DatFin) & "'")
        sql.Append(" and FechaFranq.cnpj = CadFranquias.CNPJ) as Valor,")
        sql.Append(" (select isnull(sum(FechaFranq.valor),0) from FechaFranq where FechaFranq.data >= '" & EscapaTexto(_DatIni) & "'")
        sql.Append(" and FechaFranq.data <= '" & EscapaTexto(_DatFin) & "' and FechaFranq.cnpj = CadFranquias.CNPJ) ")
        ' The parenthesised subquery repeats the Valor total, so Royalties is that same period
        ' total scaled by roildis.
        sql.Append(" * (cadfranquias.roildis/100) as Royalties, ")
        sql.Append("(select isnull(sum(FechaFranq.valor),0) from FechaFranq where FechaFranq.data >= '" & EscapaTexto(_DatIni) & "'")
        sql.Append(" and FechaFranq.data <= '" & EscapaTexto(_DatFin) & "'")
        sql.Append(" and FechaFranq.cnpj = CadFranquias.CNPJ) ")
        sql.Append(" * (cadfranquias.Mark/100) as Marketing, CadFranquias.Sequencia as Seq")
        sql.Append(" from  CadFranquias where CadFranquias.Estatus = 'A' order by CadFranquias.Nome")
        mConexao = New ClConBanco()
        Return mConexao.RetornaDataSet(sql.ToString())
    End Function
    ''' <summary>
    ''' Returns detail rows for the franchise whose cnpj is in strDescricao, ordered by date. Only
    ''' day(data) is returned, so a range spanning two months repeats Dia numbers.
    ''' </summary>
    Public Function LstFranqUni(ByRef strDescricao As String) As DataSet
        Dim sql As New StringBuilder
        Dim mConexao As ClConBanco
        sql.Append(" select day(data) as Dia,")
        ' '01' gives Dinheiro and '04' gives Débito. Any other code, NULL included, falls to
        ' Outro.
        sql.Append(" opccupom = case opccupom when '01' then 'Dinheiro' when '02' then 'Cheque' when '03' then 'Crédito' when '04' then 'Débito' else 'Outro' end, ")
        sql.Append(" Valor from FechaFranq where FechaFranq.data >= '" & EscapaTexto(_DatIni) & "'")
        sql.Append(" and FechaFranq.data <= '" & EscapaTexto(_DatFin) & "'")
        sql.Append(" and FechaFranq.cnpj = '" & EscapaTexto(strDescricao) & "' order by data ")
        mConexao = New ClConBanco()
        Return mConexao.RetornaDataSet(sql.ToString())
    End Function
    ''' <summary>
    ''' GROUP BY data returns one row per day, not a single period total. PA is Pecas divided by
    ''' Clientes for the day, or 0 when the day has no customers recorded.
    ''' </summary>
    Public Function LstFranqPA(ByRef strDescricao As String) As DataSet
        Dim sql As New StringBuilder
        Dim mConexao As ClConBanco
        ' The rows carry no date column and, with no ORDER BY, come back in whatever order the
        ' server returns.
        sql.Append(" select isnull(sum(Clientes),0) as Clientes, isnull(sum(Pecas),0) as Pecas, isnull(sum(Pecas)/nullif(sum(Clientes),0),0) as PA from FechaFranqPa where FechaFranqpa.data >= '" & EscapaTexto(_DatIni) & "'")
        sql.Append(" and FechaFranqpa.data <= '" & EscapaTexto(_DatFin) & "'")
        sql.Append(" and FechaFranqpa.cnpj = '" & EscapaTexto(strDescricao) & "' group by data")
        mConexao = New ClConBanco()
        Return mConexao.RetornaDataSet(sql.ToString())
    End Function
    ''' <summary>
    ''' Totals Venda and Recebimento per product group for one franchise over the period. The comma
    ''' join keeps only rows whose Grupo matches a Familias.codigo. Gr is the code that LstFraEst
    ''' compares with Grupo.
    ''' </summary>
    Public Function LstFranqEst(ByRef strDescricao As String) As DataSet
        Dim sql As New StringBuilder
        Dim mConexao As ClConBanco
        sql.Append(" select FechaFranqEst .Grupo as Gr,Familias.descricao as Grupo, isnull(sum(Venda),0) as Venda, isnull(sum(Recebimento),0) as Recebimento from FechaFranqEst,Familias ")
        sql.Append(" where FechaFranqEst.data >= '" & EscapaTexto(_DatIni) & "'")
        sql.Append(" and FechaFranqEst.data <= '" & EscapaTexto(_DatFin) & "'")
        sql.Append(" and FechaFranqEst.cnpj = '" & EscapaTexto(strDescricao) & "'  and FechaFranqEst .Grupo = Familias.codigo ")
        sql.Append(" group by  FechaFranqEst .Grupo,Familias.descricao ")

        mConexao = New ClConBanco()
        Return mConexao.RetornaDataSet(sql.ToString())
    End Function
    ''' <summary>
    ''' Sums per barcode for the franchise and for the group held in Grupo. Barcodes with no
    ''' matching Produtos.codbarras drop out of the join.
    ''' </summary>
    Public Function LstFraEst(ByRef strDescricao As String) As DataSet
        Dim sql As New StringBuilder
        Dim mConexao As ClConBanco
        sql.Append(" select FechaFranqEst.Barras,Produtos.Descricao, isnull(sum(FechaFranqEst.Venda),0) as Venda, isnull(sum(FechaFranqEst.Recebimento),0) as Recebimento from FechaFranqEst,Produtos ")
        sql.Append(" where FechaFranqEst.data >= '" & EscapaTexto(_DatIni) & "'")
        sql.Append(" and FechaFranqEst.data <= '" & EscapaTexto(_DatFin) & "'")
        sql.Append(" and FechaFranqEst.cnpj = '" & EscapaTexto(strDescricao) & "'  and FechaFranqEst .Barras = Produtos.codbarras and FechaFranqEst.grupo = '" & EscapaTexto(_Grupo) & "'")
        sql.Append(" group by  FechaFranqEst.barras,produtos.descricao")

        mConexao = New ClConBanco()
        Return mConexao.RetornaDataSet(sql.ToString())
    End Function
    Public Function ListarFranquias(ByVal nome As String) As SqlClient.SqlDataReader
        Dim mConexao As ClConBanco
        ' The argument is matched against sequencia, not a name. The reader comes straight from
        ' ClConBanco, so closing it is left to the caller.
        Dim sql As String = "select * from cadfranquias where sequencia = '" & EscapaTexto(Trim(nome)) & "'"
        mConexao = New ClConBanco
        Return mConexao.RetornaDataReader(sql.ToString())
    End Function
    ''' <summary>
    ''' Writes only roildis and mark, as quoted text, to the row whose sequencia equals Codigo. If
    ''' no row matches, nothing changes.
    ''' </summary>
    Public Sub Alterar()
        Dim mConexao As ClConBanco
        Dim sql As New StringBuilder
        sql.Append(" UPDATE cadfranquias ")
        sql.Append(" SET ")
        sql.Append(" roildis = '" & EscapaTexto(_Roildis) & "' ")
        sql.Append(", mark = '" & EscapaTexto(_Mark) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" sequencia = '" & EscapaTexto(_Codigo) & "' ")
        mConexao = New ClConBanco
        mConexao.ExecutaComando(sql.ToString)
    End Sub


End Class
