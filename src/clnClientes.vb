' Holds one client's fields and turns them into SQL on the cliente table, plus one lookup on
' pedido. Each method builds its statement as text, passes quoted text through Aspas, and gives it
' to a new ClConBanco to run or to read back as a DataSet or SqlDataReader. Writes use the
' properties set beforehand (Gravar inserts, Alterar updates by codigo), while lists and lookups
' take their filter as an argument. Setters normalize case, upper-casing names and addresses and
' lower-casing email, site and registrations. Those setters throw NullReferenceException when
' given Nothing.
Imports System.Text
Imports System.Data.SqlClient

Public Class clnClientes

    ''' <summary>
    ''' Integer, so Alterar puts it into the WHERE clause without Aspas. It stays 0 until set,
    ''' giving cod_cli = '0'.
    ''' </summary>
    Private _codigo As Integer
    Private _nome As String
    Private _apelido As String
    Private _sexo As String
    Private _cnpj As String
    Private _cpf As String
    Private _endereco As String
    Private _bairro As String
    Private _cidade As String
    Private _estado As String
    Private _cep As String
    Private _site As String
    Private _email As String
    Private _telefone As String
    Private _celular As String
    Private _fax As String
    Private _nascimento As String
    Private _tipo_pessoa As String
    Private _observacao As String
    ''' <summary>
    ''' Stored as a Date but exposed by the String property data; Gravar writes it through its own
    ''' format instead of Aspas.
    ''' </summary>
    Private _Data As Date
    ''' <summary>
    ''' The fields from here to _DtFinal are Public. Writing them directly skips the case changes
    ''' done by setters such as contato, inscmun and inscest.
    ''' </summary>
    Public _txtNomes As String
    Public _cabecalho As String
    Public _contato As String
    Public _inscmun As String
    Public _inscest As String
    Public _ramoatividade As String
    Public _formulario As String
    Public _Credito As String
    Public _Contrato As String
    Public _DtInicio As String
    Public _DtFinal As String
    Private _TipoContrato As String
    Private _TipoCadastro As String
    Private _Unidade As String
    Private _codcidade As String

    Public Property CodCidade() As String
        Get
            Return _codcidade
        End Get
        Set(ByVal Value As String)
            _codcidade = Value
        End Set
    End Property

    Public Property Unidade() As String
        Get
            Return _Unidade
        End Get
        Set(ByVal Value As String)
            _Unidade = Value
        End Set
    End Property

    Public Property TipoCadastro() As String
        Get
            Return _TipoCadastro
        End Get
        Set(ByVal Value As String)
            _TipoCadastro = Value
        End Set
    End Property

    Public Property TipoContrato() As String
        Get
            Return _TipoContrato
        End Get
        Set(ByVal Value As String)
            ' Upper-cases the contract type; nothing in these SQL methods reads it.
            _TipoContrato = Value.ToUpper
        End Set
    End Property

    Public Property DtInicio() As String
        Get
            Return _DtInicio
        End Get
        Set(ByVal Value As String)
            _DtInicio = Value
        End Set
    End Property

    Public Property DtFinal() As String
        Get
            Return _DtFinal
        End Get
        Set(ByVal Value As String)
            _DtFinal = Value
        End Set
    End Property

    Public Property Contrato() As String
        Get
            Return _Contrato
        End Get
        Set(ByVal Value As String)
            _Contrato = Value
        End Set
    End Property

    Public Property codigo() As Integer
        Get
            Return _codigo
        End Get
        Set(ByVal Value As Integer)
            _codigo = Value
        End Set
    End Property

    Public Property Credito() As String
        Get
            Return _Credito
        End Get
        Set(ByVal Value As String)
            _Credito = Value
        End Set
    End Property

    Public Property contato() As String
        Get
            Return _contato
        End Get
        Set(ByVal Value As String)
            _contato = Value.ToUpper
        End Set
    End Property

    Public Property RamoAtividade() As String
        Get
            Return _ramoatividade
        End Get
        Set(ByVal Value As String)
            _ramoatividade = Value.ToUpper
        End Set
    End Property

    Public Property inscmun() As String
        Get
            Return _inscmun
        End Get
        Set(ByVal Value As String)
            ' Lower-cased on set; no SQL method here writes inscmun.
            _inscmun = Value.ToLower
        End Set
    End Property

    Public Property cabecalho() As String
        Get
            Return _cabecalho
        End Get
        Set(ByVal Value As String)
            _cabecalho = Value
        End Set
    End Property

    Public Property inscest() As String
        Get
            Return _inscest
        End Get
        Set(ByVal Value As String)
            ' Lower-cased, then written to the ie column by both Gravar and Alterar.
            _inscest = Value.ToLower
        End Set
    End Property

    Public Property email() As String
        Get
            Return _email
        End Get
        Set(ByVal Value As String)
            ' Gravar and Alterar store this lower-cased value. PesqCliente trims its argument but
            ' does not change its case.
            _email = Value.ToLower
        End Set
    End Property

    Public Property tipo_pessoa() As String
        Get
            Return _tipo_pessoa
        End Get
        Set(ByVal Value As String)
            _tipo_pessoa = Value.ToUpper
        End Set
    End Property

    Public Property nome() As String
        Get
            Return _nome
        End Get
        Set(ByVal Value As String)
            _nome = Value.ToUpper
        End Set
    End Property

    Public Property Apelido() As String
        Get
            Return _apelido
        End Get
        Set(ByVal Value As String)
            _apelido = Value.ToUpper
        End Set
    End Property

    Public Property sexo() As String
        Get
            Return _sexo
        End Get
        Set(ByVal Value As String)
            _sexo = Value
        End Set
    End Property

    Public Property telefone() As String
        Get
            Return _telefone
        End Get
        Set(ByVal Value As String)
            _telefone = Value
        End Set
    End Property

    Public Property celular() As String
        Get
            Return _celular
        End Get
        Set(ByVal Value As String)
            _celular = Value
        End Set
    End Property

    Public Property cnpj() As String
        Get
            Return _cnpj
        End Get
        Set(ByVal Value As String)
            _cnpj = Value
        End Set
    End Property

    Public Property cpf() As String
        Get
            Return _cpf
        End Get
        Set(ByVal Value As String)
            _cpf = Value
        End Set
    End Property

    Public Property endereco() As String
        Get
            Return _endereco
        End Get
        Set(ByVal Value As String)
            _endereco = Value.ToUpper
        End Set
    End Property

    Public Property fax() As String
        Get
            Return _fax
        End Get
        Set(ByVal Value As String)
            _fax = Value
        End Set
    End Property

    Public Property bairro() As String
        Get
            Return _bairro
        End Get
        Set(ByVal Value As String)
            _bairro = Value.ToUpper
        End Set
    End Property

    Public Property cidade() As String
        Get
            Return _cidade
        End Get
        Set(ByVal Value As String)
            _cidade = Value.ToUpper
        End Set
    End Property

    Public Property estado() As String
        Get
            Return _estado
        End Get
        Set(ByVal Value As String)
            ' Gravar stores the whole upper-cased text, while Alterar keeps only its first two
            ' characters.
            _estado = Value.ToUpper
        End Set
    End Property

    Public Property cep() As String
        Get
            Return _cep
        End Get
        Set(ByVal Value As String)
            _cep = Value.ToUpper
        End Set
    End Property

    Public Property observacao() As String
        Get
            Return _observacao
        End Get
        Set(ByVal Value As String)
            _observacao = Value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Converts in both directions under the current culture. The getter turns _Data into text, and
    ''' the setter upper-cases the text and converts it to Date. Text that does not parse as a date
    ''' throws InvalidCastException.
    ''' </summary>
    Public Property data() As String
        Get
            Return _Data
        End Get
        Set(ByVal Value As String)
            _Data = Value.ToUpper
        End Set
    End Property

    Public Property site() As String
        Get
            Return _site
        End Get
        Set(ByVal Value As String)
            _site = Value.ToLower
        End Set
    End Property

    Public Property formulario() As String
        Get
            Return _formulario
        End Get
        Set(ByVal Value As String)
            _formulario = Value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Lists the orders whose cpf_cnpj equals the argument exactly (not trimmed), newest first,
    ''' with numpedido shown as Documento.
    ''' </summary>
    Public Function ListaPedido(ByRef strDescricao As String) As DataSet
        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" SELECT  numpedido as Documento, data, valor, estatus, cond_ped, tipopedido")
        strSQL.Append(" FROM pedido")
        strSQL.Append(" WHERE cpf_cnpj = '" & Aspas(strDescricao) & "' order by data desc")

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Prefix search on the client name. A blank or Nothing argument trims to "" and lists every
    ''' client; codigo is cod_cli under an alias.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet
        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" SELECT  Nome, Telefone, cnpj, cpf , email, cod_cli as codigo ")
        strSQL.Append(" FROM cliente ")
        strSQL.Append(" WHERE nome like '" & Aspas(Trim(strDescricao)) & "%' order by nome")

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Same columns as Lista, but the prefix is matched on cpf; results are still sorted by name.
    ''' </summary>
    Public Function LstCliCPF(ByRef strDescricao As String) As DataSet
        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" SELECT  Nome, Telefone, cnpj, cpf , email, cod_cli as codigo ")
        strSQL.Append(" FROM cliente ")
        strSQL.Append(" WHERE  cpf like '" & Aspas(Trim(strDescricao)) & "%' order by nome")

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Same as LstCliCPF, but the prefix is matched against cnpj.
    ''' </summary>
    Public Function LstCliCnpj(ByRef strDescricao As String) As DataSet
        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" SELECT  Nome, Telefone, cnpj, cpf , email, cod_cli as codigo ")
        strSQL.Append(" FROM cliente ")
        strSQL.Append(" WHERE  cnpj like '" & Aspas(Trim(strDescricao)) & "%' order by nome")

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Exact match on unidade, not a prefix. Gravar stores unidade as '0', so clients inserted by
    ''' it appear only when the argument is 0.
    ''' </summary>
    Public Function ListaFil(ByRef strDescricao As String) As DataSet
        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" SELECT  Nome, Telefone, cnpj, cpf , email, cod_cli as codigo ")
        strSQL.Append(" FROM cliente ")
        strSQL.Append(" WHERE unidade = '" & Aspas(Trim(strDescricao)) & "' order by nome")

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Name prefix search like Lista, but it returns Bairro instead of the document columns.
    ''' </summary>
    Public Function ListaCli(ByRef strDescricao As String) As DataSet
        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" SELECT  Nome, Bairro, Telefone, Email, cod_cli as Codigo")
        strSQL.Append(" FROM cliente ")
        strSQL.Append(" WHERE nome like '" & Aspas(Trim(strDescricao)) & "%' order by nome")

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Returns clients updated at or after the given moment that have a non-empty email. The
    ''' argument is compared with atualizacao, which Gravar writes as yyyyMMdd HH:mm:ss. The isnull
    ''' expressions supply defaults ('F' for tipo_pessoa, 'A' for estatus, '' for sexo, cnpj and
    ''' site) but carry no alias, so read them by position.
    ''' </summary>
    Public Function Lista2(ByRef strDescricao As String) As DataSet
        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" SELECT  cod_cli, data, datnasc, Nome, isnull(tipo_pessoa,'F'), isnull(sexo,''), isnull(cnpj,''), cpf, endereco, bairro, cidade, estado, cep, email, isnull(site,''), telefone, unidade, atualizacao, isnull(estatus,'A')")
        strSQL.Append(" FROM cliente ")
        strSQL.Append(" WHERE atualizacao >= '" & Aspas(Trim(strDescricao)) & "' and email <> ''")

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataSet(strSQL.ToString)

    End Function

    ''' <summary>
    ''' The argument is the cod_cli value, sent as quoted text after trimming.
    ''' </summary>
    Public Sub Excluir(ByVal Nome As String)

        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" DELETE FROM Cliente ")
        strSQL.Append(" WHERE cod_cli = '" & Aspas(Trim(Nome)) & "'")

        IConBanco = New ClConBanco
        IConBanco.ExecutaComando(strSQL.ToString)

    End Sub

    ''' <summary>
    ''' The 21 column names and the 21 values below pair up by position, so adding a column means
    ''' adding one entry to each list at the same place. cod_cli is not listed, and Apelido,
    ''' contato, observacao, fax, inscmun and RamoAtividade are not written.
    ''' </summary>
    Public Sub Gravar()

        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" INSERT INTO cliente ")
        strSQL.Append(" ( ")
        strSQL.Append(" Data ")
        strSQL.Append(", Nome ")
        strSQL.Append(", Sexo ")
        strSQL.Append(", cnpj ")
        strSQL.Append(", cpf ")
        strSQL.Append(", endereco ")
        strSQL.Append(", bairro ")
        strSQL.Append(", cidade ")
        strSQL.Append(", estado ")
        strSQL.Append(", cep ")
        strSQL.Append(", ie ")
        strSQL.Append(", site ")
        strSQL.Append(", email ")
        strSQL.Append(", telefone ")
        strSQL.Append(", celular ")
        strSQL.Append(", tipo_pessoa ")
        strSQL.Append(", unidade ")
        strSQL.Append(", atualizacao ")
        strSQL.Append(", credito ")
        strSQL.Append(", tipocadastro ")
        strSQL.Append(", codcidade ")

        strSQL.Append(" ) ")
        strSQL.Append(" VALUES ( ")
        ' _Data does not go through Aspas, because it is a Date. It is written as yyyyMMdd, which
        ' the server reads the same whatever its date order. If never set, _Data holds the default
        ' Date value.
        strSQL.Append(" '" & _Data.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' ")
        strSQL.Append(", '" & Aspas(_nome) & "'")
        strSQL.Append(", '" & Aspas(_sexo) & "' ")
        strSQL.Append(", '" & Aspas(_cnpj) & "' ")
        strSQL.Append(", '" & Aspas(_cpf) & "' ")
        strSQL.Append(", '" & Aspas(_endereco) & "' ")
        strSQL.Append(", '" & Aspas(_bairro) & "' ")
        strSQL.Append(", '" & Aspas(_cidade) & "' ")
        strSQL.Append(", '" & Aspas(_estado) & "' ")
        strSQL.Append(", '" & Aspas(_cep) & "' ")
        strSQL.Append(", '" & Aspas(_inscest) & "' ")
        strSQL.Append(", '" & Aspas(_site) & "' ")
        strSQL.Append(", '" & Aspas(_email) & "' ")
        strSQL.Append(", '" & Aspas(_telefone) & "' ")
        strSQL.Append(", '" & Aspas(_celular) & "' ")
        strSQL.Append(", '" & Aspas(_tipo_pessoa) & "' ")
        ' unidade is always '0' on insert; the Unidade property is not used here.
        strSQL.Append(", '0' ")
        strSQL.Append(", '" & Date.Now.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' ")
        ' Every new client starts with credito 0.
        strSQL.Append(", 0 ")
        strSQL.Append(", '" & Aspas(_TipoCadastro) & "' ")
        strSQL.Append(", '" & Aspas(_codcidade) & "' ")
        strSQL.Append(" ); ")

        IConBanco = New ClConBanco
        IConBanco.ExecutaComando(strSQL.ToString)

    End Sub

    ''' <summary>
    ''' Rewrites sixteen columns of the row chosen by codigo, and an unset property is written as
    ''' ''. Data, tipo_pessoa, unidade and credito are left as they were.
    ''' </summary>
    Public Sub Alterar()

        Dim strSQL As StringBuilder
        Dim IConBanco As ClConBanco
        strSQL = New StringBuilder

        strSQL.Append(" UPDATE Cliente ")
        strSQL.Append(" SET ")
        strSQL.Append(" nome = '" & Aspas(_nome) & "' ")
        strSQL.Append(", Telefone = '" & Aspas(_telefone) & "' ")
        strSQL.Append(", endereco = '" & Aspas(_endereco) & "' ")
        strSQL.Append(", Bairro = '" & Aspas(_bairro) & "' ")
        strSQL.Append(", cidade = '" & Aspas(_cidade) & "' ")
        strSQL.Append(", codcidade = '" & Aspas(_codcidade) & "' ")
        strSQL.Append(", cnpj = '" & Aspas(_cnpj) & "' ")
        strSQL.Append(", cpf = '" & Aspas(_cpf) & "' ")
        strSQL.Append(", email = '" & Aspas(_email) & "' ")
        strSQL.Append(", site = '" & Aspas(_site) & "' ")
        strSQL.Append(", celular = '" & Aspas(_celular) & "' ")
        strSQL.Append(", cep = '" & Aspas(_cep) & "' ")
        strSQL.Append(", ie = '" & Aspas(_inscest) & "' ")
        strSQL.Append(", sexo = '" & Aspas(_sexo) & "' ")
        ' Left keeps at most two characters: SAO PAULO becomes SA, and Nothing gives "".
        strSQL.Append(", estado = '" & Aspas(Left(_estado, 2)) & "' ")
        strSQL.Append(", tipocadastro = '" & Aspas(_TipoCadastro) & "' ")
        strSQL.Append(" WHERE ")
        strSQL.Append(" cod_cli = '" & _codigo & "' ")

        IConBanco = New ClConBanco
        IConBanco.ExecutaComando(strSQL.ToString)

    End Sub


    ''' <summary>
    ''' Returns every column of every client in no set order.
    ''' </summary>
    Public Function ListarClientes(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim IConBanco As ClConBanco

        strSQL = "select * from Cliente "

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataReader(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Despite its name, it reads from Cliente by cod_cli, using the trimmed argument.
    ''' </summary>
    Public Function ListarUsuario(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim IConBanco As ClConBanco

        strSQL = "select * from Cliente where cod_cli = '" & Aspas(Trim(nome)) & "'"

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataReader(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Exact match on cnpj after trimming, so a document typed with different punctuation than the
    ''' stored one is not found.
    ''' </summary>
    Public Function PesquisaDocCliente(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim IConBanco As ClConBanco

        strSQL = "select * from Cliente where cnpj = '" & Aspas(Trim(nome)) & "'"

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataReader(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Clients ordered by cod_cli descending, so the first row read carries the highest code.
    ''' </summary>
    Public Function UltimoRegistro(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim IConBanco As ClConBanco

        strSQL = "select cod_cli,nome from cliente order by cod_cli desc"

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataReader(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Matches the cpf_cnpj column, not the separate cpf and cnpj columns that Gravar fills, and
    ''' returns the credit value with contact data.
    ''' </summary>
    Public Function TotalCredito(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim IConBanco As ClConBanco

        strSQL = "select credito,nome,cod_cli,endereco,bairro,cep,telefone from cliente where cpf_cnpj = '" & Aspas(Trim(nome)) & "'"

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataReader(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Finds a client by email, with the argument trimmed but kept in its given case.
    ''' </summary>
    Public Function PesqCliente(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strSQL As String
        Dim IConBanco As ClConBanco

        strSQL = "select * from cliente where email = '" & Aspas(Trim(nome)) & "'"

        IConBanco = New ClConBanco
        Return IConBanco.RetornaDataReader(strSQL.ToString)

    End Function

    ''' <summary>
    ''' Same quote doubling as in ClnBancos: O'HARA becomes O''HARA, and Nothing passes through
    ''' unchanged.
    ''' </summary>
    Private Shared Function Aspas(ByVal valor As String) As String
        If valor Is Nothing Then Return valor
        Return valor.Replace("'", "''")
    End Function

End Class
