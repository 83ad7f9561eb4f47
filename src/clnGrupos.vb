''' <summary>
''' Reads and writes rows of the Grupos table. Each operation builds one SQL statement as text and
''' runs it through a new ClConBanco instance. The three properties carry a row's values: Gravar and
''' Alterar read them, so callers must set them first. The search, lookup and delete methods take
''' their key as an argument instead. Every value placed inside single quotes in the SQL first
''' passes through Aspas, which doubles any quote it contains.
''' </summary>
Public Class ClnGrupos

#Region "Atributos"

    Private _nome As String
    Private _descricao As String
    Private _codigo As String

#End Region

#Region "Propriedades"

    Public Property Nome() As String
        Get
            Return Me._nome
        End Get
        Set(ByVal value As String)
            ' Stored upper-cased. The setter calls ToUpper on the value, so assigning Nothing
            ' throws a NullReferenceException. Gravar and Alterar write this value into the codigo
            ' column.
            Me._nome = value.ToUpper
        End Set
    End Property

    Public Property Descricao() As String
        Get
            Return _descricao
        End Get
        Set(ByVal value As String)
            ' Upper-cased like Nome, with the same need for a non-Nothing value.
            Me._descricao = value.ToUpper
        End Set
    End Property

    Public Property Codigo() As String
        Get
            Return Me._codigo
        End Get
        Set(ByVal value As String)
            Me._codigo = value
        End Set
    End Property

#End Region

#Region "Métodos de Instância"

    ''' <summary>
    ''' Prefix search on codigo. The argument is trimmed, has its quotes doubled and gets a %
    ''' appended, so "ab " becomes LIKE 'ab%'. Matching rows come back sorted by codigo.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append(" SELECT sequencia, codigo, descricao")
        sql.Append(" FROM Grupos ")
        sql.Append(" WHERE codigo like '" & Aspas(Trim(strDescricao)) & "%'  order by codigo")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    Public Sub Excluir(ByVal Nome As String)

        Dim sql As New System.Text.StringBuilder

        sql.Append(" DELETE FROM Grupos ")
        ' Deletes by the sequencia column, so the argument must be a sequencia value, not a
        ' codigo.
        sql.Append(" WHERE sequencia = '" & Aspas(Trim(Nome)) & "'")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Inserts a new group from Nome and Descricao. Sequencia is not in the column list, so the
    ''' database supplies its value.
    ''' </summary>
    Public Sub Gravar()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" INSERT INTO Grupos ")
        sql.Append(" ( ")
        sql.Append(" codigo ")
        sql.Append(", Descricao ")
        sql.Append(" ) ")
        sql.Append(" VALUES ( ")
        sql.Append(" '" & Aspas(Me._nome) & "' ")
        sql.Append(", '" & Aspas(Me._descricao) & "' ")
        sql.Append(" ); ")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Rewrites codigo and descricao on the row whose sequencia equals the Codigo property. Codigo
    ''' must therefore hold a sequencia value before this is called.
    ''' </summary>
    Public Sub Alterar()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" UPDATE Grupos ")
        sql.Append(" SET ")
        sql.Append(" codigo = '" & Aspas(Me._nome) & "'")
        sql.Append(", descricao = '" & Aspas(Me._descricao) & "'")
        sql.Append(" WHERE ")
        sql.Append(" sequencia = '" & Aspas(Me._codigo) & "' ")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    Public Function UltimoRegistro(ByVal nome As String) As SqlClient.SqlDataReader
        ' Sorted by sequencia descending, so the first row read holds the highest sequencia.
        Dim sql As String = "select codigo,sequencia from grupos order by sequencia desc"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function
    Public Function ListarGrupo(ByVal nome As String) As SqlClient.SqlDataReader
        Dim sql As String = "select * from grupos "
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Public Function ListarGru(ByVal nome As String) As SqlClient.SqlDataReader
        ' Exact match on the codigo column, while PesqGrupo below matches on sequencia.
        Dim sql As String = "select * from grupos where codigo = '" & Aspas(Trim(nome)) & "'"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Public Function PesqGrupo(ByVal nome As String) As SqlClient.SqlDataReader
        Dim sql As String = "select * from Grupos where sequencia = '" & Aspas(Trim(nome)) & "'"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Private Shared Function Aspas(ByVal valor As String) As String
        ' Doubles each single quote so the value stays inside its SQL string literal; for example
        ' A'B becomes A''B.
        Return Replace(valor, "'", "''")
    End Function

#End Region

End Class
