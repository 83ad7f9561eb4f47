''' <summary>
''' Keeps one payment-method record of the FormaPgto table as string properties and builds SQL text
''' for it, run through a new ClConBanco on each call. The Codigo property is the key for two
''' separate columns: Gravar, Alterar, Excluir and PesqForma work with codigo, while GravarAdm,
''' AlterarAdm and PesqFormaAdm work with codadm. Gravar leaves codigo to the table, but GravarAdm
''' writes Codigo into codadm and skips banco. AlterarAdm changes only a subset of columns. All
''' values are embedded as quoted literals escaped by TrataAspas, and list screens get DataSets
''' while lookups get SqlDataReaders.
''' </summary>
Public Class ClnFormaPgt

    Private _nome As String
    Private _forma As String
    Private _Tipoforma As String
    Private _OpcCupom As String
    Private _prazo As String
    Private _taxa As String
    Private _credito As String
    Private _banco As String
    Private _codigo As String
    Private _Aluguel As String
    Private _Desconto As String
    Private _Estatus As String
    Private _DataDisp As String
    ''' <summary>
    ''' Backs the gercred column in every insert and update.
    ''' </summary>
    Private _GerCredito As String
    Private _DispOrc As String
    Private _SomaFec As String
    Private _Descricao As String
    Private _Atualizacao As String

    ''' <summary>
    ''' Doubles each single quote so "CARTAO D'OURO" is sent as 'CARTAO D''OURO'; Nothing passes
    ''' through and is concatenated as an empty string, giving ''.
    ''' </summary>
    Private Shared Function TrataAspas(ByVal valor As String) As String
        If valor Is Nothing Then Return valor
        Return valor.Replace("'", "''")
    End Function

    Public Property Atualizacao() As String
        Get

            Return _Atualizacao

        End Get
        Set(ByVal value As String)

            _Atualizacao = value

        End Set
    End Property
    Public Property Descricao() As String
        Get

            Return _Descricao

        End Get
        Set(ByVal value As String)

            ' This and the other upper-casing setters call ToUpper, so assigning Nothing throws
            ' NullReferenceException; Forma, Prazo, Taxa and the other plain setters store the
            ' value unchanged.
            _Descricao = value.ToUpper

        End Set
    End Property
    Public Property SomaFec() As String
        Get

            Return _SomaFec

        End Get
        Set(ByVal value As String)

            _SomaFec = value.ToUpper

        End Set
    End Property
    Public Property DispOrc() As String
        Get

            Return _DispOrc

        End Get
        Set(ByVal value As String)

            _DispOrc = value.ToUpper

        End Set
    End Property
    Public Property GerCredito() As String
        Get

            Return _GerCredito

        End Get
        Set(ByVal value As String)

            _GerCredito = value.ToUpper

        End Set
    End Property
    Public Property Nome() As String
        Get

            Return _nome

        End Get
        Set(ByVal value As String)

            _nome = value.ToUpper

        End Set

    End Property
    Public Property Banco() As String
        Get

            Return _banco

        End Get
        Set(ByVal value As String)

            _banco = value.ToUpper

        End Set

    End Property
    Public Property Forma() As String
        Get

            Return _forma

        End Get
        Set(ByVal value As String)

            _forma = value

        End Set

    End Property
    Public Property OpcCupom() As String
        Get

            Return _OpcCupom

        End Get
        Set(ByVal value As String)

            _OpcCupom = value

        End Set

    End Property
    Public Property tipoForma() As String
        Get

            Return _Tipoforma

        End Get
        Set(ByVal value As String)

            ' Upper-cased on set, so a caller assigning "v" still matches the TipoForma = 'V'
            ' filter in ListaAdm.
            _Tipoforma = value.ToUpper

        End Set
    End Property
    Public Property Codigo() As String
        Get

            Return _codigo

        End Get
        Set(ByVal value As String)

            _codigo = value

        End Set
    End Property
    Public Property Credito() As String
        Get

            Return _credito

        End Get
        Set(ByVal value As String)

            _credito = value

        End Set
    End Property
    Public Property Prazo() As String
        Get

            Return _prazo

        End Get
        Set(ByVal value As String)

            _prazo = value

        End Set
    End Property
    Public Property Aluguel() As String
        Get

            Return _Aluguel

        End Get
        Set(ByVal value As String)

            _Aluguel = value

        End Set
    End Property
    Public Property Taxa() As String
        Get

            Return _taxa

        End Get
        Set(ByVal value As String)

            _taxa = value

        End Set
    End Property
    Public Property Desconto() As String
        Get

            Return _Desconto

        End Get
        Set(ByVal value As String)

            _Desconto = value

        End Set
    End Property
    Public Property Estatus() As String
        Get

            Return _Estatus

        End Get
        Set(ByVal value As String)

            ' Stored as given, unlike ClnFiliais.Estatus; ListaAdm only returns rows whose estatus
            ' matches 'A'.
            _Estatus = value

        End Set
    End Property
    Public Property DataDisp() As String
        Get

            Return _DataDisp

        End Get
        Set(ByVal value As String)

            _DataDisp = value.ToUpper

        End Set
    End Property
    ''' <summary>
    ''' Prefix search on forma: the input is trimmed, quote-escaped and followed by %, so an empty
    ''' input lists every payment method ordered by forma.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As System.Data.DataSet


        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" SELECT codigo, forma, prazo, taxa, credito, banco, aluguel, datadisp, somafec")
        strSql.Append(" FROM FormaPgto ")
        strSql.Append(" WHERE forma like '" & TrataAspas(Trim(strDescricao)) & "%'" & "  order by forma")

        banco = New ClConBanco

        Return banco.RetornaDataSet(strSql.ToString)

    End Function
    ''' <summary>
    ''' Here the text is an exact match on atualizacao, not a name prefix, and only rows with
    ''' TipoForma 'V' and estatus 'A' are returned.
    ''' </summary>
    Public Function ListaAdm(ByRef strDescricao As String) As System.Data.DataSet


        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" SELECT codigo, forma, prazo, credito, datadisp, estatus, desconto")
        strSql.Append(" FROM FormaPgto ")
        strSql.Append(" WHERE atualizacao = '" & TrataAspas(Trim(strDescricao)) & "' and TipoForma = 'V' and estatus = 'A' order by forma")

        banco = New ClConBanco

        Return banco.RetornaDataSet(strSql.ToString)

    End Function
    ''' <summary>
    ''' Deletes by codigo, so a row created by GravarAdm is found only if its codigo column equals
    ''' that text, not its codadm.
    ''' </summary>
    Public Sub Excluir(ByVal Nome As String)

        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" DELETE FROM FormaPgto ")
        strSql.Append(" WHERE codigo = '" & TrataAspas(Trim(Nome)) & "'")


        banco = New ClConBanco
        banco.ExecutaComando(strSql.ToString)

    End Sub
    ''' <summary>
    ''' Inserts every field except codigo and codadm, so the row gets its codigo from the table;
    ''' UltimoRegistro lists codes in descending order for reading it back. GerCredito goes to
    ''' gercred.
    ''' </summary>
    Public Sub Gravar()

        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" INSERT INTO FormaPgto ")
        strSql.Append(" ( ")
        strSql.Append(" forma ")
        strSql.Append(", taxa ")
        strSql.Append(", credito ")
        strSql.Append(", prazo ")
        strSql.Append(", banco ")
        strSql.Append(", aluguel ")
        strSql.Append(", estatus ")
        strSql.Append(", datadisp ")
        strSql.Append(", desconto ")
        strSql.Append(", tipoforma ")
        strSql.Append(", opccupom ")
        strSql.Append(", gercred ")
        strSql.Append(", disporc ")
        strSql.Append(", somafec ")
        strSql.Append(", descricao ")
        strSql.Append(", atualizacao ")
        strSql.Append(" ) ")
        strSql.Append(" VALUES ( ")
        strSql.Append(" '" & TrataAspas(_forma) & "' ")
        strSql.Append(", '" & TrataAspas(_taxa) & "' ")
        strSql.Append(", '" & TrataAspas(_credito) & "' ")
        strSql.Append(", '" & TrataAspas(_prazo) & "' ")
        strSql.Append(", '" & TrataAspas(_banco) & "' ")
        strSql.Append(", '" & TrataAspas(_Aluguel) & "' ")
        strSql.Append(", '" & TrataAspas(_Estatus) & "' ")
        strSql.Append(", '" & TrataAspas(_DataDisp) & "' ")
        strSql.Append(", '" & TrataAspas(_Desconto) & "' ")
        strSql.Append(", '" & TrataAspas(_Tipoforma) & "' ")
        strSql.Append(", '" & TrataAspas(_OpcCupom) & "' ")
        strSql.Append(", '" & TrataAspas(_GerCredito) & "' ")
        strSql.Append(", '" & TrataAspas(_DispOrc) & "' ")
        strSql.Append(", '" & TrataAspas(_SomaFec) & "' ")
        strSql.Append(", '" & TrataAspas(_Descricao) & "' ")
        strSql.Append(", '" & TrataAspas(_Atualizacao) & "' ")
        strSql.Append(" ); ")


        banco = New ClConBanco
        banco.ExecutaComando(strSql.ToString)


    End Sub
    ''' <summary>
    ''' Differs from Gravar in two columns: banco is omitted and Codigo is written to codadm, which
    ''' AlterarAdm and PesqFormaAdm then search on.
    ''' </summary>
    Public Sub GravarAdm()

        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" INSERT INTO FormaPgto ")
        strSql.Append(" ( ")
        strSql.Append(" forma ")
        strSql.Append(", taxa ")
        strSql.Append(", credito ")
        strSql.Append(", prazo ")
        strSql.Append(", aluguel ")
        strSql.Append(", estatus ")
        strSql.Append(", datadisp ")
        strSql.Append(", desconto ")
        strSql.Append(", tipoforma ")
        strSql.Append(", opccupom ")
        strSql.Append(", gercred ")
        strSql.Append(", disporc ")
        strSql.Append(", somafec ")
        strSql.Append(", descricao ")
        strSql.Append(", atualizacao ")
        strSql.Append(", codadm ")
        strSql.Append(" ) ")
        strSql.Append(" VALUES ( ")
        strSql.Append(" '" & TrataAspas(_forma) & "' ")
        strSql.Append(", '" & TrataAspas(_taxa) & "' ")
        strSql.Append(", '" & TrataAspas(_credito) & "' ")
        strSql.Append(", '" & TrataAspas(_prazo) & "' ")
        strSql.Append(", '" & TrataAspas(_Aluguel) & "' ")
        strSql.Append(", '" & TrataAspas(_Estatus) & "' ")
        strSql.Append(", '" & TrataAspas(_DataDisp) & "' ")
        strSql.Append(", '" & TrataAspas(_Desconto) & "' ")
        strSql.Append(", '" & TrataAspas(_Tipoforma) & "' ")
        strSql.Append(", '" & TrataAspas(_OpcCupom) & "' ")
        strSql.Append(", '" & TrataAspas(_GerCredito) & "' ")
        strSql.Append(", '" & TrataAspas(_DispOrc) & "' ")
        strSql.Append(", '" & TrataAspas(_SomaFec) & "' ")
        strSql.Append(", '" & TrataAspas(_Descricao) & "' ")
        strSql.Append(", '" & TrataAspas(_Atualizacao) & "' ")
        ' Codigo supplies codadm here, while in Alterar, Excluir and PesqForma the same property
        ' is matched against codigo.
        strSql.Append(", '" & TrataAspas(_codigo) & "' ")
        strSql.Append(" ); ")


        banco = New ClConBanco
        banco.ExecutaComando(strSql.ToString)


    End Sub
    ''' <summary>
    ''' Rewrites every column that Gravar inserts, for the row whose codigo equals Codigo; codadm is
    ''' never changed. If no row matches, nothing is updated.
    ''' </summary>
    Public Sub Alterar()

        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" UPDATE FormaPgto ")
        strSql.Append(" SET ")
        strSql.Append(" forma = '" & TrataAspas(_forma) & "'")
        strSql.Append(", credito = '" & TrataAspas(_credito) & "'")
        strSql.Append(", prazo = '" & TrataAspas(_prazo) & "'")
        strSql.Append(", taxa = '" & TrataAspas(_taxa) & "'")
        strSql.Append(", banco = '" & TrataAspas(_banco) & "'")
        strSql.Append(", aluguel = '" & TrataAspas(_Aluguel) & "'")
        strSql.Append(", estatus = '" & TrataAspas(_Estatus) & "'")
        strSql.Append(", datadisp = '" & TrataAspas(_DataDisp) & "'")
        strSql.Append(", desconto = '" & TrataAspas(_Desconto) & "'")
        strSql.Append(", tipoforma = '" & TrataAspas(_Tipoforma) & "'")
        strSql.Append(", opccupom = '" & TrataAspas(_OpcCupom) & "'")
        strSql.Append(", gercred = '" & TrataAspas(_GerCredito) & "'")
        strSql.Append(", disporc = '" & TrataAspas(_DispOrc) & "'")
        strSql.Append(", somafec = '" & TrataAspas(_SomaFec) & "'")
        strSql.Append(", descricao = '" & TrataAspas(_Descricao) & "'")
        strSql.Append(", atualizacao = '" & TrataAspas(_Atualizacao) & "'")
        strSql.Append(" WHERE ")
        strSql.Append(" codigo = '" & TrataAspas(_codigo) & "' ")


        banco = New ClConBanco
        banco.ExecutaComando(strSql.ToString)


    End Sub
    ''' <summary>
    ''' Changes only forma, estatus, datadisp, gercred, descricao, desconto and atualizacao, so
    ''' taxa, credito, prazo, aluguel, banco, tipoforma, opccupom, disporc and somafec keep their
    ''' stored values. The row is found by codadm, matching what GravarAdm wrote.
    ''' </summary>
    Public Sub AlterarAdm()

        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" UPDATE FormaPgto ")
        strSql.Append(" SET ")
        strSql.Append(" forma = '" & TrataAspas(_forma) & "'")
        strSql.Append(", estatus = '" & TrataAspas(_Estatus) & "'")
        strSql.Append(", datadisp = '" & TrataAspas(_DataDisp) & "'")
        strSql.Append(", gercred = '" & TrataAspas(_GerCredito) & "'")
        strSql.Append(", descricao = '" & TrataAspas(_Descricao) & "'")
        strSql.Append(", desconto = '" & TrataAspas(_Desconto) & "'")
        strSql.Append(", atualizacao = '" & TrataAspas(_Atualizacao) & "'")
        strSql.Append(" WHERE ")
        strSql.Append(" codadm = '" & TrataAspas(_codigo) & "' ")


        banco = New ClConBanco
        banco.ExecutaComando(strSql.ToString)


    End Sub
    ''' <summary>
    ''' Sorted by codigo descending, so the first row read holds the highest code and its forma.
    ''' </summary>
    Public Function UltimoRegistro(ByVal nome As String) As System.Data.SqlClient.SqlDataReader

        Dim strQuery As String = "select forma,codigo from formapgto order by codigo desc"
        Dim banco As WeldaVex.ClConBanco
        banco = New ClConBanco
        Return banco.RetornaDataReader(strQuery.ToString)

    End Function
    ''' <summary>
    ''' Returns all columns of all payment methods in one forward-only reader; close it after
    ''' reading, because it holds its connection while open.
    ''' </summary>
    Public Function ListarForma(ByVal nome As String) As System.Data.SqlClient.SqlDataReader

        Dim strQuery As String = "select * from formapgto "
        Dim banco As WeldaVex.ClConBanco
        banco = New ClConBanco
        Return banco.RetornaDataReader(strQuery.ToString)

    End Function
    ''' <summary>
    ''' Exact match on codigo with the trimmed text; PesqFormaAdm below does the same against
    ''' codadm.
    ''' </summary>
    Public Function PesqForma(ByVal nome As String) As System.Data.SqlClient.SqlDataReader

        Dim strQuery As String = "select * from formapgto where codigo = '" & TrataAspas(Trim(nome)) & "'"
        Dim banco As WeldaVex.ClConBanco
        banco = New ClConBanco
        Return banco.RetornaDataReader(strQuery.ToString)

    End Function
    Public Function PesqFormaAdm(ByVal nome As String) As System.Data.SqlClient.SqlDataReader

        Dim strQuery As String = "select * from formapgto where codadm = '" & TrataAspas(Trim(nome)) & "'"
        Dim banco As WeldaVex.ClConBanco
        banco = New ClConBanco
        Return banco.RetornaDataReader(strQuery.ToString)

    End Function
End Class
