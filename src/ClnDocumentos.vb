''' <summary>
''' Holds one row of the Documentos table in string properties and turns it into INSERT, UPDATE and
''' SELECT text, which a new ClConBanco runs on each call. There are two ways to key a row. Gravar,
''' Alterar, RegAutorizacao and PesqDocumento work on the sequencia column. GravarEscrit,
''' AlterarEscrit and PesqDocEscrit store or match the Sequencia property in SeqUnidade, paired with
''' Unidade. A document is inserted with empty authorization columns, and RegAutorizacao fills them
''' later. Every value is sent as quoted text after SqlTexto, so amounts and dates reach the
''' database in whatever text format the caller set.
''' </summary>
Public Class ClnDocumentos

    ''' <summary>
    ''' Every column is held as String, including amounts, counts and dates, and is always written
    ''' inside quotes.
    ''' </summary>
    Private _nome As String
    Private _documento As String
    Private _proposta As String
    Private _cpf_cnpj As String
    Private _valororig As String
    Private _valorcalc As String
    Private _parcela As String
    Private _qtdpar As String
    Private _vencdocumento As String
    Private _cartao As String
    Private _beneficiario As String
    Private _numbanco As String
    Private _numboleto As String
    Private _usuarioreg As String
    Private _usuarioaut As String
    Private _numautorizacao As String
    Private _DataAutorizacao As String
    Private _Unidade As String
    Private _imgdocumento As String
    Private _registro As String
    Private _sequencia As String

    ''' <summary>
    ''' Doubles each single quote so the value stays inside its quoted literal, for example A'B
    ''' becomes A''B.
    ''' </summary>
    Private Shared Function SqlTexto(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    Public Property Nome() As String
        Get
            Return _nome
        End Get
        Set(ByVal value As String)
            ' Nome, Documento, Proposta, Beneficario, NumBanco and NumBoleto are stored
            ' uppercased, so these setters throw on Nothing; the other setters keep the value
            ' exactly as given.
            _nome = value.ToUpper
        End Set
    End Property
    Public Property NumAutorizacao() As String
        Get
            Return _numautorizacao
        End Get
        Set(ByVal value As String)
            ' Written to the database only by RegAutorizacao; both inserts put empty text in
            ' numautorizacao instead.
            _numautorizacao = value
        End Set
    End Property
    Public Property Documento() As String
        Get
            Return _documento
        End Get
        Set(ByVal value As String)
            _documento = value.ToUpper
        End Set
    End Property
    Public Property Proposta() As String
        Get
            Return _proposta
        End Get
        Set(ByVal value As String)
            _proposta = value.ToUpper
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
    Public Property ValorOrig() As String
        Get
            Return _valororig
        End Get
        Set(ByVal value As String)
            ' ValorOrig and ValorCalc go to separate columns, and nothing in this class derives
            ' one from the other.
            _valororig = value
        End Set
    End Property
    Public Property ValorCalc() As String
        Get
            Return _valorcalc
        End Get
        Set(ByVal value As String)
            _valorcalc = value
        End Set
    End Property
    Public Property Parcela() As String
        Get
            Return _parcela
        End Get
        Set(ByVal value As String)
            ' Parcela and QtdPar are stored independently; no check ties the installment number to
            ' the count here.
            _parcela = value
        End Set
    End Property
    Public Property QtdPar() As String
        Get
            Return _qtdpar
        End Get
        Set(ByVal value As String)
            _qtdpar = value
        End Set
    End Property
    Public Property VencDocumento() As String
        Get
            Return _vencdocumento
        End Get
        Set(ByVal value As String)
            _vencdocumento = value
        End Set
    End Property
    Public Property Cartao() As String
        Get
            Return _cartao
        End Get
        Set(ByVal value As String)
            _cartao = value
        End Set
    End Property
    Public Property Beneficario() As String
        Get
            Return _beneficiario
        End Get
        Set(ByVal value As String)
            _beneficiario = value.ToUpper
        End Set
    End Property
    Public Property NumBanco() As String
        Get
            Return _numbanco
        End Get
        Set(ByVal value As String)
            _numbanco = value.ToUpper
        End Set
    End Property
    Public Property NumBoleto() As String
        Get
            Return _numboleto
        End Get
        Set(ByVal value As String)
            _numboleto = value.ToUpper
        End Set
    End Property
    Public Property UsuarioReg() As String
        Get
            Return _usuarioreg
        End Get
        Set(ByVal value As String)
            _usuarioreg = value
        End Set
    End Property
    Public Property UsuarioAut() As String
        Get
            Return _usuarioaut
        End Get
        Set(ByVal value As String)
            _usuarioaut = value
        End Set
    End Property
    ''' <summary>
    ''' RegAutorizacao writes this text unchanged into dataautorizacao, so the caller decides its
    ''' format.
    ''' </summary>
    Public Property DataAutorizacao() As String
        Get
            Return _DataAutorizacao
        End Get
        Set(ByVal value As String)
            _DataAutorizacao = value
        End Set
    End Property
    Public Property Unidade() As String
        Get
            Return _Unidade
        End Get
        Set(ByVal value As String)
            _Unidade = value
        End Set
    End Property
    Public Property IMGDocumento() As String
        Get
            Return _imgdocumento
        End Get
        Set(ByVal value As String)
            _imgdocumento = value
        End Set
    End Property
    ''' <summary>
    ''' Written by both inserts and both updates, and compared with &gt;= by Lista.
    ''' </summary>
    Public Property Registro() As String
        Get
            Return _registro
        End Get
        Set(ByVal value As String)
            _registro = value
        End Set
    End Property
    ''' <summary>
    ''' Serves as the sequencia key for Alterar, RegAutorizacao and PesqDocumento, and as the
    ''' SeqUnidade value for GravarEscrit and AlterarEscrit.
    ''' </summary>
    Public Property Sequencia() As String
        Get
            Return _sequencia
        End Get
        Set(ByVal value As String)
            _sequencia = value
        End Set
    End Property

    ''' <summary>
    ''' Lists documents whose registro is at or after the trimmed argument, newest first. The
    ''' comparison is made against a quoted literal.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet
        'Função de listagem
        Dim SQL As New Text.StringBuilder

        ' Callers binding the DataSet see exactly these column names and this order, with registro
        ' exposed as Data.
        SQL.Append(" SELECT  Proposta, Registro as Data, Nome, ValorOrig, ValorCalc, QtdPar, Parcela, VencDocumento, Cartao, Beneficiario, NumBanco, NumBoleto, UsuarioReg, UsuarioAut, DataAutorizacao, NumAutorizacao, Sequencia, Documento")
        SQL.Append(" FROM Documentos ")
        SQL.Append(" WHERE registro >= '" & SqlTexto(Trim(strDescricao)) & "' order by Registro Desc")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString)
    End Function

    ''' <summary>
    ''' Inserts every descriptive and registration field. Sequencia and DataAutorizacao are left
    ''' out, and usuarioaut and numautorizacao receive empty text for RegAutorizacao to set later.
    ''' </summary>
    Public Sub Gravar()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" INSERT INTO Documentos ")
        SQL.Append(" ( ")
        SQL.Append(" Nome ")
        SQL.Append(", registro ")
        SQL.Append(", documento ")
        SQL.Append(", proposta ")
        SQL.Append(", cpf_cnpj ")
        SQL.Append(", valororig ")
        SQL.Append(", valorcalc ")
        SQL.Append(", parcela ")
        SQL.Append(", qtdpar ")
        SQL.Append(", vencdocumento ")
        SQL.Append(", cartao ")
        SQL.Append(", beneficiario ")
        SQL.Append(", numbanco ")
        SQL.Append(", numboleto ")
        SQL.Append(", usuarioreg ")
        SQL.Append(", unidade ")
        SQL.Append(", usuarioaut ")
        SQL.Append(", numautorizacao ")
        SQL.Append(" ) ")
        SQL.Append(" VALUES ( ")
        ' The VALUES list follows the column list position by position, so a new column needs its
        ' value at the same position in both lists.
        SQL.Append(" '" & SqlTexto(_nome) & "'")
        SQL.Append(", '" & SqlTexto(_registro) & "' ")
        SQL.Append(", '" & SqlTexto(_documento) & "' ")
        SQL.Append(", '" & SqlTexto(_proposta) & "' ")
        SQL.Append(", '" & SqlTexto(_cpf_cnpj) & "' ")
        SQL.Append(", '" & SqlTexto(_valororig) & "' ")
        SQL.Append(", '" & SqlTexto(_valorcalc) & "' ")
        SQL.Append(", '" & SqlTexto(_parcela) & "' ")
        SQL.Append(", '" & SqlTexto(_qtdpar) & "' ")
        SQL.Append(", '" & SqlTexto(_vencdocumento) & "' ")
        SQL.Append(", '" & SqlTexto(_cartao) & "' ")
        SQL.Append(", '" & SqlTexto(_beneficiario) & "' ")
        SQL.Append(", '" & SqlTexto(_numbanco) & "' ")
        SQL.Append(", '" & SqlTexto(_numboleto) & "' ")
        SQL.Append(", '" & SqlTexto(_usuarioreg) & "' ")
        SQL.Append(", '" & SqlTexto(_Unidade) & "' ")
        ' These two empty literals line up with usuarioaut and numautorizacao in the column list.
        SQL.Append(", '" & "" & "' ")
        SQL.Append(", '" & "" & "' ")
        SQL.Append(" ); ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' Runs the same insert as Gravar, plus SeqUnidade taken from the Sequencia property. Set
    ''' Unidade and Sequencia first, because AlterarEscrit and PesqDocEscrit find the row later by
    ''' that pair.
    ''' </summary>
    Public Sub GravarEscrit()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" INSERT INTO Documentos ")
        SQL.Append(" ( ")
        SQL.Append(" Nome ")
        SQL.Append(", registro ")
        SQL.Append(", documento ")
        SQL.Append(", proposta ")
        SQL.Append(", cpf_cnpj ")
        SQL.Append(", valororig ")
        SQL.Append(", valorcalc ")
        SQL.Append(", parcela ")
        SQL.Append(", qtdpar ")
        SQL.Append(", vencdocumento ")
        SQL.Append(", cartao ")
        SQL.Append(", beneficiario ")
        SQL.Append(", numbanco ")
        SQL.Append(", numboleto ")
        SQL.Append(", usuarioreg ")
        SQL.Append(", unidade ")
        SQL.Append(", usuarioaut ")
        SQL.Append(", numautorizacao ")
        SQL.Append(", SeqUnidade ")

        SQL.Append(" ) ")
        SQL.Append(" VALUES ( ")
        SQL.Append(" '" & SqlTexto(_nome) & "'")
        SQL.Append(", '" & SqlTexto(_registro) & "' ")
        SQL.Append(", '" & SqlTexto(_documento) & "' ")
        SQL.Append(", '" & SqlTexto(_proposta) & "' ")
        SQL.Append(", '" & SqlTexto(_cpf_cnpj) & "' ")
        SQL.Append(", '" & SqlTexto(_valororig) & "' ")
        SQL.Append(", '" & SqlTexto(_valorcalc) & "' ")
        SQL.Append(", '" & SqlTexto(_parcela) & "' ")
        SQL.Append(", '" & SqlTexto(_qtdpar) & "' ")
        SQL.Append(", '" & SqlTexto(_vencdocumento) & "' ")
        SQL.Append(", '" & SqlTexto(_cartao) & "' ")
        SQL.Append(", '" & SqlTexto(_beneficiario) & "' ")
        SQL.Append(", '" & SqlTexto(_numbanco) & "' ")
        SQL.Append(", '" & SqlTexto(_numboleto) & "' ")
        SQL.Append(", '" & SqlTexto(_usuarioreg) & "' ")
        SQL.Append(", '" & SqlTexto(_Unidade) & "' ")
        SQL.Append(", '" & "" & "' ")
        SQL.Append(", '" & "" & "' ")
        ' This value fills SeqUnidade, the column appended after numautorizacao.
        SQL.Append(", '" & SqlTexto(_sequencia) & "' ")
        SQL.Append(" ); ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' Rewrites the row whose sequencia equals Sequencia. Proposta, unidade and the authorization
    ''' columns are not in the SET list, so they keep their stored values.
    ''' </summary>
    Public Sub Alterar()
        Dim SQL As New Text.StringBuilder

        SQL.Append(" UPDATE Documentos ")
        SQL.Append(" SET ")
        SQL.Append(" nome = '" & SqlTexto(_nome) & "' ")
        SQL.Append(", registro = '" & SqlTexto(_registro) & "' ")
        SQL.Append(", documento = '" & SqlTexto(_documento) & "' ")
        SQL.Append(", cpf_cnpj = '" & SqlTexto(_cpf_cnpj) & "' ")
        SQL.Append(", valororig = '" & SqlTexto(_valororig) & "' ")
        SQL.Append(", valorcalc = '" & SqlTexto(_valorcalc) & "' ")
        SQL.Append(", parcela = '" & SqlTexto(_parcela) & "' ")
        SQL.Append(", qtdpar = '" & SqlTexto(_qtdpar) & "' ")
        SQL.Append(", vencdocumento = '" & SqlTexto(_vencdocumento) & "' ")
        SQL.Append(", cartao = '" & SqlTexto(_cartao) & "' ")
        SQL.Append(", beneficiario = '" & SqlTexto(_beneficiario) & "' ")
        SQL.Append(", numbanco = '" & SqlTexto(_numbanco) & "' ")
        SQL.Append(", numboleto = '" & SqlTexto(_numboleto) & "' ")
        ' Reads through the UsuarioReg property, which returns the same field as _usuarioreg.
        SQL.Append(", usuarioreg = '" & SqlTexto(UsuarioReg) & "' ")
        SQL.Append(" WHERE ")
        SQL.Append(" sequencia = '" & SqlTexto(_sequencia) & "' ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' Same SET list as Alterar, but the row is chosen by SeqUnidade and unidade together, which
    ''' matches rows created by GravarEscrit.
    ''' </summary>
    Public Sub AlterarEscrit()
        Dim SQL As New Text.StringBuilder

        SQL.Append(" UPDATE Documentos ")
        SQL.Append(" SET ")
        SQL.Append(" nome = '" & SqlTexto(_nome) & "' ")
        SQL.Append(", registro = '" & SqlTexto(_registro) & "' ")
        SQL.Append(", documento = '" & SqlTexto(_documento) & "' ")
        SQL.Append(", cpf_cnpj = '" & SqlTexto(_cpf_cnpj) & "' ")
        SQL.Append(", valororig = '" & SqlTexto(_valororig) & "' ")
        SQL.Append(", valorcalc = '" & SqlTexto(_valorcalc) & "' ")
        SQL.Append(", parcela = '" & SqlTexto(_parcela) & "' ")
        SQL.Append(", qtdpar = '" & SqlTexto(_qtdpar) & "' ")
        SQL.Append(", vencdocumento = '" & SqlTexto(_vencdocumento) & "' ")
        SQL.Append(", cartao = '" & SqlTexto(_cartao) & "' ")
        SQL.Append(", beneficiario = '" & SqlTexto(_beneficiario) & "' ")
        SQL.Append(", numbanco = '" & SqlTexto(_numbanco) & "' ")
        SQL.Append(", numboleto = '" & SqlTexto(_numboleto) & "' ")
        SQL.Append(", usuarioreg = '" & SqlTexto(UsuarioReg) & "' ")
        SQL.Append(" WHERE ")
        ' Both Sequencia and Unidade must be set; a SeqUnidade value alone can occur under several
        ' units.
        SQL.Append(" SeqUnidade = '" & SqlTexto(_sequencia) & "' and unidade = '" & SqlTexto(_Unidade) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' Changes only numautorizacao, usuarioaut and dataautorizacao on the row with this sequencia;
    ''' set Sequencia before calling.
    ''' </summary>
    Public Sub RegAutorizacao()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE Documentos ")
        SQL.Append(" SET ")
        SQL.Append(" numautorizacao = '" & SqlTexto(_numautorizacao) & "' ")
        SQL.Append(", usuarioaut = '" & SqlTexto(_usuarioaut) & "' ")
        SQL.Append(", dataautorizacao = '" & SqlTexto(_DataAutorizacao) & "' ")
        SQL.Append(" WHERE ")
        SQL.Append(" sequencia = '" & SqlTexto(_sequencia) & "' ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' The argument is not trimmed, so leading or trailing spaces become part of the match.
    ''' </summary>
    Public Function PesqDocumento(ByVal nome As String) As SqlClient.SqlDataReader
        Dim cmd As String
        cmd = "select * from Documentos where sequencia = '" & SqlTexto(nome) & "'"

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataReader(cmd.ToString)
    End Function

    ''' <summary>
    ''' SeqUnidade comes from the argument, but unidade comes from the Unidade property, so set
    ''' Unidade before calling.
    ''' </summary>
    Public Function PesqDocEscrit(ByVal nome As String) As SqlClient.SqlDataReader
        Dim cmd As String
        cmd = "select * from Documentos where SeqUnidade = '" & SqlTexto(nome) & "' and unidade = '" & SqlTexto(_Unidade) & "'"

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataReader(cmd.ToString)
    End Function

End Class
