''' <summary>
''' Creates and lists rows in the TabNFE table, building each SQL statement as text and running it
''' through a new ClConBanco. Gravar writes a row from the Data, DataEmissao, DataSaida and Usuario
''' properties, with fixed values in the remaining columns. UltimoRegistro reads back Sequencia
''' values, highest first. Callers set the properties before calling Gravar.
''' </summary>
Public Class ClnNFe

#Region "Atributos"

    Private _Data As String
    Private _DataEmissao As String
    Private _DataSaida As String
    Private _estatus As String
    Private _Usuario As String

#End Region

#Region "Propriedades"

    Public Property Data() As String
        Get
            Return Me._Data
        End Get
        Set(ByVal value As String)
            ' The date fields and Estatus are stored upper-cased as text, so assigning Nothing
            ' throws in ToUpper.
            Me._Data = value.ToUpper
        End Set
    End Property

    Public Property DataEmissao() As String
        Get
            Return Me._DataEmissao
        End Get
        Set(ByVal value As String)
            Me._DataEmissao = value.ToUpper
        End Set
    End Property

    Public Property DataSaida() As String
        Get
            Return Me._DataSaida
        End Get
        Set(ByVal value As String)
            Me._DataSaida = value.ToUpper
        End Set
    End Property

    Public Property Estatus() As String
        Get
            Return Me._estatus
        End Get
        Set(ByVal value As String)
            Me._estatus = value.ToUpper
        End Set
    End Property


    ''' <summary>
    ''' Written to the UsuarioCria column by Gravar.
    ''' </summary>
    Public Property Usuario() As String
        Get
            Return Me._Usuario
        End Get
        Set(ByVal value As String)
            Me._Usuario = value
        End Set
    End Property

#End Region

#Region "Métodos de Instância"

    ''' <summary>
    ''' Returns five columns from every TabNFE row, with no filter and no ordering.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet

        Dim sql As New System.Text.StringBuilder

        sql.Append(" SELECT  TabNFE.Sequencia, TabNFE.Data, TabNFE.Nome, TabNFE.Valor, TabNFE.Documento")
        sql.Append(" FROM TabNFE ")

        Dim bd As New ClConBanco

        Return bd.RetornaDataSet(sql.ToString)

    End Function

    ''' <summary>
    ''' Inserts a row whose Nome is the literal 'Padrão' and whose Documento, Valor and
    ''' Transportadora are 0. Sequencia is not supplied, and Estatus is not written.
    ''' </summary>
    Public Sub Gravar()

        Dim sql As New System.Text.StringBuilder

        sql.Append(" INSERT INTO TabNFE ")
        sql.Append(" ( ")
        sql.Append(" data ")
        sql.Append(", Nome ")
        sql.Append(", DataEmissao ")
        sql.Append(", DataSaida ")
        sql.Append(", Documento ")
        sql.Append(", Valor ")
        sql.Append(", UsuarioCria ")
        sql.Append(", Transportadora ")
        sql.Append(" ) ")
        sql.Append(" VALUES ( ")
        sql.Append(" '" & Aspas(Me._Data) & "' ")
        sql.Append(", 'Padrão' ")
        sql.Append(", '" & Aspas(Me._DataEmissao) & "' ")
        sql.Append(", '" & Aspas(Me._DataSaida) & "' ")
        sql.Append(", 0 ")
        sql.Append(", 0 ")
        sql.Append(", '" & Aspas(Me._Usuario) & "' ")
        sql.Append(", 0 ")
        sql.Append(" ); ")

        Dim bd As New ClConBanco

        bd.ExecutaComando(sql.ToString)

    End Sub

    Public Function UltimoRegistro(ByVal nome As String) As SqlClient.SqlDataReader
        ' Descending order puts the highest Sequencia in the first row read.
        Dim sql As String = "select Sequencia from TabNFE order by Sequencia desc"
        Dim bd As New ClConBanco
        Return bd.RetornaDataReader(sql.ToString)
    End Function

    Private Shared Function Aspas(ByVal valor As String) As String
        ' Doubles each single quote so the value stays inside its SQL string literal; for example,
        ' A'B becomes A''B.
        Return Replace(valor, "'", "''")
    End Function

#End Region

End Class
