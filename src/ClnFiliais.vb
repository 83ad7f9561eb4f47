''' <summary>
''' Holds one branch record of the filiais table as string properties and turns it into SQL text run
''' through a new ClConBanco on each call. Most text setters upper-case their value and SenhaIp
''' lower-cases it, so those fields are normalised before any insert or update. Gravar inserts the
''' record, Alterar rewrites it by cod_fil, AtuCota changes only its sales figure, and Excluir
''' deletes it. List screens get DataSets, while single-record lookups and the franchise table
''' queries get SqlDataReaders. Every value is embedded through TrataAspas except the three tax
''' codes, which go as parameters built by Impostos.
''' </summary>
Public Class ClnFiliais

    Private _codigo As String
    Private _data As String
    Private _razao As String
    Private _nomefantasia As String
    Private _cnpj As String
    Private _inscest As String
    Private _inscmun As String
    Private _endereco As String
    Private _bairro As String
    Private _cidade As String
    Private _estado As String
    Private _cep As String
    Private _telefone As String
    Private _socio As String
    Private _cpf As String
    Private _rg As String
    Private _MesCalc As String
    Private _NumIp As String
    Private _SenhaIp As String
    Private _Percente As String
    Private _Estatus As String
    Private _Pro_Fra As String
    ''' <summary>
    ''' Day count stored in the AvisoCont column and subtracted from DataTerCont in ListaVencCont;
    ''' _DiasSegu plays the same role for AvisoSegu.
    ''' </summary>
    Private _DiasCont As String
    Private _IniCont As String
    Private _TerCont As String
    ''' <summary>
    ''' Written to the Vendas column, and only by AtuCota; Gravar always starts Vendas at 0.
    ''' </summary>
    Private _ValCota As String
    Private _DiasSegu As String
    Private _IniSegu As String
    Private _TerSegu As String
    ''' <summary>
    ''' Stored in NumNotaE, but only Alterar writes it, because Gravar inserts '0' there.
    ''' </summary>
    Private _NFe As String
    Private _ICMS As String
    Private _PIS As String
    Private _COFINS As String

    ''' <summary>
    ''' Doubles each single quote so the value stays inside one SQL string literal, e.g. D'AVILA
    ''' becomes D''AVILA. Nothing is returned unchanged, and VB's &amp; operator turns it into an
    ''' empty string, so the literal becomes ''.
    ''' </summary>
    Private Shared Function TrataAspas(ByVal valor As String) As String
        If valor Is Nothing Then Return valor
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>The unit's ICMS, PIS and COFINS codes, written by Gravar and Alterar.</summary>
    Private Function Impostos() As SqlClient.SqlParameter()
        ' If(..., "") sends an empty string rather than Nothing, because SqlClient treats a
        ' parameter whose Value is Nothing as not supplied and the command would fail.
        Return {New SqlClient.SqlParameter("@icms", If(_ICMS, "")), New SqlClient.SqlParameter("@pis", If(_PIS, "")), New SqlClient.SqlParameter("@cofins", If(_COFINS, ""))}
    End Function

    Public Property ICMS() As String
        Get

            Return _ICMS

        End Get
        Set(ByVal value As String)

            _ICMS = value

        End Set
    End Property
    Public Property PIS() As String
        Get

            Return _PIS

        End Get
        Set(ByVal value As String)

            _PIS = value

        End Set
    End Property
    Public Property COFINS() As String
        Get

            Return _COFINS

        End Get
        Set(ByVal value As String)

            _COFINS = value

        End Set
    End Property
    Public Property ValCota() As String
        Get

            Return _ValCota

        End Get
        Set(ByVal value As String)

            _ValCota = value

        End Set
    End Property
    Public Property DiasSegu() As String
        Get

            Return _DiasSegu

        End Get
        Set(ByVal value As String)

            _DiasSegu = value

        End Set
    End Property
    Public Property IniSegu() As String
        Get

            Return _IniSegu

        End Get
        Set(ByVal value As String)

            _IniSegu = value

        End Set
    End Property
    ''' <summary>
    ''' Backs NumNotaE; see _NFe for why a new record always has 0 here until Alterar runs.
    ''' </summary>
    Public Property NumNFe() As String
        Get

            Return _NFe

        End Get
        Set(ByVal value As String)

            _NFe = value

        End Set
    End Property
    Public Property TerSegu() As String
        Get

            Return _TerSegu

        End Get
        Set(ByVal value As String)

            _TerSegu = value

        End Set
    End Property
    Public Property DiasCont() As String
        Get

            Return _DiasCont

        End Get
        Set(ByVal value As String)

            _DiasCont = value

        End Set
    End Property
    Public Property IniCont() As String
        Get

            Return _IniCont

        End Get
        Set(ByVal value As String)

            _IniCont = value

        End Set
    End Property
    Public Property TerCont() As String
        Get

            Return _TerCont

        End Get
        Set(ByVal value As String)

            _TerCont = value

        End Set
    End Property
    Public Property Percente() As String
        Get

            Return _Percente

        End Get
        Set(ByVal value As String)

            _Percente = value

        End Set
    End Property
    Public Property Pro_Fra() As String
        Get

            Return _Pro_Fra

        End Get
        Set(ByVal value As String)

            ' Like the other upper-casing setters, this calls ToUpper on the value, so assigning
            ' Nothing throws NullReferenceException; the plain setters such as MesCalc accept
            ' Nothing.
            _Pro_Fra = value.ToUpper

        End Set
    End Property
    Public Property Estatus() As String
        Get

            Return _Estatus

        End Get
        Set(ByVal value As String)

            _Estatus = value.ToUpper

        End Set
    End Property
    Public Property NumIp() As String
        Get

            Return _NumIp

        End Get
        Set(ByVal value As String)

            ' Upper-cased on set, while SenhaIp below is lower-cased, so "AbC" is stored as "abc".
            _NumIp = value.ToUpper

        End Set
    End Property
    Public Property SenhaIp() As String
        Get

            Return _SenhaIp

        End Get
        Set(ByVal value As String)

            _SenhaIp = value.ToLower

        End Set
    End Property
    Public Property MesCalc() As String
        Get

            Return _MesCalc

        End Get
        Set(ByVal value As String)

            _MesCalc = value

        End Set
    End Property
    Public Property codigo() As String
        Get

            Return _codigo

        End Get
        Set(ByVal value As String)

            _codigo = value

        End Set
    End Property
    Public Property data() As String
        Get

            Return _data

        End Get
        Set(ByVal value As String)

            _data = value

        End Set
    End Property
    Public Property razao() As String
        Get

            Return _razao

        End Get
        Set(ByVal value As String)

            _razao = value.ToUpper

        End Set
    End Property
    Public Property nomefantasia() As String
        Get

            Return _nomefantasia

        End Get
        Set(ByVal value As String)

            _nomefantasia = value.ToUpper

        End Set
    End Property
    Public Property cnpj() As String
        Get

            Return _cnpj

        End Get
        Set(ByVal value As String)

            _cnpj = value.ToUpper

        End Set
    End Property
    Public Property inscest() As String
        Get

            Return _inscest

        End Get
        Set(ByVal value As String)

            _inscest = value.ToUpper

        End Set
    End Property
    Public Property inscmun() As String
        Get

            Return _inscmun

        End Get
        Set(ByVal value As String)

            _inscmun = value.ToUpper

        End Set
    End Property
    Public Property endereco() As String
        Get

            Return _endereco

        End Get
        Set(ByVal value As String)

            _endereco = value.ToUpper

        End Set
    End Property
    Public Property bairro() As String
        Get

            Return _bairro

        End Get
        Set(ByVal value As String)

            _bairro = value.ToUpper

        End Set
    End Property
    Public Property cidade() As String
        Get

            Return _cidade

        End Get
        Set(ByVal value As String)

            _cidade = value.ToUpper

        End Set
    End Property
    Public Property estado() As String
        Get

            Return _estado

        End Get
        Set(ByVal value As String)

            _estado = value.ToUpper

        End Set
    End Property
    Public Property cep() As String
        Get

            Return _cep

        End Get
        Set(ByVal value As String)

            _cep = value.ToUpper

        End Set
    End Property
    Public Property telefone() As String
        Get

            Return _telefone

        End Get
        Set(ByVal value As String)

            _telefone = value.ToUpper

        End Set
    End Property
    Public Property socio() As String
        Get

            Return _socio

        End Get
        Set(ByVal value As String)

            _socio = value.ToUpper

        End Set
    End Property
    Public Property rg() As String
        Get

            Return _rg

        End Get
        Set(ByVal value As String)

            _rg = value.ToUpper

        End Set
    End Property
    Public Property cpf() As String
        Get

            Return _cpf

        End Get
        Set(ByVal value As String)

            _cpf = value.ToUpper

        End Set
    End Property
    ''' <summary>
    ''' Prefix search on nomefantasia. The input is trimmed and quote-escaped, so "  ab " becomes
    ''' LIKE 'ab%', and an empty input returns every branch. LIKE wildcards typed by the user, such
    ''' as % or _, still act as wildcards. The aliases Nome, codigo and Per are the column names the
    ''' caller sees.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As System.Data.DataSet


        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" SELECT  NomeFantasia as Nome, Cnpj, socio, cod_fil as codigo, percente as Per")
        strSql.Append(" FROM filiais ")
        strSql.Append(" WHERE nomefantasia like '" & TrataAspas(Trim(strDescricao)) & "%'" & " order by nomefantasia")

        banco = New ClConBanco

        Return banco.RetornaDataSet(strSql.ToString)

    End Function
    ''' <summary>
    ''' Returns the same columns as Lista, but only branches whose percente is above zero, ordered
    ''' by name.
    ''' </summary>
    Public Function ListaGrade(ByRef strDescricao As String) As System.Data.DataSet


        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" SELECT  NomeFantasia as Nome, Cnpj, socio, cod_fil as codigo, percente as Per")
        strSql.Append(" FROM filiais ")
        strSql.Append(" WHERE percente > 0 order by nomefantasia")

        banco = New ClConBanco

        Return banco.RetornaDataSet(strSql.ToString)

    End Function
    ''' <summary>
    ''' Same columns as Lista, limited to rows whose estatus is 'A'; Estatus is upper-cased on set,
    ''' so records saved through this class store 'A' rather than 'a'.
    ''' </summary>
    Public Function ListaGra2(ByRef strDescricao As String) As System.Data.DataSet


        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" SELECT  NomeFantasia as Nome, Cnpj, socio, cod_fil as codigo, percente as Per")
        strSql.Append(" FROM filiais where estatus = 'A' ")
        strSql.Append(" order by nomefantasia")

        banco = New ClConBanco

        Return banco.RetornaDataSet(strSql.ToString)

    End Function
    ''' <summary>
    ''' Combines the name prefix of Lista with the active filter and returns numip instead of socio
    ''' and percente.
    ''' </summary>
    Public Function ListaAdm(ByRef strDescricao As String) As System.Data.DataSet


        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" SELECT  NomeFantasia as Nome, Cnpj, cod_fil as codigo, numip")
        strSql.Append(" FROM filiais ")
        strSql.Append(" WHERE nomefantasia like '" & TrataAspas(Trim(strDescricao)) & "%' and estatus = 'A' order by nomefantasia")

        banco = New ClConBanco

        Return banco.RetornaDataSet(strSql.ToString)

    End Function
    ''' <summary>
    ''' Reads the funcionario table, not filiais: it exact-matches the trimmed text against empresa
    ''' and keeps only employees whose estatus is 'A'.
    ''' </summary>
    Public Function ListaFunc(ByRef strDescricao As String) As System.Data.DataSet


        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" SELECT  Nome, Cargo, registro, controle, cod_fun as codigo")
        strSql.Append(" FROM funcionario ")
        strSql.Append(" WHERE empresa = '" & TrataAspas(Trim(strDescricao)) & "' and estatus = 'A' order by nome")

        banco = New ClConBanco

        Return banco.RetornaDataSet(strSql.ToString)

    End Function
    ''' <summary>
    ''' Negociar is DataTerCont minus AvisoCont. If DataTerCont is a datetime and AvisoCont a whole
    ''' number, SQL Server subtracts that many days, so an end date 30 days away with AvisoCont 10
    ''' yields a Negociar 20 days away. Sorting on it puts the earliest negotiation first.
    ''' </summary>
    Public Function ListaVencCont(ByRef strDescricao As String) As System.Data.DataSet


        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" select datainicont as Contrato, razao, datatercont as Vencimento, (datatercont - avisocont) as Negociar")
        strSql.Append(" FROM filiais where estatus = 'A' ")
        strSql.Append(" order by negociar")

        banco = New ClConBanco

        Return banco.RetornaDataSet(strSql.ToString)

    End Function
    ''' <summary>
    ''' Same computation as ListaVencCont for the insurance dates. Produto joins a fixed label with
    ''' Razao using +, which yields NULL for a row whose Razao is NULL under SQL Server's default
    ''' null-concatenation setting.
    ''' </summary>
    Public Function ListaVencSegu(ByRef strDescricao As String) As System.Data.DataSet


        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" select datainiSegu as Data, 'SEGURO/Cert. Digital '+Razao as Produto, datatersegu as Vencimento, (datatersegu - avisosegu) as Renovar")
        strSql.Append(" FROM filiais where estatus = 'A'")
        strSql.Append("  order by Renovar ")

        banco = New ClConBanco

        Return banco.RetornaDataSet(strSql.ToString)

    End Function
    ''' <summary>
    ''' Despite the parameter name, the trimmed text is matched against cod_fil, the record code,
    ''' not a name.
    ''' </summary>
    Public Sub Excluir(ByVal Nome As String)

        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" DELETE FROM Filiais ")
        strSql.Append(" WHERE cod_fil = '" & TrataAspas(Trim(Nome)) & "'")


        banco = New ClConBanco
        banco.ExecutaComando(strSql.ToString)

    End Sub
    ''' <summary>
    ''' cod_fil is not in the column list, so the table supplies it, and UltimoRegistro reads the
    ''' highest one. Every value but the tax codes goes in as a quoted literal, so numeric and date columns rely on
    ''' SQL Server converting the text, and dates follow the server's date format setting.
    ''' </summary>
    Public Sub Gravar()

        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" INSERT INTO filiais ")
        strSql.Append(" ( ")
        strSql.Append(" Data ")
        strSql.Append(", razao ")
        strSql.Append(", nomefantasia ")
        strSql.Append(", cnpj ")
        strSql.Append(", endereco ")
        strSql.Append(", bairro ")
        strSql.Append(", cidade ")
        strSql.Append(", estado ")
        strSql.Append(", cep ")
        strSql.Append(", socio ")
        strSql.Append(", telefone ")
        strSql.Append(", inscest ")
        strSql.Append(", inscmun ")
        strSql.Append(", rg ")
        strSql.Append(", cpf ")
        strSql.Append(", mescalc ")
        strSql.Append(", numip ")
        strSql.Append(", senhaip ")
        strSql.Append(", percente ")
        strSql.Append(", estatus ")
        strSql.Append(", AvisoCont ")
        strSql.Append(", DataIniCont ")
        strSql.Append(", DataTerCont ")
        strSql.Append(", AvisoSegu ")
        strSql.Append(", DataIniSegu ")
        strSql.Append(", DataTerSegu ")
        strSql.Append(", NumNotaE ")
        strSql.Append(", Pro_Fra ")
        strSql.Append(", vendas, icms, pis, cofins ")
        strSql.Append(" ) ")
        strSql.Append(" VALUES ( ")
        strSql.Append(" '" & TrataAspas(_data) & "' ")
        strSql.Append(", '" & TrataAspas(_razao) & "'")
        strSql.Append(", '" & TrataAspas(_nomefantasia) & "' ")
        strSql.Append(", '" & TrataAspas(_cnpj) & "' ")
        strSql.Append(", '" & TrataAspas(_endereco) & "' ")
        strSql.Append(", '" & TrataAspas(_bairro) & "' ")
        strSql.Append(", '" & TrataAspas(_cidade) & "' ")
        ' Left keeps at most the first two characters, so "SP - SAO PAULO" is stored as "SP"; on
        ' Nothing it returns an empty string instead of throwing.
        strSql.Append(", '" & TrataAspas(Microsoft.VisualBasic.Left(_estado, 2)) & "' ")
        strSql.Append(", '" & TrataAspas(_cep) & "' ")
        strSql.Append(", '" & TrataAspas(_socio) & "' ")
        strSql.Append(", '" & TrataAspas(_telefone) & "' ")
        strSql.Append(", '" & TrataAspas(_inscest) & "' ")
        strSql.Append(", '" & TrataAspas(_inscmun) & "' ")
        strSql.Append(", '" & TrataAspas(_rg) & "' ")
        strSql.Append(", '" & TrataAspas(_cpf) & "' ")
        strSql.Append(", '" & TrataAspas(_MesCalc) & "' ")
        strSql.Append(", '" & TrataAspas(_NumIp) & "' ")
        strSql.Append(", '" & TrataAspas(_SenhaIp) & "' ")
        strSql.Append(", '" & TrataAspas(_Percente) & "' ")
        strSql.Append(", '" & TrataAspas(_Estatus) & "' ")
        ' The Dias values fill the Aviso columns, and the Ini/Ter values fill the DataIni/DataTer
        ' columns, matching the column order listed above.
        strSql.Append(", '" & TrataAspas(_DiasCont) & "' ")
        strSql.Append(", '" & TrataAspas(_IniCont) & "' ")
        strSql.Append(", '" & TrataAspas(_TerCont) & "' ")
        strSql.Append(", '" & TrataAspas(_DiasSegu) & "' ")
        strSql.Append(", '" & TrataAspas(_IniSegu) & "' ")
        strSql.Append(", '" & TrataAspas(_TerSegu) & "' ")
        ' NumNotaE always starts as '0' here whatever NumNFe holds; only Alterar writes that
        ' property.
        strSql.Append(", '0' ")
        strSql.Append(", '" & TrataAspas(_Pro_Fra) & "' ")
        ' vendas starts at 0 and is later changed only by AtuCota. The three tax placeholders are
        ' filled by name from the array Impostos builds.
        strSql.Append(", 0, @icms, @pis, @cofins ")
        strSql.Append(" ); ")



        banco = New ClConBanco
        banco.ExecutaComando(strSql.ToString, Impostos())


    End Sub
    ''' <summary>
    ''' Rewrites every editable column of the row whose cod_fil equals codigo. Data and Vendas are
    ''' left untouched. If codigo matches no row, nothing changes, and if it is Nothing the filter
    ''' becomes cod_fil = ''. Unlike Gravar, this writes NumNFe into NumNotaE.
    ''' </summary>
    Public Sub Alterar()

        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" UPDATE filiais ")
        strSql.Append(" SET ")
        strSql.Append(" razao = '" & TrataAspas(_razao) & "' ")
        strSql.Append(", nomefantasia = '" & TrataAspas(_nomefantasia) & "' ")
        strSql.Append(", endereco = '" & TrataAspas(_endereco) & "' ")
        strSql.Append(", Bairro = '" & TrataAspas(_bairro) & "' ")
        strSql.Append(", cidade = '" & TrataAspas(_cidade) & "' ")
        strSql.Append(", cnpj = '" & TrataAspas(_cnpj) & "' ")
        strSql.Append(", inscest = '" & TrataAspas(_inscest) & "' ")
        strSql.Append(", inscmun = '" & TrataAspas(_inscmun) & "' ")
        strSql.Append(", cep = '" & TrataAspas(_cep) & "' ")
        ' Trims the state to two characters exactly as Gravar does, so an edit cannot store a
        ' longer value.
        strSql.Append(", estado = '" & TrataAspas(Microsoft.VisualBasic.Left(_estado, 2)) & "' ")
        strSql.Append(", socio = '" & TrataAspas(_socio) & "' ")
        strSql.Append(", cpf = '" & TrataAspas(_cpf) & "' ")
        strSql.Append(", rg = '" & TrataAspas(_rg) & "' ")
        strSql.Append(", telefone = '" & TrataAspas(_telefone) & "' ")
        strSql.Append(", mescalc = '" & TrataAspas(_MesCalc) & "' ")
        strSql.Append(", numip = '" & TrataAspas(_NumIp) & "' ")
        strSql.Append(", senhaip = '" & TrataAspas(_SenhaIp) & "' ")
        strSql.Append(", percente = '" & TrataAspas(_Percente) & "' ")
        strSql.Append(", estatus = '" & TrataAspas(_Estatus) & "' ")
        strSql.Append(", AvisoCont = '" & TrataAspas(_DiasCont) & "' ")
        strSql.Append(", DataIniCont = '" & TrataAspas(_IniCont) & "' ")
        strSql.Append(", DataTerCont = '" & TrataAspas(_TerCont) & "' ")
        strSql.Append(", AvisoSegu = '" & TrataAspas(_DiasSegu) & "' ")
        strSql.Append(", DataIniSegu = '" & TrataAspas(_IniSegu) & "' ")
        strSql.Append(", DataTerSegu = '" & TrataAspas(_TerSegu) & "' ")
        strSql.Append(", NumNotaE = '" & TrataAspas(_NFe) & "' ")
        strSql.Append(", Pro_Fra = '" & TrataAspas(_Pro_Fra) & "' ")
        strSql.Append(", icms = @icms, pis = @pis, cofins = @cofins ")
        strSql.Append(" WHERE ")
        strSql.Append(" cod_fil = '" & TrataAspas(_codigo) & "' ")

        banco = New ClConBanco
        banco.ExecutaComando(strSql.ToString, Impostos())


    End Sub
    ''' <summary>
    ''' Updates only Vendas, from ValCota, for the row matching codigo, so the other properties need
    ''' not be loaded first.
    ''' </summary>
    Public Sub AtuCota()

        Dim banco As WeldaVex.ClConBanco

        Dim strSql As New System.Text.StringBuilder

        strSql.Append(" UPDATE filiais ")
        strSql.Append(" SET ")
        strSql.Append(" Vendas = '" & TrataAspas(_ValCota) & "' ")
        strSql.Append(" WHERE ")
        strSql.Append(" cod_fil = '" & TrataAspas(_codigo) & "' ")

        banco = New ClConBanco
        banco.ExecutaComando(strSql.ToString)


    End Sub

    ''' <summary>
    ''' Returns every column of every branch as a forward-only reader; read it in one pass and close
    ''' it, since a SqlDataReader holds its connection while open.
    ''' </summary>
    Public Function ListarFiliais(ByVal nome As String) As System.Data.SqlClient.SqlDataReader

        Dim strQuery As String = "select * from filiais "
        Dim banco As WeldaVex.ClConBanco
        banco = New ClConBanco
        Return banco.RetornaDataReader(strQuery.ToString)

    End Function
    ''' <summary>
    ''' Reads the CadFranquias table rather than filiais, active rows only.
    ''' </summary>
    Public Function ListarFranquias(ByVal nome As String) As System.Data.SqlClient.SqlDataReader

        Dim strQuery As String = "select * from CadFranquias where estatus = 'A' "
        Dim banco As WeldaVex.ClConBanco
        banco = New ClConBanco
        Return banco.RetornaDataReader(strQuery.ToString)

    End Function
    ''' <summary>
    ''' Loads one branch by cod_fil whatever its estatus; LstFiliais below adds the active filter,
    ''' so an inactive code returns no row there but does here.
    ''' </summary>
    Public Function ListarUsuario(ByVal nome As String) As System.Data.SqlClient.SqlDataReader


        Dim strQuery As String = "select * from filiais where cod_fil = '" & TrataAspas(Trim(nome)) & "'"
        Dim banco As WeldaVex.ClConBanco
        banco = New ClConBanco
        Return banco.RetornaDataReader(strQuery.ToString)


    End Function
    ''' <summary>
    ''' Looks up a CadFranquias row by its sequencia column using the trimmed text.
    ''' </summary>
    Public Function ListarUsuFra(ByVal nome As String) As System.Data.SqlClient.SqlDataReader


        Dim strQuery As String = "select * from CadFranquias where sequencia = '" & TrataAspas(Trim(nome)) & "'"
        Dim banco As WeldaVex.ClConBanco
        banco = New ClConBanco
        Return banco.RetornaDataReader(strQuery.ToString)


    End Function
    Public Function LstFiliais(ByVal nome As String) As System.Data.SqlClient.SqlDataReader


        Dim strQuery As String = "select * from filiais where cod_fil = '" & TrataAspas(Trim(nome)) & "' and estatus = 'A'"
        Dim banco As WeldaVex.ClConBanco
        banco = New ClConBanco
        Return banco.RetornaDataReader(strQuery.ToString)


    End Function

    ''' <summary>
    ''' Codes come back in descending order, so a single Read gives the highest cod_fil and its
    ''' razao; how '10' and '9' compare depends on the column's type.
    ''' </summary>
    Public Function UltimoRegistro(ByVal nome As String) As System.Data.SqlClient.SqlDataReader

        Dim strQuery As String = "select cod_fil,razao from filiais order by cod_fil desc"
        Dim banco As WeldaVex.ClConBanco
        banco = New ClConBanco
        Return banco.RetornaDataReader(strQuery.ToString)

    End Function
    ''' <summary>
    ''' Exact match on the trimmed CNPJ, so a value stored with punctuation does not match the same
    ''' number typed without it.
    ''' </summary>
    Public Function PesqFiliais(ByVal nome As String) As System.Data.SqlClient.SqlDataReader

        Dim strQuery As String = "select * from filiais where cnpj = '" & TrataAspas(Trim(nome)) & "'"
        Dim banco As WeldaVex.ClConBanco
        banco = New ClConBanco
        Return banco.RetornaDataReader(strQuery.ToString)

    End Function
    ''' <summary>
    ''' Same exact CNPJ match, run against cadfranquias instead of filiais.
    ''' </summary>
    Public Function PesqFranq(ByVal nome As String) As System.Data.SqlClient.SqlDataReader

        Dim strQuery As String = "select * from cadfranquias where cnpj = '" & TrataAspas(Trim(nome)) & "'"
        Dim banco As WeldaVex.ClConBanco
        banco = New ClConBanco
        Return banco.RetornaDataReader(strQuery.ToString)

    End Function

End Class
