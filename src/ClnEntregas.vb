''' <summary>
''' Maps rows of the entregas table and also adds to or subtracts from det_compra.qtdent for the
''' matching order item. The list queries join entregas to produtos by product code and to pedido by
''' order number. Their filters take date, motorista and ordem partly from the argument and partly
''' from properties that must be set first. Most updates pick rows by numpedido, produto and
''' sequencia together. Every call builds SQL text with quote-doubled, quoted values and runs it on
''' a new ClConBanco.
''' </summary>
Public Class ClnEntregas

    Private _Cod_Pro As String
    Private _Sequencia As String
    Private _Data As String
    Private _DataFinal As String
    Private _numpedido As String
    Private _qtd As String
    Private _estatus As String
    Private _obs As String
    Private _obsstatus As String
    Private _motorista As String
    Private _SeqPed As String
    Private _Ordem As String
    Private _Cor As String
    Private _Descricao As String

    ''' <summary>
    ''' Doubles each single quote so the value stays inside its quoted literal.
    ''' </summary>
    Private Shared Function SqlTexto(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    Public Property Descricao() As String
        Get
            Return _Descricao
        End Get
        Set(ByVal value As String)
            ' The uppercasing setters (Descricao, Cor, Ordem, SeqPed, Motorista, Sequencia, Obs,
            ' ObsStatus, Estatus) throw on Nothing. Data, DataFinal, cod_pro, Qtd and NumPedido
            ' are stored as given.
            _Descricao = value.ToUpper
        End Set
    End Property
    Public Property Cor() As String
        Get
            Return _Cor
        End Get
        Set(ByVal value As String)
            _Cor = value.ToUpper
        End Set
    End Property
    Public Property Ordem() As String
        Get
            Return _Ordem
        End Get
        Set(ByVal value As String)
            ' Lista compares ordem as exact text, so the uppercased value has to equal the stored
            ' one.
            _Ordem = value.ToUpper
        End Set
    End Property
    Public Property SeqPed() As String
        Get
            Return _SeqPed
        End Get
        Set(ByVal value As String)
            _SeqPed = value.ToUpper
        End Set
    End Property
    Public Property Motorista() As String
        Get
            Return _motorista
        End Get
        Set(ByVal value As String)
            _motorista = value.ToUpper
        End Set
    End Property
    Public Property Sequencia() As String
        Get
            Return _Sequencia
        End Get
        Set(ByVal value As String)
            _Sequencia = value.ToUpper
        End Set
    End Property
    Public Property DataFinal() As String
        Get
            Return _DataFinal
        End Get
        Set(ByVal value As String)
            ' Only ListaArq reads this field, using it as the inclusive upper date bound.
            _DataFinal = value
        End Set
    End Property
    Public Property Data() As String
        Get
            Return _Data
        End Get
        Set(ByVal value As String)
            ' Used by Gravar, by AlterarDat, and as the date filter in Lista2.
            _Data = value
        End Set
    End Property

    Public Property cod_pro() As String
        Get
            Return _Cod_Pro
        End Get
        Set(ByVal value As String)
            ' Gravar writes this value to the produto column, and the updates match the same
            ' column with it.
            _Cod_Pro = value
        End Set
    End Property
    Public Property Qtd() As String
        Get
            Return _qtd
        End Get
        Set(ByVal value As String)
            ' Kept as text; the det_compra updates put it in a quoted literal that is added to or
            ' subtracted from qtdent.
            _qtd = value
        End Set
    End Property
    Public Property NumPedido() As String
        Get
            Return _numpedido
        End Get
        Set(ByVal value As String)
            _numpedido = value
        End Set
    End Property
    Public Property Obs() As String
        Get
            Return _obs
        End Get
        Set(ByVal value As String)
            _obs = value.ToUpper
        End Set
    End Property
    Public Property ObsStatus() As String
        Get
            Return _obsstatus
        End Get
        Set(ByVal value As String)
            _obsstatus = value.ToUpper
        End Set
    End Property
    Public Property Estatus() As String
        Get
            Return _estatus
        End Get
        Set(ByVal value As String)
            _estatus = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Returns deliveries dated from the argument through DataFinal, both inclusive, so set
    ''' DataFinal first. The comma list in FROM with join conditions in WHERE acts as an inner join,
    ''' so a delivery with no matching produtos or pedido row is left out.
    ''' </summary>
    Public Function ListaArq(ByRef strDescricao As String) As DataSet
        'Função de listagem
        Dim SQL As New Text.StringBuilder

        ' The st column carries the '/' or single space that AltBaixa and AltBaixa3 write into
        ' estatus.
        SQL.Append(" SELECT  entregas.numpedido as Pedido, produtos.Descricao, entregas.qtd, produtos.unidade as unid, entregas.obs, pedido.endereco, entregas.cod_pro, entregas.sequencia, entregas.ordem, entregas.seqped, entregas.motorista, entregas.estatus as st")
        SQL.Append(" FROM entregas, produtos, pedido ")
        SQL.Append(" WHERE entregas.data >= '" & SqlTexto(strDescricao) & "' and entregas.data <= '" & SqlTexto(_DataFinal) & "' and entregas.cod_pro = produtos.codigo and  entregas.numpedido = pedido.numpedido")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString)
    End Function

    ''' <summary>
    ''' Uses the same joins for one exact date, limited to the Motorista and Ordem properties, which
    ''' must be set before the call.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet
        'Função de listagem
        Dim SQL As New Text.StringBuilder

        SQL.Append(" SELECT  entregas.numpedido as Pedido, produtos.Descricao, entregas.qtd, produtos.unidade as unid, entregas.obs, pedido.endereco, entregas.cod_pro, entregas.sequencia, entregas.ordem, entregas.seqped, entregas.motorista")
        SQL.Append(" FROM entregas, produtos, pedido ")
        SQL.Append(" WHERE entregas.data = '" & SqlTexto(strDescricao) & "' and entregas.cod_pro = produtos.codigo and entregas.motorista = '" & SqlTexto(_motorista) & "' and entregas.ordem = '" & SqlTexto(_Ordem) & "' and entregas.numpedido = pedido.numpedido")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString)
    End Function
    ''' <summary>
    ''' Takes motorista from the argument, unuppercased, and the date from the Data property, and
    ''' joins only produtos. The SeqPedido column is the seqped value that BxPedido2 uses to find
    ''' the det_compra row.
    ''' </summary>
    Public Function Lista2(ByRef strDescricao As String) As DataSet
        'Função de listagem
        Dim SQL As New Text.StringBuilder

        SQL.Append(" SELECT  entregas.sequencia as Seq, entregas.numpedido as Pedido, produtos.descricao as Produto, entregas.qtd, entregas.seqped as SeqPedido")
        SQL.Append(" FROM entregas, produtos ")
        SQL.Append(" WHERE entregas.motorista = '" & SqlTexto(strDescricao) & "' and entregas.data = '" & SqlTexto(_Data) & "' and entregas.cod_pro = produtos.codigo")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString)
    End Function
    ''' <summary>
    ''' Reads only entregas, so descricao and cor are the copies saved by Gravar, not the current
    ''' produtos values. Note that motorista is returned under the name Estatus and estatus under
    ''' ST.
    ''' </summary>
    Public Function ListaEntrega(ByRef strDescricao As String) As DataSet
        'Função de listagem
        Dim SQL As New Text.StringBuilder

        SQL.Append(" SELECT  entregas.data, entregas.numpedido as Pedido, entregas.Descricao, entregas.cor, entregas.qtd, entregas.motorista as Estatus, entregas.estatus as ST, entregas.sequencia, entregas.produto, entregas.seqped as seq")
        SQL.Append(" FROM entregas")
        SQL.Append(" WHERE entregas.numpedido = '" & SqlTexto(strDescricao) & "'")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString)
    End Function

    Public Function PesSeqEnt(ByVal nome As String) As SqlClient.SqlDataReader
        Dim cmd As String
        cmd = "select * from entregas where sequencia = '" & SqlTexto(Trim(nome)) & "'"

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataReader(cmd.ToString)
    End Function

    ''' <summary>
    ''' Stores cor and descricao alongside the product code, which is what ListaEntrega reads back
    ''' without a join. Sequencia is not part of the insert.
    ''' </summary>
    Public Sub Gravar()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" INSERT INTO Entregas ")
        SQL.Append(" ( ")
        SQL.Append(" data ")
        SQL.Append(", numpedido ")
        SQL.Append(", produto ")
        SQL.Append(", cor ")
        SQL.Append(", descricao ")
        SQL.Append(", qtd ")
        SQL.Append(", estatus ")
        SQL.Append(", obs ")
        SQL.Append(", obsstatus ")
        SQL.Append(", motorista ")
        SQL.Append(", seqped ")
        SQL.Append(", ordem ")
        SQL.Append(" ) ")
        SQL.Append(" VALUES ( ")
        SQL.Append(" '" & SqlTexto(_Data) & "' ")
        SQL.Append(", '" & SqlTexto(_numpedido) & "' ")
        SQL.Append(", '" & SqlTexto(_Cod_Pro) & "'")
        SQL.Append(", '" & SqlTexto(_Cor) & "'")
        SQL.Append(", '" & SqlTexto(_Descricao) & "'")
        SQL.Append(", '" & SqlTexto(_qtd) & "'")
        SQL.Append(", '" & SqlTexto(_estatus) & "' ")
        SQL.Append(", '" & SqlTexto(_obs) & "' ")
        SQL.Append(", '" & SqlTexto(_obsstatus) & "' ")
        SQL.Append(", '" & SqlTexto(_motorista) & "' ")
        SQL.Append(", '" & SqlTexto(_SeqPed) & "' ")
        SQL.Append(", '" & SqlTexto(_Ordem) & "' ")
        SQL.Append(" ); ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)

    End Sub
    ''' <summary>
    ''' Matches on numpedido and produto only, so every entregas row for that product in the order
    ''' receives the new motorista and qtd.
    ''' </summary>
    Public Sub Alterar()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE entregas ")
        SQL.Append(" SET ")
        SQL.Append(" motorista = '" & SqlTexto(_motorista) & "' ")
        SQL.Append(", qtd = '" & SqlTexto(_qtd) & "' ")
        SQL.Append(" WHERE ")
        SQL.Append(" numpedido = '" & SqlTexto(_numpedido) & "' and produto = '" & SqlTexto(_Cod_Pro) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' AltBaixa writes '/' into estatus and AltBaixa3 writes a single space to the same row, so
    ''' each undoes the other. The row is chosen by numpedido, produto and sequencia together.
    ''' </summary>
    Public Sub AltBaixa()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE entregas ")
        SQL.Append(" SET ")
        SQL.Append(" estatus = '/' ")
        SQL.Append(" WHERE ")
        SQL.Append(" numpedido = '" & SqlTexto(_numpedido) & "' and produto = '" & SqlTexto(_Cod_Pro) & "' and sequencia = '" & SqlTexto(_Sequencia) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub
    ''' <summary>
    ''' Changes only obs on the row chosen by the same three keys.
    ''' </summary>
    Public Sub AltBaixa2()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE entregas ")
        SQL.Append(" SET ")
        SQL.Append(" obs = '" & SqlTexto(_obs) & "' ")
        SQL.Append(" WHERE ")
        SQL.Append(" numpedido = '" & SqlTexto(_numpedido) & "' and produto = '" & SqlTexto(_Cod_Pro) & "' and sequencia = '" & SqlTexto(_Sequencia) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub
    Public Sub AltBaixa3()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE entregas ")
        SQL.Append(" SET ")
        SQL.Append(" estatus = ' ' ")
        SQL.Append(" WHERE ")
        SQL.Append(" numpedido = '" & SqlTexto(_numpedido) & "' and produto = '" & SqlTexto(_Cod_Pro) & "' and sequencia = '" & SqlTexto(_Sequencia) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' Keyed by sequencia alone; Data must hold the new date.
    ''' </summary>
    Public Sub AlterarDat()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE entregas ")
        SQL.Append(" SET ")
        SQL.Append(" data = '" & SqlTexto(_Data) & "' ")
        SQL.Append(" WHERE ")
        SQL.Append(" sequencia = '" & SqlTexto(_Sequencia) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub


    ''' <summary>
    ''' Sets motorista, obs and ordem together. Lista filters on motorista and ordem, so this call
    ''' decides which of its lists the row appears in.
    ''' </summary>
    Public Sub AlterarMot()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE entregas ")
        SQL.Append(" SET ")
        SQL.Append(" motorista = '" & SqlTexto(_motorista) & "' ")
        SQL.Append(", obs = '" & SqlTexto(_obs) & "' ")
        SQL.Append(", ordem = '" & SqlTexto(_Ordem) & "' ")
        SQL.Append(" WHERE ")
        SQL.Append(" numpedido = '" & SqlTexto(_numpedido) & "' and produto = '" & SqlTexto(_Cod_Pro) & "' and sequencia = '" & SqlTexto(_Sequencia) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub
    ''' <summary>
    ''' Uses the same three-key match as AlterarMot but changes only motorista.
    ''' </summary>
    Public Sub AlterarOrdemMot()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE entregas ")
        SQL.Append(" SET ")
        SQL.Append(" motorista = '" & SqlTexto(_motorista) & "' ")
        SQL.Append(" WHERE ")
        SQL.Append(" numpedido = '" & SqlTexto(_numpedido) & "' and produto = '" & SqlTexto(_Cod_Pro) & "' and sequencia = '" & SqlTexto(_Sequencia) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub
    ''' <summary>
    ''' Adds Qtd to qtdent on the det_compra row whose sequencia equals the Sequencia property. The
    ''' quantity is sent as quoted text, so the addition depends on the database converting it.
    ''' </summary>
    Public Sub BxPedido()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE det_compra ")
        SQL.Append(" SET ")
        SQL.Append(" qtdent = qtdent + '" & SqlTexto(_qtd) & "'")
        SQL.Append(" WHERE ")
        SQL.Append(" numpedido = '" & SqlTexto(_numpedido) & "' and produto = '" & SqlTexto(_Cod_Pro) & "' and sequencia = '" & SqlTexto(_Sequencia) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub
    ''' <summary>
    ''' Same as BxPedido, but finds the det_compra row by SeqPed, the entregas.seqped link, instead
    ''' of Sequencia.
    ''' </summary>
    Public Sub BxPedido2()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE det_compra ")
        SQL.Append(" SET ")
        SQL.Append(" qtdent = qtdent + '" & SqlTexto(_qtd) & "'")
        SQL.Append(" WHERE ")
        SQL.Append(" numpedido = '" & SqlTexto(_numpedido) & "' and produto = '" & SqlTexto(_Cod_Pro) & "' and sequencia = '" & SqlTexto(_SeqPed) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' Subtracts Qtd from qtdent on every det_compra row with this numpedido and produto, because
    ''' sequencia is not in the filter.
    ''' </summary>
    Public Sub VoltaPedido()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE det_compra ")
        SQL.Append(" SET ")
        SQL.Append(" qtdent = qtdent - '" & SqlTexto(_qtd) & "' ")
        SQL.Append(" WHERE ")
        SQL.Append(" numpedido = '" & SqlTexto(_numpedido) & "' and produto = '" & SqlTexto(_Cod_Pro) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' Deletes by the trimmed argument, whereas ExcDetPed deletes by the Sequencia property without
    ''' trimming.
    ''' </summary>
    Public Sub Excluir(ByVal Nome As String)
        Dim SQL As New Text.StringBuilder
        SQL.Append(" DELETE FROM entregas ")
        SQL.Append(" WHERE sequencia = '" & SqlTexto(Trim(Nome)) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub
    ''' <summary>
    ''' Builds a det_compra lookup by trimmed sequencia and passes it to ExecutaComando.
    ''' </summary>
    Public Sub PesItem(ByVal Nome As String)
        Dim SQL As New Text.StringBuilder
        SQL.Append(" Select * FROM det_compra ")
        SQL.Append(" WHERE sequencia = '" & SqlTexto(Trim(Nome)) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub


    Public Sub ExcDetPed()
        Dim SQL As New Text.StringBuilder
        ' SQL Server accepts DELETE without FROM; the row is chosen by the Sequencia property.
        SQL.Append(" Delete entregas WHERE sequencia = '" & SqlTexto(_Sequencia) & "'")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString)
    End Sub


    ''' <summary>
    ''' Returns every entregas row for the trimmed order number as a SqlDataReader.
    ''' </summary>
    Public Function ListEntregas(ByVal nome As String) As SqlClient.SqlDataReader
        Dim cmd As String
        cmd = "select * from entregas where numpedido = '" & SqlTexto(Trim(nome)) & "'"

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataReader(cmd.ToString)
    End Function

End Class
