''' <summary>
''' Keeps one record of the Cores table (sequencia, codigo, descricao) in uppercased properties and
''' turns it into SQL text, which a new ClConBanco runs on each call. Gravar reads the Codigo and
''' Descricao fields directly, so set them before calling it. Alterar reads those two fields and
''' also Sequencia. SqlTexto processes every value placed inside a quoted literal. Lookups and
''' deletes by sequencia or codigo trim their argument first.
''' </summary>
Public Class ClnCor

    Private _Sequencia As String
    Private _Codigo As String
    Private _Descricao As String

    ''' <summary>
    ''' Doubles each single quote so the value stays inside its quoted literal, for example A'B
    ''' becomes A''B.
    ''' </summary>
    Private Shared Function SqlTexto(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    Public Property Sequencia() As String
        Get
            Return _Sequencia
        End Get
        Set(ByVal value As String)
            ' The setters call ToUpper on the incoming value, so assigning Nothing throws a
            ' NullReferenceException.
            _Sequencia = value.ToUpper
        End Set
    End Property

    Public Property Codigo() As String
        Get
            Return _Codigo
        End Get
        Set(ByVal value As String)
            _Codigo = value.ToUpper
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

    ''' <summary>
    ''' Returns rows whose descricao starts with the trimmed argument, sorted by descricao; with "
    ''' AZ " the filter becomes like 'AZ%'.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet
        'Função de listagem
        Dim SQL As New Text.StringBuilder

        SQL.Append(" SELECT  Descricao, codigo, sequencia")
        SQL.Append(" FROM Cores ")
        SQL.Append(" WHERE descricao like '" & SqlTexto(Trim(strDescricao)) & "%' order by descricao")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString)
    End Function

    Public Sub Excluir(ByVal Nome As String)
        Dim SQL As New Text.StringBuilder
        SQL.Append(" DELETE FROM Cores ")
        SQL.Append(" WHERE sequencia = '" & SqlTexto(Trim(Nome)) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' Inserts only descricao and codigo; sequencia is not part of the insert.
    ''' </summary>
    Public Sub Gravar()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" INSERT INTO Cores ")
        SQL.Append(" ( ")
        SQL.Append(" Descricao ")
        SQL.Append(", codigo ")
        SQL.Append(" ) ")
        SQL.Append(" VALUES ( ")
        SQL.Append(" '" & SqlTexto(_Descricao) & "' ")
        SQL.Append(", '" & SqlTexto(_Codigo) & "'")
        SQL.Append(" ); ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)

    End Sub

    ''' <summary>
    ''' Rewrites descricao and codigo on the row whose sequencia equals the Sequencia property.
    ''' </summary>
    Public Sub Alterar()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE cores ")
        SQL.Append(" SET ")
        SQL.Append(" descricao = '" & SqlTexto(_Descricao) & "' ")
        SQL.Append(", codigo = '" & SqlTexto(_Codigo) & "' ")
        SQL.Append(" WHERE ")
        SQL.Append(" sequencia = '" & SqlTexto(_Sequencia) & "' ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub
    ''' <summary>
    ''' PesqCor matches by sequencia and ListarCor by codigo; both hand back the SqlDataReader that
    ''' RetornaDataReader returns.
    ''' </summary>
    Public Function PesqCor(ByVal nome As String) As SqlClient.SqlDataReader
        Dim cmd As String
        cmd = "select * from cores where sequencia = '" & SqlTexto(Trim(nome)) & "'"

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataReader(cmd.ToString)
    End Function
    Public Function ListarCor(ByVal nome As String) As SqlClient.SqlDataReader
        Dim cmd As String
        cmd = "select * from cores where codigo = '" & SqlTexto(Trim(nome)) & "'"

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataReader(cmd.ToString)
    End Function
    ''' <summary>
    ''' Ignores its argument and returns every color ordered by descricao.
    ''' </summary>
    Public Function ListarCores(ByVal nome As String) As SqlClient.SqlDataReader
        Dim cmd As String
        cmd = "select * from Cores order by descricao "

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataReader(cmd.ToString)
    End Function

End Class
