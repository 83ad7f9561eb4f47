' Keeps one supplier's data in properties and builds SQL text for the fornecedor table and for
' ProdutoFor, which links a supplier code (Cod_For) to a product sequence (Cod_Pro). Most setters
' normalise case: names and addresses are upper-cased, while email, site, inscmun and inscest are
' lower-cased, so values set through the properties reach Gravar and Alterar in that case. Callers
' fill the properties first and then call a write method; ListaPro also reads estatus. Quoted
' values pass through EscapaTexto, and each method creates its own ClConBanco.
Imports System.Text

Public Class clnFornecedor

    Private _nome As String
    Private _nomefantasia As String
    Private _cpf_cnpj As String
    Private _endereco As String
    Private _bairro As String
    Private _cidade As String
    Private _estado As String
    Private _estatus As String
    Private _cep As String
    Private _site As String
    Private _email As String
    Private _telefone As String
    Private _fax As String
    Private _nascimento As String
    Private _Data As Date
    ''' <summary>
    ''' These fields are Public, so code that assigns them directly skips the case conversion their
    ''' properties apply. _Data above is private and typed Date, unlike the text fields.
    ''' </summary>
    Public _txtNomes As String
    Public _contato As String
    Public _inscmun As String
    Public _codigo As String
    Public _inscest As String
    Public _Referencia As String
    Public _Desconto As String
    Public _Compra As String
    Public _Disponivel As String
    Public _ValorPro As String
    Public _Custo As String
    Public _SeqPro As String
    Public _Descricao As String
    Public _CondPagamento As String


    Public Property CondPagamento() As String
        Get
            Return _CondPagamento
        End Get
        Set(ByVal value As String)
            _CondPagamento = value
        End Set
    End Property


    Public Property Descricao() As String
        Get
            Return _Descricao
        End Get
        Set(ByVal value As String)
            _Descricao = value
        End Set
    End Property

    Public Property SeqPro() As String
        Get
            Return _SeqPro
        End Get
        Set(ByVal value As String)
            _SeqPro = value
        End Set
    End Property

    Public Property ValorPro() As String
        Get
            Return _ValorPro
        End Get
        Set(ByVal value As String)
            _ValorPro = value
        End Set
    End Property
    Public Property Custo() As String
        Get
            Return _Custo
        End Get
        Set(ByVal value As String)
            _Custo = value
        End Set
    End Property

    ''' <summary>
    ''' Setters that call ToUpper or ToLower need a non-null value, since assigning Nothing raises
    ''' NullReferenceException. Setters without a conversion, such as Desconto, accept Nothing.
    ''' </summary>
    Public Property Disponivel() As String
        Get
            Return _Disponivel
        End Get
        Set(ByVal value As String)
            _Disponivel = value.ToUpper
        End Set
    End Property

    Public Property Referencia() As String
        Get
            Return _Referencia
        End Get
        Set(ByVal value As String)
            _Referencia = value.ToUpper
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
    Public Property Compra() As String
        Get
            Return _Compra
        End Get
        Set(ByVal value As String)
            _Compra = value
        End Set
    End Property

    ''' <summary>
    ''' codigo is the supplier key: Alterar matches it against cod_for, and GravarProd stores it in
    ''' ProdutoFor.Cod_For.
    ''' </summary>
    Public Property codigo() As String
        Get
            Return _codigo
        End Get
        Set(ByVal value As String)
            _codigo = value.ToUpper
        End Set
    End Property
    Public Property contato() As String
        Get
            Return _contato
        End Get
        Set(ByVal value As String)
            _contato = value.ToUpper
        End Set
    End Property
    Public Property inscmun() As String
        Get
            Return _inscmun
        End Get
        Set(ByVal value As String)
            _inscmun = value.ToLower
        End Set
    End Property
    Public Property inscest() As String
        Get
            Return _inscest
        End Get
        Set(ByVal value As String)
            _inscest = value.ToLower
        End Set
    End Property
    Public Property email() As String
        Get
            Return _email
        End Get
        Set(ByVal value As String)
            _email = value.ToLower
        End Set
    End Property
    ''' <summary>
    ''' nome is written to the razao column, not to a column named nome.
    ''' </summary>
    Public Property nome() As String
        Get
            Return _nome
        End Get
        Set(ByVal value As String)
            _nome = value.ToUpper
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

    Public Property telefone() As String
        Get
            Return _telefone
        End Get
        Set(ByVal value As String)
            _telefone = value
        End Set
    End Property
    Public Property cpf_cnpj() As String
        Get
            Return _cpf_cnpj
        End Get
        Set(ByVal value As String)
            _cpf_cnpj = value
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
    Public Property fax() As String
        Get
            Return _fax
        End Get
        Set(ByVal value As String)
            _fax = value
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
    Public Property estatus() As String
        Get
            Return _estatus
        End Get
        Set(ByVal value As String)
            _estatus = value.ToUpper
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

    ''' <summary>
    ''' The property is a String over a Date field. The getter converts _Data to text in the current
    ''' culture. The setter upper-cases the text before it is converted to Date, so text that is not
    ''' a valid date raises an exception on assignment.
    ''' </summary>
    Public Property data() As String
        Get
            Return _Data
        End Get
        Set(ByVal value As String)
            _Data = value.ToUpper
        End Set
    End Property

    Public Property site() As String
        Get
            Return _site
        End Get
        Set(ByVal value As String)
            _site = value.ToLower
        End Set
    End Property

    ''' <summary>
    ''' Doubles single quotes so a value such as d'agua stays one literal. Nothing is returned as
    ''' Nothing and becomes empty text when concatenated.
    ''' </summary>
    Private Shared Function EscapaTexto(ByVal valor As String) As String
        If valor Is Nothing Then Return Nothing
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Runs a prefix search on nomefantasia, returned under the alias Razao. The argument is
    ''' trimmed, e.g. " ABC " searches 'ABC%', and no ORDER BY is applied.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet
        Dim sql As New StringBuilder
        Dim mConexao As ClConBanco
        sql.Append(" SELECT  Nomefantasia as Razao, Telefone, cnpj, email, cod_for as codigo, cod_aux as Aux")
        sql.Append(" FROM fornecedor ")
        sql.Append(" WHERE nomefantasia like '" & EscapaTexto(Trim(strDescricao)) & "%'")
        mConexao = New ClConBanco()
        Return mConexao.RetornaDataSet(sql.ToString())
    End Function
    ''' <summary>
    ''' Lists one supplier's products. strDescricao is the Cod_For value, and estatus must hold the
    ''' status to show, such as 'A' or the 'I' that InativarProd sets. A ProdutoFor row with no
    ''' matching Produtos.sequencia is dropped by the join, and a NULL Custo comes back as 0.
    ''' </summary>
    Public Function ListaPro(ByRef strDescricao As String) As DataSet
        Dim sql As New StringBuilder
        Dim mConexao As ClConBanco
        sql.Append(" SELECT  ProdutoFor.Descricao, ProdutoFor.Valor, ProdutoFor.Fator, ProdutoFor.Sequencia as Seq, Produtos.codbarras as Barras, isnull(ProdutoFor.Custo,0) as Custo, ProdutoFor.FotoProduto")
        sql.Append(" FROM ProdutoFor, Produtos ")
        sql.Append(" WHERE ProdutoFor.cod_For = '" & EscapaTexto(Trim(strDescricao)) & "' and ProdutoFor.Cod_Pro = Produtos.sequencia and ProdutoFor.Estatus = '" & EscapaTexto(_estatus) & "' order by descricao")
        mConexao = New ClConBanco()
        Return mConexao.RetornaDataSet(sql.ToString())
    End Function


    ''' <summary>
    ''' Returns the same columns as Lista, but matches a cnpj prefix and returns razao under its own
    ''' name.
    ''' </summary>
    Public Function Lista2(ByRef strDescricao As String) As DataSet
        Dim sql As New StringBuilder
        Dim mConexao As ClConBanco
        sql.Append(" SELECT  razao, Telefone, cnpj, email, cod_for as codigo, cod_aux as Aux")
        sql.Append(" FROM fornecedor ")
        sql.Append(" WHERE cnpj like '" & EscapaTexto(Trim(strDescricao)) & "%'")
        mConexao = New ClConBanco()
        Return mConexao.RetornaDataSet(sql.ToString())
    End Function

    ''' <summary>
    ''' Looks up suppliers by razao prefix, sorted by razao, with cod_for as the first column.
    ''' </summary>
    Public Function ListaFornec(ByRef strDescricao As String) As DataSet
        Dim sql As New StringBuilder
        Dim mConexao As ClConBanco
        sql.Append(" SELECT cod_for, razao,nomefantasia, telefone, cnpj")
        sql.Append(" FROM fornecedor ")
        sql.Append(" WHERE razao like '" & EscapaTexto(Trim(strDescricao)) & "%' order by razao")
        mConexao = New ClConBanco()
        Return mConexao.RetornaDataSet(sql.ToString())
    End Function

    ''' <summary>
    ''' Removes the supplier whose cod_for equals the trimmed argument; despite the parameter name,
    ''' the argument is a code.
    ''' </summary>
    Public Sub Excluir(ByVal Nome As String)
        Dim mConexao As ClConBanco
        Dim sql As New StringBuilder
        sql.Append(" DELETE FROM fornecedor ")
        sql.Append(" WHERE cod_for = '" & EscapaTexto(Trim(Nome)) & "'")
        mConexao = New ClConBanco
        mConexao.ExecutaComando(sql.ToString)
    End Sub

    ''' <summary>
    ''' Permanently removes one ProdutoFor row by sequencia, the Seq column from ListaPro.
    ''' InativarProd below keeps the row and only hides it from ListaPro calls that ask for 'A'.
    ''' </summary>
    Public Sub ExcluirProd(ByVal Nome As String)
        Dim mConexao As ClConBanco
        Dim sql As New StringBuilder
        sql.Append(" DELETE FROM ProdutoFor ")
        sql.Append(" WHERE sequencia = '" & EscapaTexto(Trim(Nome)) & "'")
        mConexao = New ClConBanco
        mConexao.ExecutaComando(sql.ToString)
    End Sub

    Public Sub InativarProd(ByVal Nome As String)
        Dim mConexao As ClConBanco
        Dim sql As New StringBuilder
        sql.Append(" Update ProdutoFor ")
        sql.Append(" set estatus = 'I' WHERE sequencia = '" & EscapaTexto(Trim(Nome)) & "'")
        mConexao = New ClConBanco
        mConexao.ExecutaComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Reverses InativarProd by setting estatus back to 'A' for the given sequencia.
    ''' </summary>
    Public Sub ReativarProd(ByVal Nome As String)
        Dim mConexao As ClConBanco
        Dim sql As New StringBuilder
        sql.Append(" Update ProdutoFor ")
        sql.Append(" set estatus = 'A' WHERE sequencia = '" & EscapaTexto(Trim(Nome)) & "'")
        mConexao = New ClConBanco
        mConexao.ExecutaComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Inserts a supplier from the current property values. The column list and the VALUES list are
    ''' matched by position, so a new column must be added to both at the same place. cod_for is not
    ''' in the list, so this statement does not supply it.
    ''' </summary>
    Public Sub Gravar()
        Dim mConexao As ClConBanco
        Dim sql As New StringBuilder

        sql.Append(" INSERT INTO Fornecedor ")
        sql.Append(" ( ")
        sql.Append(" Data ")
        sql.Append(", razao ")
        sql.Append(", nomefantasia ")
        sql.Append(", cnpj ")
        sql.Append(", endereco ")
        sql.Append(", bairro ")
        sql.Append(", cidade ")
        sql.Append(", estado ")
        sql.Append(", cep ")
        sql.Append(", site ")
        sql.Append(", email ")
        sql.Append(", telefone ")
        sql.Append(", fax ")
        sql.Append(", contato ")
        sql.Append(", cod_aux ")
        sql.Append(", desconto ")
        sql.Append(", estatus ")
        sql.Append(", disponivel ")
        sql.Append(", compra ")
        sql.Append(", condpagamento ")
        sql.Append(" ) ")
        sql.Append(" VALUES ( ")
        ' CStr formats the Date in the current culture, so the literal the server receives depends
        ' on the machine's regional settings.
        sql.Append(" '" & CStr(_Data) & "' ")
        sql.Append(", '" & EscapaTexto(_nome) & "'")
        sql.Append(", '" & EscapaTexto(_nomefantasia) & "'")
        sql.Append(", '" & EscapaTexto(_cpf_cnpj) & "' ")
        sql.Append(", '" & EscapaTexto(_endereco) & "' ")
        sql.Append(", '" & EscapaTexto(_bairro) & "' ")
        sql.Append(", '" & EscapaTexto(_cidade) & "' ")
        ' Only the first two characters of estado are stored, e.g. SAO PAULO becomes SA. A shorter
        ' value is kept as it is.
        sql.Append(", '" & EscapaTexto(Left(_estado, 2)) & "' ")
        sql.Append(", '" & EscapaTexto(_cep) & "' ")
        sql.Append(", '" & EscapaTexto(_site) & "' ")
        sql.Append(", '" & EscapaTexto(_email) & "' ")
        sql.Append(", '" & EscapaTexto(_telefone) & "' ")
        sql.Append(", '" & EscapaTexto(_fax) & "' ")
        sql.Append(", '" & EscapaTexto(_contato) & "' ")
        ' Referencia is stored as cod_aux, the column that PesqFornec searches.
        sql.Append(", '" & EscapaTexto(_Referencia) & "' ")
        sql.Append(", '" & EscapaTexto(_Desconto) & "' ")
        sql.Append(", '" & EscapaTexto(_estatus) & "' ")
        sql.Append(", '" & EscapaTexto(_Disponivel) & "' ")
        sql.Append(", '" & EscapaTexto(_Compra) & "' ")
        sql.Append(", '" & EscapaTexto(_CondPagamento) & "' ")
        sql.Append(" ); ")
        mConexao = New ClConBanco
        mConexao.ExecutaComando(sql.ToString)
    End Sub

    ''' <summary>
    ''' Links a product to the supplier held in codigo: SeqPro becomes Cod_Pro, and the Desconto
    ''' property fills the Fator column.
    ''' </summary>
    Public Sub GravarProd()
        Dim mConexao As ClConBanco
        Dim sql As New StringBuilder

        sql.Append(" INSERT INTO ProdutoFor ")
        sql.Append(" ( ")
        sql.Append(" Data ")
        sql.Append(", Cod_For ")
        sql.Append(", Cod_Pro ")
        sql.Append(", Descricao ")
        sql.Append(", Valor ")
        sql.Append(", Fator ")
        sql.Append(", Custo ")
        sql.Append(", estatus ")
        sql.Append(" ) ")
        sql.Append(" VALUES ( ")
        sql.Append(" '" & CStr(_Data) & "' ")
        sql.Append(", '" & EscapaTexto(_codigo) & "'")
        sql.Append(", '" & EscapaTexto(_SeqPro) & "'")
        sql.Append(", '" & EscapaTexto(_Descricao) & "' ")
        sql.Append(", '" & EscapaTexto(_ValorPro) & "' ")
        sql.Append(", '" & EscapaTexto(_Desconto) & "' ")
        sql.Append(", '" & EscapaTexto(_Custo) & "' ")
        sql.Append(", '" & EscapaTexto(_estatus) & "' ")
        sql.Append(" ); ")
        mConexao = New ClConBanco
        mConexao.ExecutaComando(sql.ToString)
    End Sub

    ''' <summary>
    ''' Rewrites the supplier row matched by codigo with the current property values. Unlike Gravar,
    ''' it leaves Data and estado untouched. Every other listed column is overwritten, so a property
    ''' left as Nothing is written as empty text.
    ''' </summary>
    Public Sub Alterar()
        Dim mConexao As ClConBanco
        Dim sql As New StringBuilder
        sql.Append(" UPDATE fornecedor ")
        sql.Append(" SET ")
        sql.Append(" razao = '" & EscapaTexto(_nome) & "' ")
        sql.Append(", nomefantasia = '" & EscapaTexto(_nomefantasia) & "' ")
        sql.Append(", Telefone = '" & EscapaTexto(_telefone) & "' ")
        sql.Append(", endereco = '" & EscapaTexto(_endereco) & "' ")
        sql.Append(", Bairro = '" & EscapaTexto(_bairro) & "' ")
        sql.Append(", cidade = '" & EscapaTexto(_cidade) & "' ")
        sql.Append(", cnpj = '" & EscapaTexto(_cpf_cnpj) & "' ")
        sql.Append(", contato = '" & EscapaTexto(_contato) & "' ")
        sql.Append(", email = '" & EscapaTexto(_email) & "' ")
        sql.Append(", site = '" & EscapaTexto(_site) & "' ")
        sql.Append(", cep = '" & EscapaTexto(_cep) & "' ")
        sql.Append(", fax = '" & EscapaTexto(_fax) & "' ")
        sql.Append(", cod_aux = '" & EscapaTexto(_Referencia) & "' ")
        sql.Append(", desconto = '" & EscapaTexto(_Desconto) & "' ")
        sql.Append(", estatus = '" & EscapaTexto(_estatus) & "' ")
        sql.Append(", disponivel = '" & EscapaTexto(_Disponivel) & "' ")
        sql.Append(", compra = '" & EscapaTexto(_Compra) & "' ")
        sql.Append(", condpagamento = '" & EscapaTexto(_CondPagamento) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" cod_for = '" & EscapaTexto(_codigo) & "' ")
        mConexao = New ClConBanco
        mConexao.ExecutaComando(sql.ToString)
    End Sub

    ''' <summary>
    ''' Returns every supplier ordered by razao.
    ''' </summary>
    Public Function ListarUsuario(ByVal nome As String) As SqlClient.SqlDataReader
        Dim mConexao As ClConBanco
        Dim sql As String = "select * from fornecedor order by razao"

        mConexao = New ClConBanco
        Return mConexao.RetornaDataReader(sql.ToString())
    End Function

    ''' <summary>
    ''' Fetches the full supplier row by cod_for, the key that Excluir and Alterar also use.
    ''' </summary>
    Public Function PesquisaFornec(ByVal nome As String) As SqlClient.SqlDataReader
        Dim mConexao As ClConBanco
        Dim sql As String = "select * from fornecedor where cod_for = '" & EscapaTexto(Trim(nome)) & "'"

        mConexao = New ClConBanco
        Return mConexao.RetornaDataReader(sql.ToString())
    End Function


    ''' <summary>
    ''' Looks up suppliers by cod_aux, the value Gravar takes from Referencia. If several suppliers
    ''' share a cod_aux, the reader returns all of them.
    ''' </summary>
    Public Function PesqFornec(ByVal nome As String) As SqlClient.SqlDataReader
        Dim mConexao As ClConBanco
        Dim sql As String = "select * from fornecedor where cod_aux = '" & EscapaTexto(Trim(nome)) & "'"

        mConexao = New ClConBanco
        Return mConexao.RetornaDataReader(sql.ToString())
    End Function


End Class
