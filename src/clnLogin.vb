''' <summary>
''' Maintains user rows in the Usuarios table and appends event rows to RegOcorrencia. Each method
''' builds one SQL statement as text and runs it through a new ClConBanco. Callers set the
''' properties a method reads before calling it. Update methods pick their row either by login,
''' taken from Usuario, or by cod_usu, taken from Codigo, and write only their own columns. In
''' Usuarios, data is set with the server's GETDATE(); GravOcorrencia instead stamps its row with
''' the client clock.
''' </summary>
Public Class ClnLogin

#Region "Atributos"

    Private _Usuario As String
    Private _Senha As String
    Private _Acesso As String
    Private _Estatus As String
    Private _Unidade As String
    Private _Codigo As String
    ''' <summary>
    ''' Event text written by GravOcorrencia together with Usuario.
    ''' </summary>
    Private _Ocorrencia As String

#End Region

#Region "Propriedades"

    Public Property Ocorrencia() As String
        Get
            Return Me._Ocorrencia
        End Get
        Set(ByVal value As String)
            Me._Ocorrencia = value
        End Set
    End Property
    ''' <summary>
    ''' User code matched against cod_usu by AlterarEst, AlterarAce, AtuSen and AltUnd.
    ''' </summary>
    Public Property Codigo() As String
        Get
            Return Me._Codigo
        End Get
        Set(ByVal value As String)
            Me._Codigo = value
        End Set
    End Property
    ''' <summary>
    ''' Login value; Gravar inserts it, and Alterar, AltSen and AlterarSen use it to choose their
    ''' row.
    ''' </summary>
    Public Property Usuario() As String
        Get
            Return Me._Usuario
        End Get
        Set(ByVal value As String)
            Me._Usuario = value
        End Set
    End Property

    Public Property Unidade() As String
        Get
            Return Me._Unidade
        End Get
        Set(ByVal value As String)
            Me._Unidade = value

        End Set
    End Property

    Public Property Senha() As String
        Get
            Return Me._Senha
        End Get
        Set(ByVal value As String)
            Me._Senha = value
        End Set
    End Property

    Public Property Acesso() As String
        Get
            Return Me._Acesso
        End Get
        Set(ByVal value As String)
            ' Acesso and Estatus are stored upper-cased. ToUpper on a Nothing value throws, so
            ' these two setters need a non-null string.
            Me._Acesso = value.ToUpper
        End Set
    End Property

    Public Property Estatus() As String
        Get
            Return Me._Estatus
        End Get
        Set(ByVal value As String)
            Me._Estatus = value.ToUpper
        End Set
    End Property

#End Region

