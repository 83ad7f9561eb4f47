''' <summary>
''' Stores and queries messages between units in the MMensagem table. Each method builds one SQL
''' statement as text and runs it through a new ClConBanco. Callers first set what a method reads:
''' Unidade for the listings, Origem for LocalizarMensaLoja, Seq, Usuario and DataLeu for the status
''' updates, and every message field for Gravar. ListaRec methods list rows addressed to the unit,
''' except ListaRec5 and ListaRec6, which list rows the unit sent to destino '0'. ListaEnv methods
''' list rows the unit sent. The PesqMReceb methods count rows addressed to '0' whose estatus is
''' 'A'.
''' </summary>
Public Class ClnMensa

#Region "Atributos"

    ''' <summary>
    ''' Unit code that the listing methods compare against destino or origem.
    ''' </summary>
    Private _Unidade As String
    Private _Usuario As String
    Private _Mensa As String
    Private _Data As String
    Private _DataLeu As String
    Private _Setor As String
    Private _Origem As String
    Private _Destino As String
    Private _Estatus As String
    Private _Controle As String
    ''' <summary>
    ''' Sequencia of the row that AtuMensa, AtuEtiCan and AtuEtiImp update.
    ''' </summary>
    Private _Seq As String

#End Region

#Region "Propriedades"

    Public Property Seq() As String
        Get
            Return Me._Seq
        End Get
        Set(ByVal value As String)
            Me._Seq = value
        End Set
    End Property

    Public Property Controle() As String
        Get
            Return Me._Controle
        End Get
        Set(ByVal value As String)
            ' Controle and Estatus are upper-cased on assignment, so a Nothing value throws in
            ' ToUpper.
            Me._Controle = value.ToUpper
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
    Public Property Unidade() As String
        Get
            Return Me._Unidade
        End Get
        Set(ByVal value As String)
            Me._Unidade = value
        End Set
    End Property
    Public Property Origem() As String
        Get
            Return Me._Origem
        End Get
        Set(ByVal value As String)
            Me._Origem = value
        End Set
    End Property
    Public Property Destino() As String
        Get
            Return Me._Destino
        End Get
        Set(ByVal value As String)
            Me._Destino = value
        End Set
    End Property
    ''' <summary>
    ''' Kept as text and inserted as given by Gravar, so its format must be one the data column
    ''' accepts.
    ''' </summary>
    Public Property Data() As String
        Get
            Return Me._Data
        End Get
        Set(ByVal value As String)
            Me._Data = value
        End Set
    End Property
    Public Property DataLeu() As String
        Get
            Return Me._DataLeu
        End Get
        Set(ByVal value As String)
            Me._DataLeu = value
        End Set
    End Property
    Public Property Mensa() As String
        Get
            Return Me._Mensa
        End Get
        Set(ByVal value As String)
            Me._Mensa = value
        End Set
    End Property

    Public Property Setor() As String
        Get
            Return Me._Setor
        End Get
        Set(ByVal value As String)
            ' Setor and Usuario are lower-cased on assignment, so Gravar stores setor and usuario
            ' in lower case.
            Me._Setor = value.ToLower
        End Set
    End Property

    Public Property Usuario() As String
        Get
            Return Me._Usuario
        End Get
        Set(ByVal value As String)
            Me._Usuario = value.ToLower
        End Set
    End Property

#End Region

#Region "Métodos de Instância"

    ''' <summary>
    ''' Inbox for the Estoque sector: rows addressed to Unidade and dated at or after the argument,
    ''' newest first. The setor output column is replaced by the sender's nomefantasia from filiais,
    ''' or by 'Interno' when origem matches no branch.
    ''' </summary>
    Public Function ListaRec1(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append(" select Data, Usuario, mensagem, origem, isnull((Select nomefantasia from filiais where cod_fil = origem),'Interno') as setor, sequencia, estatus")
        sql.Append(" from MMensagem ")
        sql.Append(" where data >= '" & Aspas(Trim(strDescricao)) & "' and destino = '" & Aspas(Trim(_Unidade)) & "' and setor = 'Estoque' order by Data desc")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    ''' <summary>
    ''' Same inbox query as ListaRec1, limited to the Financeiro sector.
    ''' </summary>
    Public Function ListaRec2(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append(" select Data, Usuario, mensagem, origem, isnull((Select nomefantasia from filiais where cod_fil = origem),'Interno') as setor, sequencia, estatus")
        sql.Append(" from MMensagem ")
        sql.Append(" where data >= '" & Aspas(Trim(strDescricao)) & "' and destino = '" & Aspas(Trim(_Unidade)) & "' and setor = 'Financeiro'  order by Data desc")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    ''' <summary>
    ''' Same inbox query as ListaRec1, limited to the Dpto Pessoal sector.
    ''' </summary>
    Public Function ListaRec3(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append(" select Data, Usuario, mensagem, origem, isnull((Select nomefantasia from filiais where cod_fil = origem),'Interno') as setor, sequencia, estatus")
        sql.Append(" from MMensagem ")
        sql.Append(" where data >= '" & Aspas(Trim(strDescricao)) & "' and destino = '" & Aspas(Trim(_Unidade)) & "' and setor = 'Dpto Pessoal'  order by Data desc")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    ''' <summary>
    ''' Inbox across all sectors. It returns the stored setor column as is and omits estatus.
    ''' </summary>
    Public Function ListaRec4(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append(" select Data, Usuario, mensagem, origem, setor, sequencia")
        sql.Append(" from MMensagem ")
        sql.Append(" where data >= '" & Aspas(Trim(strDescricao)) & "' and destino = '" & Aspas(Trim(_Unidade)) & "'  order by Data desc")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    ''' <summary>
    ''' Lists Etiqueta messages this unit sent to destino '0'. Here Unidade filters origem, not
    ''' destino, so the sender name comes from the unit's own branch row.
    ''' </summary>
    Public Function ListaRec5(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append(" select Data, Usuario, mensagem, origem, isnull((Select nomefantasia from filiais where cod_fil = origem),'Interno') as setor, sequencia, estatus")
        sql.Append(" from MMensagem ")
        sql.Append(" where data >= '" & Aspas(Trim(strDescricao)) & "' and destino = '0' and origem = '" & Aspas(Trim(_Unidade)) & "' and setor = 'Etiqueta'  order by Data desc")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    ''' <summary>
    ''' Same as ListaRec5, limited to the Produtos sector.
    ''' </summary>
    Public Function ListaRec6(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append(" select Data, Usuario, mensagem, origem, isnull((Select nomefantasia from filiais where cod_fil = origem),'Interno') as setor, sequencia, estatus")
        sql.Append(" from MMensagem ")
        sql.Append(" where data >= '" & Aspas(Trim(strDescricao)) & "' and destino = '0' and origem = '" & Aspas(Trim(_Unidade)) & "' and setor = 'Produtos'  order by Data desc")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    ''' <summary>
    ''' Inbox across all sectors, with the sender name and estatus returned as in ListaRec1.
    ''' </summary>
    Public Function ListaRec(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append(" select Data, Usuario, mensagem, origem, isnull((Select nomefantasia from filiais where cod_fil = origem),'Interno') as setor, sequencia, estatus")
        sql.Append(" from MMensagem ")
        sql.Append(" where data >= '" & Aspas(Trim(strDescricao)) & "' and destino = '" & Aspas(Trim(_Unidade)) & "'  order by Data desc")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    ''' <summary>
    ''' Outbox for the Estoque sector: rows whose origem equals Unidade. Setor here is the
    ''' recipient's nomefantasia. Without isnull, it comes back NULL when destino matches no row in
    ''' filiais.
    ''' </summary>
    Public Function ListaEnv1(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append(" select Data, Usuario, destino, (Select nomefantasia from filiais where cod_fil = destino) as Setor, mensagem")
        sql.Append(" from MMensagem ")
        sql.Append(" where data >= '" & Aspas(Trim(strDescricao)) & "' and origem = '" & Aspas(Trim(_Unidade)) & "' and setor = 'Estoque'  order by Data desc")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    ''' <summary>
    ''' Same outbox query as ListaEnv1, limited to the Financeiro sector.
    ''' </summary>
    Public Function ListaEnv2(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append(" select Data, Usuario, destino, (Select nomefantasia from filiais where cod_fil = destino) as Setor, mensagem")
        sql.Append(" from MMensagem ")
        sql.Append(" where data >= '" & Aspas(Trim(strDescricao)) & "' and origem = '" & Aspas(Trim(_Unidade)) & "' and setor = 'Financeiro'  order by Data desc")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    ''' <summary>
    ''' Same outbox query as ListaEnv1, limited to the Dpto Pessoal sector.
    ''' </summary>
    Public Function ListaEnv3(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append(" select Data, Usuario, destino, (Select nomefantasia from filiais where cod_fil = destino) as Setor, mensagem")
        sql.Append(" from MMensagem ")
        sql.Append(" where data >= '" & Aspas(Trim(strDescricao)) & "' and origem = '" & Aspas(Trim(_Unidade)) & "' and setor = 'Dpto Pessoal'  order by Data desc")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    ''' <summary>
    ''' Outbox across all sectors. It is the only outbox listing that also returns sequencia, which
    ''' the status updates need as Seq.
    ''' </summary>
    Public Function ListaEnv4(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append(" select Data, Usuario, destino, (Select nomefantasia from filiais where cod_fil = destino) as Setor, mensagem, sequencia")
        sql.Append(" from MMensagem ")
        sql.Append(" where data >= '" & Aspas(Trim(strDescricao)) & "' and origem = '" & Aspas(Trim(_Unidade)) & "'  order by Data desc")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    ''' <summary>
    ''' Outbox across all sectors, with the same columns as ListaEnv1.
    ''' </summary>
    Public Function ListaEnv(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append(" select Data, Usuario, destino, (Select nomefantasia from filiais where cod_fil = destino) as Setor, mensagem")
        sql.Append(" from MMensagem ")
        sql.Append(" where data >= '" & Aspas(Trim(strDescricao)) & "' and origem = '" & Aspas(Trim(_Unidade)) & "'  order by Data desc")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    ''' <summary>
    ''' Inserts one message from the properties. Data is written as the caller's text rather than
    ''' the server clock. Sequencia, usuleu and dataleu are not supplied.
    ''' </summary>
    Public Sub Gravar()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" INSERT INTO MMensagem ")
        sql.Append(" ( ")
        sql.Append(" data ")
        sql.Append(", origem ")
        sql.Append(", destino ")
        sql.Append(", estatus ")
        sql.Append(", controle ")
        sql.Append(", mensagem ")
        sql.Append(", setor ")
        sql.Append(", usuario ")
        sql.Append(" ) ")
        sql.Append(" VALUES ( ")
        sql.Append(" '" & Aspas(Me._Data) & "' ")
        sql.Append(", '" & Aspas(Me._Origem) & "'")
        sql.Append(", '" & Aspas(Me._Destino) & "'")
        sql.Append(", '" & Aspas(Me._Estatus) & "'")
        sql.Append(", '" & Aspas(Me._Controle) & "'")
        sql.Append(", '" & Aspas(Me._Mensa) & "' ")
        sql.Append(", '" & Aspas(Me._Setor) & "' ")
        sql.Append(", '" & Aspas(Me._Usuario) & "' ")
        sql.Append(" ); ")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Sets estatus to 'L' on the row whose sequencia equals Seq, and records the trimmed Usuario
    ''' and the DataLeu text. Because the PesqMReceb counts include only estatus 'A', the row then
    ''' drops out of them.
    ''' </summary>
    Public Sub AtuMensa()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" UPDATE MMensagem ")
        sql.Append(" SET ")
        sql.Append(" estatus = 'L', ")
        sql.Append(" usuleu = '" & Aspas(Trim(_Usuario)) & "', ")
        sql.Append(" dataleu = '" & Aspas(Me._DataLeu) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" sequencia = '" & Aspas(Me._Seq) & "'")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Same update as AtuMensa, but sets estatus to 'N'.
    ''' </summary>
    Public Sub AtuEtiCan()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" UPDATE MMensagem ")
        sql.Append(" SET ")
        sql.Append(" estatus = 'N', ")
        sql.Append(" usuleu = '" & Aspas(Trim(_Usuario)) & "', ")
        sql.Append(" dataleu = '" & Aspas(Me._DataLeu) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" sequencia = '" & Aspas(Me._Seq) & "'")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Same update as AtuMensa, but sets estatus to 'I'.
    ''' </summary>
    Public Sub AtuEtiImp()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" UPDATE MMensagem ")
        sql.Append(" SET ")
        sql.Append(" estatus = 'I', ")
        sql.Append(" usuleu = '" & Aspas(Trim(_Usuario)) & "', ")
        sql.Append(" dataleu = '" & Aspas(Me._DataLeu) & "' ")
        sql.Append(" WHERE ")
        sql.Append(" sequencia = '" & Aspas(Me._Seq) & "'")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    Public Function LocalizarMensaLoja(ByVal nome As String) As SqlClient.SqlDataReader
        ' Matches controle and origem together, so a row with the same controle from another
        ' origin is not returned. Origem must be set first.
        Dim sql As String = "select * from mmensagem where controle = '" & Aspas(Trim(nome)) & "' and origem = '" & Aspas(Trim(_Origem)) & "'"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Public Function PesqMensa(ByVal nome As String) As SqlClient.SqlDataReader
        ' isnull turns missing usuleu and dataleu values into empty strings, so the reader returns
        ' '' rather than DBNull for a message that was never marked.
        Dim sql As String = "select isnull(usuleu,'') as usuleu, isnull(dataleu,'') as dataleu, mensagem  from mmensagem where sequencia = '" & Aspas(Trim(nome)) & "'"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Public Function LocalizarMensa(ByVal nome As String) As SqlClient.SqlDataReader
        ' Matches controle alone, across every origin.
        Dim sql As String = "select * from mmensagem where controle = '" & Aspas(Trim(nome)) & "'"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Public Function PesqMReceb1(ByVal nome As String) As SqlClient.SqlDataReader
        ' Returns one row with a single column, Tot. It counts rows addressed to '0' with estatus
        ' 'A' in the Estoque sector.
        Dim sql As String = "select COUNT (*) as Tot from MMensagem where destino = '0' and setor = 'Estoque' and estatus = 'A'"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Public Function PesqMReceb2(ByVal nome As String) As SqlClient.SqlDataReader
        ' Same count as PesqMReceb1 for the Financeiro sector.
        Dim sql As String = "select COUNT (*) as Tot from MMensagem where destino = '0' and setor = 'Financeiro' and estatus = 'A'"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Public Function PesqMReceb3(ByVal nome As String) As SqlClient.SqlDataReader
        ' Prefix match on setor using the untrimmed argument; for example, 'Dpto' becomes LIKE
        ' 'Dpto%'.
        Dim sql As String = "select COUNT (*) as Tot from MMensagem where destino = '0' and setor like '" & Aspas(nome) & "%' and estatus = 'A'"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Public Function PesqMReceb4(ByVal nome As String) As SqlClient.SqlDataReader
        ' Same count as PesqMReceb1 for the Etiqueta sector.
        Dim sql As String = "select COUNT (*) as Tot from MMensagem where destino = '0' and setor = 'Etiqueta' and estatus = 'A'"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Public Function PesqMReceb5(ByVal nome As String) As SqlClient.SqlDataReader
        ' Same count as PesqMReceb1 for the Produtos sector.
        Dim sql As String = "select COUNT (*) as Tot from MMensagem where destino = '0' and setor = 'Produtos' and estatus = 'A'"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Public Function PesqMReceb(ByVal nome As String) As SqlClient.SqlDataReader
        ' Same count across all sectors.
        Dim sql As String = "select COUNT (*) as Tot from MMensagem where destino = '0' and estatus = 'A'"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Private Shared Function Aspas(ByVal valor As String) As String
        ' Doubles each single quote so the value stays inside its SQL string literal.
        Return Replace(valor, "'", "''")
    End Function

#End Region



End Class
