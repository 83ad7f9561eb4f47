Imports System
Imports System.Text
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Data

Public Class ClnTranportadoras

    ''' <summary>
    ''' Gravar and Alterar read these private fields directly, so the database receives the text as
    ''' the setters below left it. For example, nome "Rapido Sul" is stored as "RAPIDO SUL" and
    ''' email is stored in lowercase.
    ''' </summary>
    Private _codigo As Integer
    Private _nome As String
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
    Private _fax As String
    Private _observacao As String
    Private _Data As Date
    Public _txtNomes As String

    ''' <summary>
    ''' These public fields also back properties. Code can write to them directly, but only
    ''' assignment through the properties applies the case conversion.
    ''' </summary>
    Public _cabecalho As String
    Public _contato As String
    Public _inscmun As String
    Public _inscest As String
    Public _DtInicio As String
    Public _DtFinal As String
    Public Property DtInicio() As String
        Get
            Return _DtInicio
        End Get
        Set(ByVal value As String)
            _DtInicio = value
        End Set
    End Property
    Public Property DtFinal() As String
        Get
            Return _DtFinal
        End Get
        Set(ByVal value As String)
            _DtFinal = value
        End Set
    End Property
    Public Property codigo() As Integer
        Get
            Return _codigo
        End Get
        Set(ByVal value As Integer)
            _codigo = value
        End Set
    End Property
    Public Property contato() As String
        Get
            Return _contato
        End Get
        Set(ByVal value As String)
            ' ToUpper is called on the incoming value, so assigning Nothing raises a
            ' NullReferenceException. The same holds for every setter here that changes case.
            _contato = value.ToUpper
        End Set
    End Property
    Public Property inscmun() As String
        Get
            Return _inscmun
        End Get
        Set(ByVal value As String)
            ' The registration numbers, the e-mail and the site are lowercased, unlike the names
            ' and address parts, which are uppercased.
            _inscmun = value.ToLower
        End Set
    End Property
    Public Property cabecalho() As String
        Get
            Return _cabecalho
        End Get
        Set(ByVal value As String)
            _cabecalho = value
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
    Public Property nome() As String
        Get
            Return _nome
        End Get
        Set(ByVal value As String)
            _nome = value.ToUpper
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
    Public Property cnpj() As String
        Get
            Return _cnpj
        End Get
        Set(ByVal value As String)
            _cnpj = value
        End Set
    End Property
    Public Property cpf() As String
        Get
            Return _cpf
        End Get
        Set(ByVal value As String)
            _cpf = value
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
    Public Property cep() As String
        Get
            Return _cep
        End Get
        Set(ByVal value As String)
            _cep = value.ToUpper
        End Set
    End Property
    Public Property observacao() As String
        Get
            Return _observacao
        End Get
        Set(ByVal value As String)
            _observacao = value.ToUpper
        End Set
    End Property
    ''' <summary>
    ''' The property is typed String over a Date field. The getter converts the date to text in the
    ''' current culture. The setter uppercases the text and VB then converts it to Date, throwing
    ''' InvalidCastException if the text is not a recognizable date.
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
    ''' Doubles every single quote so a value can sit inside a quoted SQL literal; for example,
    ''' D'AGUA becomes D''AGUA. Every query builder below passes free text through this before
    ''' concatenation.
    ''' </summary>
    Private Shared Function Aspas(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function
    ''' <summary>
    ''' Searches by company-name prefix. Input "  trans " is trimmed and becomes Razao like
    ''' 'trans%'. Rows come back ordered by Razao, with cod_tra renamed to the column codigo, and
    ''' the SQL text is handed to ClConBanco.RetornaDataSet.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet

        Dim cmd As New StringBuilder
        cmd.Append(" SELECT  Razao, Telefone, CNPJ, IE , cod_tra as codigo ")
        cmd.Append(" FROM Transportadoras ")
        cmd.Append(" WHERE Razao like '" & Aspas(Trim(strDescricao)) & "%' order by Razao")

        Dim ConBanco As New ClConBanco()

        Return ConBanco.RetornaDataSet(cmd.ToString())
    End Function
    Public Function LstTransp(ByRef strDescricao As String) As DataSet

        Dim cmd As New StringBuilder
        cmd.Append(" SELECT  Razao, Telefone, CNPJ, IE , cod_tra as codigo ")
        cmd.Append(" FROM Transportadoras ")
        ' Uses the same column list as Lista but filters on a CNPJ prefix. The query text is
        ' identical to LstTranspCNPJ's, so both return the same rows for the same input.
        cmd.Append(" WHERE  cnpj like '" & Aspas(Trim(strDescricao)) & "%' order by Razao")

        Dim ConBanco As New ClConBanco()
        Return ConBanco.RetornaDataSet(cmd.ToString())
    End Function
    Public Function LstTranspCNPJ(ByRef strDescricao As String) As DataSet

        Dim cmd As New StringBuilder
        cmd.Append(" SELECT  Razao, Telefone, CNPJ, IE , cod_tra as codigo ")
        cmd.Append(" FROM Transportadoras ")
        cmd.Append(" WHERE  cnpj like '" & Aspas(Trim(strDescricao)) & "%' order by Razao")

        Dim ConBanco As New ClConBanco()
        Return ConBanco.RetornaDataSet(cmd.ToString())
    End Function
    ''' <summary>
    ''' The argument is trimmed, quoted and compared with cod_tra, so callers pass the carrier code.
    ''' When no cod_tra matches, no row is deleted.
    ''' </summary>
    Public Sub Excluir(ByVal Nome As String)
        Dim cmd As New StringBuilder

        cmd.Append(" DELETE FROM Transportadoras ")
        cmd.Append(" WHERE cod_tra = '" & Aspas(Trim(Nome)) & "'")

        Dim conBanco As ClConBanco = New ClConBanco()

        conBanco.ExecutaComando(cmd.ToString())
    End Sub
    ''' <summary>
    ''' Inserts a new row from the current field values. The column list and the VALUES list are
    ''' matched by position, so a new column needs its value added at the same position.
    ''' </summary>
    Public Sub Gravar()
        Dim cmd As New StringBuilder

        cmd.Append(" INSERT INTO Transportadoras ")
        cmd.Append(" ( ")
        cmd.Append(" Data ")
        cmd.Append(", Razao ")
        cmd.Append(", NomeFantasia ")
        cmd.Append(", cnpj ")
        cmd.Append(", ie ")
        cmd.Append(", im ")
        cmd.Append(", endereco ")
        cmd.Append(", bairro ")
        cmd.Append(", cidade ")
        cmd.Append(", estado ")
        cmd.Append(", cep ")
        cmd.Append(", site ")
        cmd.Append(", email ")
        cmd.Append(", telefone ")
        cmd.Append(", contato ")
        cmd.Append(", desconto ")
        cmd.Append(", estatus ")
        cmd.Append(", disponivel ")
        cmd.Append(", fax ")
        cmd.Append(" ) ")
        cmd.Append(" VALUES ( ")
        ' Data is written as yyyyMMdd HH:mm:ss with the invariant culture. SQL Server reads this
        ' form the same way whatever its language or date-format setting, so local day/month order
        ' cannot swap the parts.
        cmd.Append(" '" & _Data.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' ")
        ' nome fills both Razao and NomeFantasia, and Alterar keeps the two columns equal in the
        ' same way.
        cmd.Append(", '" & Aspas(_nome) & "'")
        cmd.Append(", '" & Aspas(_nome) & "' ")
        cmd.Append(", '" & Aspas(_cnpj) & "' ")
        cmd.Append(", '" & Aspas(_inscest) & "' ")
        cmd.Append(", '" & Aspas(_inscmun) & "' ")
        cmd.Append(", '" & Aspas(_endereco) & "' ")
        cmd.Append(", '" & Aspas(_bairro) & "' ")
        cmd.Append(", '" & Aspas(_cidade) & "' ")
        cmd.Append(", '" & Aspas(_estado) & "' ")
        cmd.Append(", '" & Aspas(_cep) & "' ")
        cmd.Append(", '" & Aspas(_site) & "' ")
        cmd.Append(", '" & Aspas(_email) & "' ")
        cmd.Append(", '" & Aspas(_telefone) & "' ")
        cmd.Append(", '" & Aspas(_contato) & "' ")
        ' desconto, estatus and disponivel take fixed values on every insert. They do not come
        ' from any field, and Alterar does not change them.
        cmd.Append(", 0 ")
        cmd.Append(", 'A' ")
        cmd.Append(", '' ")
        cmd.Append(", '" & Aspas(_fax) & "' ")
        cmd.Append(" ); ")

        Dim conBanco As ClConBanco = New ClConBanco()

        conBanco.ExecutaComando(cmd.ToString())
    End Sub
    ''' <summary>
    ''' Rewrites the row whose cod_tra equals codigo, so codigo must be set before calling, for
    ''' example from the codigo column returned by Lista. Data and the three fixed status columns
    ''' are left untouched.
    ''' </summary>
    Public Sub Alterar()
        Dim cmd As New StringBuilder
        cmd.Append(" UPDATE Transportadoras ")
        cmd.Append(" SET ")
        cmd.Append(" razao = '" & Aspas(_nome) & "' ")
        cmd.Append(", nomefantasia = '" & Aspas(_nome) & "' ")
        cmd.Append(", Telefone = '" & Aspas(_telefone) & "' ")
        cmd.Append(", endereco = '" & Aspas(_endereco) & "' ")
        cmd.Append(", Bairro = '" & Aspas(_bairro) & "' ")
        cmd.Append(", cidade = '" & Aspas(_cidade) & "' ")
        cmd.Append(", cnpj = '" & Aspas(_cnpj) & "' ")
        cmd.Append(", ie = '" & Aspas(_inscest) & "' ")
        cmd.Append(", im = '" & Aspas(_inscmun) & "' ")
        cmd.Append(", email = '" & Aspas(_email) & "' ")
        cmd.Append(", site = '" & Aspas(_site) & "' ")
        cmd.Append(", cep = '" & Aspas(_cep) & "' ")
        ' Only the first two characters of estado are stored here: "SP" stays "SP" and "SAO PAULO"
        ' becomes "SA". Gravar stores the full value instead.
        cmd.Append(", estado = '" & Aspas(Left(_estado, 2)) & "' ")
        cmd.Append(", contato = '" & Aspas(_contato) & "' ")
        cmd.Append(", fax = '" & Aspas(_fax) & "' ")
        cmd.Append(" WHERE ")
        ' codigo is an Integer, so it is embedded without Aspas; a value of 42 produces cod_tra =
        ' '42'.
        cmd.Append(" cod_tra = '" & _codigo & "' ")

        Dim conBanco As ClConBanco = New ClConBanco
        conBanco.ExecutaComando(cmd.ToString)

    End Sub
    ''' <summary>
    ''' Returns every column of every row, with no filter and no ordering. The SqlDataReader comes
    ''' from ClConBanco and the caller reads it row by row.
    ''' </summary>
    Public Function ListarTransportadoras(ByVal nome As String) As SqlDataReader
        Dim sql As String
        sql = "select * from Transportadoras "

        Dim ConBanco As New ClConBanco()

        Return ConBanco.RetornaDataReader(sql.ToString())
    End Function
    ''' <summary>
    ''' Looks up one carrier by exact cod_tra match, with the value trimmed and quoted as in
    ''' Excluir, and returns all of its columns.
    ''' </summary>
    Public Function ListarUsuario(ByVal nome As String) As SqlDataReader
        Dim sql As String
        sql = "select * from Transportadoras where cod_tra = '" & Aspas(Trim(nome)) & "'"

        Dim ConBanco As New ClConBanco()

        Return ConBanco.RetornaDataReader(sql.ToString())
    End Function
    ''' <summary>
    ''' Requires an exact CNPJ match, unlike the prefix match in LstTransp. Only surrounding spaces
    ''' are trimmed, so the text must equal the stored cnpj, punctuation included.
    ''' </summary>
    Public Function PesquisaDocCliente(ByVal nome As String) As SqlDataReader
        Dim sql As String
        sql = "select * from Transportadoras where cnpj = '" & Aspas(Trim(nome)) & "'"

        Dim ConBanco As New ClConBanco()

        Return ConBanco.RetornaDataReader(sql.ToString())
    End Function
    ''' <summary>
    ''' Rows are ordered by cod_tra descending, so the first row read holds the highest code
    ''' together with its razao.
    ''' </summary>
    Public Function UltimoRegistro(ByVal nome As String) As SqlDataReader
        Dim sql As String
        sql = "select cod_tra,razao from Transportadoras order by cod_tra desc"

        Dim ConBanco As New ClConBanco()

        Return ConBanco.RetornaDataReader(sql.ToString())
    End Function
End Class