#Region "Métodos de Instância"

    ''' <summary>
    ''' Returns every user, with cod_usu aliased as Codigo and unidade as Und. Senha is not among
    ''' the returned columns.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append("SELECT login, data, cod_usu as Codigo, estatus, acesso, unidade as Und  from usuarios")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    Public Function Lista2(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        ' Same columns as Lista plus senha. Only rows whose data is greater than or equal to the
        ' trimmed argument are returned; the comparison follows the column's type on the server.
        sql.Append("SELECT login, data, cod_usu as Codigo, estatus, acesso, unidade as Und, senha  from usuarios where data >= '" & Aspas(Trim(strDescricao)) & "'")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    Public Function PesquisaUsuario(ByVal nome As String) As SqlClient.SqlDataReader
        ' Exact match on login after trimming the argument; LocalizarUsuario builds the same
        ' query.
        Dim sql As String = "select * from Usuarios where login = '" & Aspas(Trim(nome)) & "' "
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Public Sub Excluir(ByVal Nome As String)

        Dim sql As New System.Text.StringBuilder

        sql.Append(" DELETE FROM Usuarios ")
        ' Deletes by cod_usu rather than by login, so the argument is the user code.
        sql.Append(" WHERE cod_usu = '" & Aspas(Trim(Nome)) & "'")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Inserts a user from Usuario, Senha, Acesso, Estatus and Unidade. cod_usu is not supplied,
    ''' and the server sets data to the moment of insertion.
    ''' </summary>
    Public Sub Gravar()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" INSERT INTO Usuarios ")
        sql.Append(" ( ")
        sql.Append(" Login ")
        sql.Append(", Senha ")
        sql.Append(", Acesso ")
        sql.Append(", data ")
        sql.Append(", estatus ")
        sql.Append(", unidade ")
        sql.Append(" ) ")
        sql.Append(" VALUES ( ")
        sql.Append(" '" & Aspas(Me._Usuario) & "' ")
        sql.Append(", '" & Aspas(Me._Senha) & "'")
        sql.Append(", '" & Aspas(Me._Acesso) & "' ")
        sql.Append(", GETDATE() ")
        sql.Append(", '" & Aspas(Me._Estatus) & "' ")
        sql.Append(", '" & Aspas(Me._Unidade) & "' ")
        sql.Append(" ); ")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Only refreshes data to the server time on the row with this login; no other column changes.
    ''' </summary>
    Public Sub Alterar()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" UPDATE Usuarios ")
        sql.Append(" SET ")
        sql.Append(" data = GETDATE() ")
        sql.Append(" WHERE ")
        sql.Append(" login = '" & Aspas(Me._Usuario) & "' ")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Changes only estatus, choosing the row by Codigo, and leaves data untouched.
    ''' </summary>
    Public Sub AlterarEst()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" UPDATE Usuarios ")
        sql.Append(" SET ")
        sql.Append(" estatus = '" & Aspas(Me._Estatus) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" cod_usu = '" & Aspas(Me._Codigo) & "' ")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub
    ''' <summary>
    ''' Changes only acesso, choosing the row by Codigo, and leaves data untouched.
    ''' </summary>
    Public Sub AlterarAce()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" UPDATE Usuarios ")
        sql.Append(" SET ")
        sql.Append(" acesso = '" & Aspas(Me._Acesso) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" cod_usu = '" & Aspas(Me._Codigo) & "' ")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Writes a new senha and refreshes data, choosing the row by login. AtuSen writes the same two
    ''' columns but chooses the row by Codigo.
    ''' </summary>
    Public Sub AltSen()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" UPDATE Usuarios ")
        sql.Append(" SET ")
        sql.Append(" data = GETDATE() ")
        sql.Append(", senha = '" & Aspas(Me._Senha) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" login = '" & Aspas(Me._Usuario) & "' ")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Chooses the row by cod_usu, so Codigo must be set; Usuario is not read here.
    ''' </summary>
    Public Sub AtuSen()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" UPDATE Usuarios ")
        sql.Append(" SET ")
        sql.Append(" data = GETDATE() ")
        sql.Append(", senha = '" & Aspas(Me._Senha) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" cod_usu = '" & Aspas(Me._Codigo) & "' ")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Writes a new unidade and refreshes data on the row chosen by Codigo.
    ''' </summary>
    Public Sub AltUnd()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" UPDATE Usuarios ")
        sql.Append(" SET ")
        sql.Append(" data = GETDATE() ")
        sql.Append(", unidade = '" & Aspas(Me._Unidade) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" cod_usu = '" & Aspas(Me._Codigo) & "' ")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Rewrites acesso, senha and estatus in one statement and refreshes data, choosing the row by
    ''' login. Acesso, Senha, Estatus and Usuario must all be set first.
    ''' </summary>
    Public Sub AlterarSen()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" UPDATE Usuarios ")
        sql.Append(" SET ")
        sql.Append(" acesso = '" & Aspas(Me._Acesso) & "' ")
        sql.Append(", data = GETDATE() ")

        sql.Append(", senha = '" & Aspas(Me._Senha) & "' ")
        sql.Append(", estatus = '" & Aspas(Me._Estatus) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" login = '" & Aspas(Me._Usuario) & "' ")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    Public Function ListarUsuario(ByVal nome As String) As SqlClient.SqlDataReader
        ' Exact match on cod_usu, whereas LocalizarUsuario below matches on login.
        Dim sql As String = "select * from usuarios where cod_usu = '" & Aspas(Trim(nome)) & "'"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function
    Public Function LocalizarUsuario(ByVal nome As String) As SqlClient.SqlDataReader
        Dim sql As String = "select * from usuarios where login = '" & Aspas(Trim(nome)) & "'"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Public Function PesqUsuario(ByVal nome As String) As SqlClient.SqlDataReader
        ' Returns every row and column of usuarios, with no filter.
        Dim sql As String = "select * from usuarios "
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    ''' <summary>
    ''' Appends one event row holding the client's current time, the Usuario value and the
    ''' Ocorrencia text.
    ''' </summary>
    Public Sub GravOcorrencia()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" INSERT INTO RegOcorrencia ")
        sql.Append(" ( ")
        sql.Append(" Data ")
        sql.Append(", Usuario ")
        sql.Append(", Ocorrencia ")
        sql.Append(" ) ")
        sql.Append(" VALUES ( ")
        ' Formatted with the invariant culture so the text is always yyyyMMdd HH:mm:ss with
        ' colons, whatever the machine's regional settings. SQL Server reads this unseparated date
        ' form the same way under any language setting.
        sql.Append(" '" & DateTime.Now.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' ")
        sql.Append(", '" & Aspas(Me._Usuario) & "'")
        sql.Append(", '" & Aspas(Me._Ocorrencia) & "' ")
        sql.Append(" ); ")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    Private Shared Function Aspas(ByVal valor As String) As String
        ' Doubles each single quote so the value stays inside its SQL string literal.
        Return Replace(valor, "'", "''")
    End Function


#End Region

End Class
