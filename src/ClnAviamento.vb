''' <summary>
''' Holds one aviamento record as string fields and turns those fields into SQL sent through a new
''' ClConBanco per call, over three tables: Aviamento for items, GrupoAvi for groups and MoviAvi for
''' stock movements of type 'E' or 'S'. Callers first set the properties a method reads, then call a
''' listing, lookup, insert, update or delete. Each method builds one statement in a StringBuilder
''' from the current field values and the private helpers SqlTxt, SqlNum and SqlCol. Recording a
''' movement (GravarMoviAvi, ExcMovAvi) never changes an item's quantity, so callers pair those
''' calls with SomaEstoqueAvi, BaixaEstoqueAvi or EntraEst3 themselves.
''' </summary>
Public Class ClnAviamento
    Dim _Data As String
    Dim _Codigo As String
    Dim _Grupo As String
    Dim _Referencia As String
    Dim _NCM As String
    Dim _Cor As String
    Dim _Tamanho As String
    Dim _Descricao As String
    Dim _Peso As String
    Dim _Valor As String
    Dim _Qtd As String
    Dim _Fornecedor As String
    ''' <summary>
    ''' Backs the FornecedorS property. It is written to MoviAvi.FornecedorS and filters
    ''' ListaDocSai, while _Fornecedor serves entries and items.
    ''' </summary>
    Dim _Fornecedor2 As String
    Dim _Estatus As String
    Dim _Usuario As String
    Dim _Atualiza As String
    Dim _Documento As String
    Dim _Tipo As String

    ''' <summary>
    ''' Column name used by ListaEstRef and Lista2 as the left side of their equality filter. It
    ''' always passes through SqlCol first.
    ''' </summary>
    Dim _Pesquisa As String


    ''' <summary>
    ''' Join fragments that ListaFil rebuilds on every call. No other method reads them.
    ''' </summary>
    Dim _CComando1 As String
    Dim _CComando2 As String

    ''' <summary>
    ''' The setter uppercases, so "aviamento.referencia" is stored as "AVIAMENTO.REFERENCIA" before
    ''' SqlCol brackets it. Like every setter that calls ToUpper, it throws NullReferenceException
    ''' when given Nothing.
    ''' </summary>
    Public Property PPesquisa() As String
        Get
            Return _Pesquisa
        End Get
        Set(ByVal value As String)
            _Pesquisa = value.ToUpper
        End Set
    End Property

    Public Property Tipo() As String
        Get
            Return _Tipo
        End Get
        Set(ByVal value As String)
            _Tipo = value.ToUpper
        End Set
    End Property
    Public Property Documento() As String
        Get
            Return _Documento
        End Get
        Set(ByVal value As String)
            _Documento = value.ToUpper
        End Set
    End Property
    Public Property Atualiza() As String
        Get
            Return _Atualiza
        End Get
        Set(ByVal value As String)
            _Atualiza = value
        End Set
    End Property
    Public Property Usuario() As String
        Get
            Return _Usuario
        End Get
        Set(ByVal value As String)
            _Usuario = value
        End Set
    End Property
    ''' <summary>
    ''' Kept as typed, because it is compared as text against MoviAvi.Data and is the upper bound of
    ''' every date range in this class.
    ''' </summary>
    Public Property Data() As String
        Get
            Return _Data
        End Get
        Set(ByVal value As String)
            _Data = value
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
    Public Property Grupo() As String
        Get
            Return _Grupo
        End Get
        Set(ByVal value As String)
            _Grupo = value.ToUpper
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
    Public Property NCM() As String
        Get
            Return _NCM
        End Get
        Set(ByVal value As String)
            _NCM = value.ToUpper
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
    Public Property Tamanho() As String
        Get
            Return _Tamanho
        End Get
        Set(ByVal value As String)
            _Tamanho = value.ToUpper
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
    ''' Peso, Valor and Qtd are stored raw. SqlNum parses them later with the invariant culture, so
    ''' they must use '.' as the decimal point, and an empty value makes that parse throw.
    ''' </summary>
    Public Property Peso() As String
        Get
            Return _Peso
        End Get
        Set(ByVal value As String)
            _Peso = value
        End Set
    End Property
    Public Property Valor() As String
        Get
            Return _Valor
        End Get
        Set(ByVal value As String)
            _Valor = value
        End Set
    End Property
    Public Property Qtd() As String
        Get
            Return _Qtd
        End Get
        Set(ByVal value As String)
            _Qtd = value
        End Set
    End Property
    Public Property Fornecedor() As String
        Get
            Return _Fornecedor
        End Get
        Set(ByVal value As String)
            _Fornecedor = value.ToUpper
        End Set
    End Property
    Public Property FornecedorS() As String
        Get
            Return _Fornecedor2
        End Get
        Set(ByVal value As String)
            _Fornecedor2 = value.ToUpper
        End Set
    End Property
    Public Property Estatus() As String
        Get
            Return _Estatus
        End Get
        Set(ByVal value As String)
            _Estatus = value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Lists items by description prefix, colour prefix, minimum quantity and optionally exact
    ''' size, supplier and group. _Fornecedor, _Grupo and _Tamanho must not be Nothing, since
    ''' .Length is read on each. _Qtd must be numeric because it goes through SqlNum.
    ''' </summary>
    Public Function ListaFil(ByRef strDescricao As String) As DataSet

        ' With supplier "12", the fragment becomes "aviamento.fornecedor = 12 and
        ' fornecedor.cod_for = 12". That pins both sides of the join to one supplier. An empty
        ' value falls back to the plain join condition, so every supplier is listed.
        If _Fornecedor.Length > 0 Then
            _CComando1 = "aviamento.fornecedor = " & SqlNum(_Fornecedor) & " and fornecedor.cod_for = " & SqlNum(_Fornecedor)
        Else
            _CComando1 = "aviamento.fornecedor = fornecedor.cod_for"
        End If
        ' Works like the supplier branch: a group code restricts both Aviamento.grupo and
        ' GrupoAvi.sequencia, and an empty code only joins them.
        If _Grupo.Length > 0 Then
            _CComando2 = "aviamento.grupo = " & SqlNum(_Grupo) & " and grupoavi.sequencia = " & SqlNum(_Grupo)
        Else
            _CComando2 = "aviamento.grupo = grupoavi.sequencia"
        End If

        Dim StrBuilder As New System.Text.StringBuilder

        StrBuilder.Append(" select Aviamento.sequencia as Codigo, GrupoAvi.Descricao as Grupo, Aviamento.Referencia, Aviamento.Descricao, Aviamento.Tamanho as Tam, Aviamento.Cor, Aviamento.Qtd, Aviamento.Valor, Fornecedor.NomeFantasia as Fornecedor")
        StrBuilder.Append(" from Aviamento, GrupoAvi, Fornecedor ")

        ' Size is an exact match and is added only when a size was set. An empty _Cor still gives
        ' "like '%'", which keeps any row whose colour is not null. Example: description " bot ",
        ' colour "AZ", Qtd "0" gives descricao like 'bot%', cor like 'AZ%' and qtd >= 0.
        If _Tamanho.Length > 0 Then
            StrBuilder.Append(" where Aviamento.descricao like '" & SqlTxt(Trim(strDescricao)) & "%' and Aviamento.cor like '" & SqlTxt(_Cor) & "%' and Aviamento.tamanho = '" & SqlTxt(_Tamanho) & "' and Aviamento.qtd >= " & SqlNum(_Qtd) & " and " & _CComando2 & " and " & _CComando1 & " order by aviamento.descricao ")
        Else
            StrBuilder.Append(" where Aviamento.descricao like '" & SqlTxt(Trim(strDescricao)) & "%' and Aviamento.cor like '" & SqlTxt(_Cor) & "%' and Aviamento.qtd >= " & SqlNum(_Qtd) & " and " & _CComando2 & " and " & _CComando1 & " order by aviamento.descricao ")
        End If

        Dim Banco As New ClConBanco

        Return Banco.RetornaDataSet(StrBuilder.ToString())

    End Function

    ''' <summary>
    ''' Stock listing by description prefix. Total is computed per row as qtd times valor, so 4
    ''' units at 2.5 show 10. Only items whose group exists in GrupoAvi appear, because of the join.
    ''' </summary>
    Public Function ListaEstoque(ByRef strDescricao As String) As DataSet

        Dim StrBuilder As New System.Text.StringBuilder

        StrBuilder.Append(" SELECT Aviamento.Sequencia as Seq, grupoavi.descricao as Grupo, aviamento.Referencia, Aviamento.Descricao, Aviamento.Cor, Aviamento.Tamanho as Tam, Aviamento.qtd, Aviamento.Valor, (Aviamento.qtd * aviamento.valor) as Total")
        StrBuilder.Append(" FROM Aviamento, grupoavi ")
        StrBuilder.Append(" WHERE aviamento.descricao like '" & SqlTxt(Trim(strDescricao)) & "%' and aviamento.grupo = grupoavi.sequencia order by aviamento.descricao")

        Dim Banco As New ClConBanco

        Return Banco.RetornaDataSet(StrBuilder.ToString())

    End Function

    ''' <summary>
    ''' Same columns as ListaEstoque, but the filter is an exact match of the trimmed text against
    ''' the column named in PPesquisa, for example [AVIAMENTO].[REFERENCIA] = 'X1'.
    ''' </summary>
    Public Function ListaEstRef(ByRef strDescricao As String) As DataSet

        Dim StrBuilder As New System.Text.StringBuilder

        StrBuilder.Append(" SELECT Aviamento.Sequencia as Seq, grupoavi.descricao as Grupo, aviamento.Referencia, Aviamento.Descricao, Aviamento.Cor, Aviamento.Tamanho as Tam, Aviamento.qtd, Aviamento.Valor, (Aviamento.qtd * aviamento.valor) as Total")
        StrBuilder.Append(" FROM Aviamento, grupoavi ")
        StrBuilder.Append(" WHERE " & SqlCol(_Pesquisa) & " = '" & SqlTxt(Trim(strDescricao)) & "' and aviamento.grupo = grupoavi.sequencia order by aviamento.descricao")

        Dim Banco As New ClConBanco

        Return Banco.RetornaDataSet(StrBuilder.ToString())

    End Function

    ''' <summary>
    ''' Description-prefix listing joined to both GrupoAvi and Fornecedor. An item whose group or
    ''' supplier has no matching row is left out.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet

        Dim StrBuilder As New System.Text.StringBuilder

        StrBuilder.Append(" select Aviamento.sequencia as Codigo, GrupoAvi.Descricao as Grupo, Aviamento.Referencia, Aviamento.Descricao, Aviamento.Tamanho as Tam, Aviamento.Cor, Aviamento.Qtd, Aviamento.Valor, Fornecedor.NomeFantasia as Fornecedor")
        StrBuilder.Append(" from Aviamento, GrupoAvi, Fornecedor ")
        StrBuilder.Append(" where Aviamento.descricao like '" & Trim(strDescricao) & "%'  and aviamento.grupo = grupoavi.sequencia and aviamento.fornecedor = fornecedor.cod_for order by aviamento.descricao ")

        Dim Banco As New ClConBanco

        Return Banco.RetornaDataSet(StrBuilder.ToString())

    End Function

    ''' <summary>
    ''' Lista's columns and joins, with Lista2's exact match on the PPesquisa column in place of the
    ''' description prefix.
    ''' </summary>
    Public Function Lista2(ByRef strDescricao As String) As DataSet

        Dim StrBuilder As New System.Text.StringBuilder

        StrBuilder.Append(" select Aviamento.sequencia as Codigo, GrupoAvi.Descricao as Grupo, Aviamento.Referencia, Aviamento.Descricao, Aviamento.Tamanho as Tam, Aviamento.Cor, Aviamento.Qtd, Aviamento.Valor, Fornecedor.NomeFantasia as Fornecedor")
        StrBuilder.Append(" from Aviamento, GrupoAvi, Fornecedor ")
        StrBuilder.Append(" where " & SqlCol(_Pesquisa) & " = '" & SqlTxt(Trim(strDescricao)) & "'  and aviamento.grupo = grupoavi.sequencia and aviamento.fornecedor = fornecedor.cod_for order by aviamento.descricao ")

        Dim Banco As New ClConBanco

        Return Banco.RetornaDataSet(StrBuilder.ToString())

    End Function

    ''' <summary>
    ''' Lists groups whose description starts with the trimmed text, returning their sequence as
    ''' Codigo.
    ''' </summary>
    Public Function ListaGrupo(ByRef strDescricao As String) As DataSet

        Dim StrBuilder As New System.Text.StringBuilder

        StrBuilder.Append(" select GrupoAvi.sequencia as Codigo, GrupoAvi.Descricao as Descricao")
        StrBuilder.Append(" from GrupoAvi ")
        StrBuilder.Append(" where GrupoAvi.descricao like '" & Trim(strDescricao) & "%' order by GrupoAvi.descricao ")

        Dim Banco As New ClConBanco

        Return Banco.RetornaDataSet(StrBuilder.ToString())

    End Function

    ''' <summary>
    ''' Every item of one group. The argument is the group code, compared as quoted text against
    ''' Aviamento.Grupo.
    ''' </summary>
    Public Function ListaAvi(ByRef strDescricao As String) As DataSet

        Dim StrBuilder As New System.Text.StringBuilder

        StrBuilder.Append(" select Aviamento.sequencia as Codigo, Aviamento.Referencia, Aviamento.Descricao, Aviamento.Tamanho as Tam, Aviamento.Cor, Aviamento.Qtd, Aviamento.Valor, Fornecedor.NomeFantasia as Fornecedor")
        StrBuilder.Append(" from Aviamento, Fornecedor ")
        StrBuilder.Append(" where Aviamento.Grupo = '" & Trim(strDescricao) & "' and aviamento.fornecedor = fornecedor.cod_for order by aviamento.descricao ")

        Dim Banco As New ClConBanco

        Return Banco.RetornaDataSet(StrBuilder.ToString())

    End Function

    ''' <summary>
    ''' Lines of one entry document: the document number comes from the argument, and Data and
    ''' Fornecedor must be set first. Movements join to items on Produto = Referencia, so only
    ''' movements saved with an item's reference in Codigo show up here.
    ''' </summary>
    Public Function ListaDocEntr(ByRef strDescricao As String) As DataSet

        Dim StrBuilder As New System.Text.StringBuilder

        StrBuilder.Append(" select MoviAvi.sequencia as Seq, MoviAvi.Produto as Codigo, Aviamento.Descricao, Aviamento.Cor, MoviAvi.Qtd, MoviAvi.Valor, (MoviAvi.Qtd * MoviAvi.Valor) as Total")
        StrBuilder.Append(" from MoviAvi, Aviamento ")
        StrBuilder.Append(" where MoviAvi.Documento = '" & SqlTxt(Trim(strDescricao)) & "' and MoviAvi.Data = '" & SqlTxt(_Data) & "' and MoviAvi.Produto = Aviamento.Referencia  and MoviAvi.FornecedorE = '" & SqlTxt(_Fornecedor) & "' and MoviAvi.Tipo = 'E'")

        Dim Banco As New ClConBanco

        Return Banco.RetornaDataSet(StrBuilder.ToString())
    End Function

    ''' <summary>
    ''' Exit counterpart of ListaDocEntr. It matches Tipo 'S' and the FornecedorS property instead
    ''' of Fornecedor.
    ''' </summary>
    Public Function ListaDocSai(ByRef strDescricao As String) As DataSet

        Dim StrBuilder As New System.Text.StringBuilder

        StrBuilder.Append(" select MoviAvi.sequencia as Seq, MoviAvi.Produto as Codigo, Aviamento.Descricao, Aviamento.Cor, MoviAvi.Qtd, MoviAvi.Valor, (MoviAvi.Qtd * MoviAvi.Valor) as Total")
        StrBuilder.Append(" from MoviAvi, Aviamento ")
        StrBuilder.Append(" where MoviAvi.Documento = '" & Trim(strDescricao) & "' and MoviAvi.Data = '" & _Data & "' and MoviAvi.Produto = Aviamento.Referencia  and MoviAvi.FornecedorS = '" & _Fornecedor2 & "'  and MoviAvi.Tipo = 'S'")

        Dim Banco As New ClConBanco

        Return Banco.RetornaDataSet(StrBuilder.ToString())
    End Function

    ''' <summary>
    ''' All movements from the argument date up to Data, both ends included. Retirado_por looks up
    ''' the name of the FornecedorS party, and isnull turns a missing match into '..'. Lancamento
    ''' shows the Registro timestamp set by GravarMoviAvi.
    ''' </summary>
    Public Function ListaMovAvi(ByRef strDescricao As String) As DataSet

        Dim StrBuilder As New System.Text.StringBuilder

        StrBuilder.Append(" select MoviAvi.sequencia as Seq, MoviAvi.Documento, MoviAvi.Produto as Codigo, Aviamento.Descricao, Aviamento.Cor, MoviAvi.Qtd, MoviAvi.Valor, (MoviAvi.Qtd * MoviAvi.Valor) as Total, MoviAvi.Tipo, isnull((select fornecedor.razao from fornecedor where fornecedor.cod_for = moviavi.fornecedorS),'..') as Retirado_por, MoviAvi.Usuario, moviavi.registro as Lancamento")
        StrBuilder.Append(" from MoviAvi, Aviamento ")
        StrBuilder.Append(" where MoviAvi.Data >= '" & Trim(strDescricao) & "' and MoviAvi.Data <= '" & _Data & "' and MoviAvi.Produto = Aviamento.Referencia")

        Dim Banco As New ClConBanco

        Return Banco.RetornaDataSet(StrBuilder.ToString())

    End Function

    ''' <summary>
    ''' Movements of one item reference (Referencia property) between the argument date and Data.
    ''' The join to Aviamento adds no columns; it only drops movements with no matching item.
    ''' </summary>
    Public Function LstMovAvi(ByRef strDescricao As String) As DataSet

        Dim StrBuilder As New System.Text.StringBuilder

        StrBuilder.Append(" select MoviAvi.Documento, MoviAvi.Qtd, MoviAvi.Valor, (MoviAvi.Qtd * MoviAvi.Valor) as Total, MoviAvi.Tipo, MoviAvi.Usuario")
        StrBuilder.Append(" from MoviAvi, Aviamento ")
        StrBuilder.Append(" where MoviAvi.Data >= '" & SqlTxt(Trim(strDescricao)) & "' and MoviAvi.Data <= '" & SqlTxt(_Data) & "' and moviavi.produto = aviamento.referencia and MoviAvi.Produto = '" & SqlTxt(_Referencia) & "'")

        Dim Banco As New ClConBanco

        Return Banco.RetornaDataSet(StrBuilder.ToString())

    End Function

    ''' <summary>
    ''' One row per group. Saldo and Valor are the group's current quantity and stock value. Entrada
    ''' and Saida sum 'E' and 'S' movement quantities between the argument date and Data. Because
    ''' SQL SUM over no rows yields NULL, a group with no items or no movements in the range shows
    ''' NULL there rather than 0.
    ''' </summary>
    Public Function LstMapaAvi(ByRef strDescricao As String) As DataSet

        Dim StrBuilder As New System.Text.StringBuilder

        StrBuilder.Append(" select GrupoAvi.sequencia as Cod, GrupoAvi.Descricao, ( select sum(aviamento.Qtd) from aviamento where Aviamento.Grupo = grupoAvi.sequencia ) as Saldo, ( select sum(aviamento.Qtd * aviamento.Valor) from aviamento where Aviamento.Grupo = grupoAvi.sequencia ) as Valor, (select SUM(moviavi.Qtd) from MoviAvi, Aviamento where MoviAvi.Produto = Aviamento.Referencia and Aviamento.Grupo = GrupoAvi.sequencia and MoviAvi.Tipo = 'E' and MoviAvi.Data >= '" & Trim(strDescricao) & "' and MoviAvi.Data <= '" & _Data & "') as Entrada, (select SUM(moviavi.Qtd) from MoviAvi, Aviamento where MoviAvi.Produto = Aviamento.Referencia and Aviamento.Grupo = GrupoAvi.sequencia and MoviAvi.Tipo = 'S' and MoviAvi.Data >= '" & Trim(strDescricao) & "' and MoviAvi.Data <= '" & _Data & "') as Saida")

        StrBuilder.Append(" from GrupoAvi")
        StrBuilder.Append(" group by GrupoAvi.sequencia, GrupoAvi.Descricao order by GrupoAvi.Descricao ")

        Dim Banco As New ClConBanco

        Return Banco.RetornaDataSet(StrBuilder.ToString())
    End Function

    ''' <summary>
    ''' Returns a reader over every group, ordered by description.
    ''' </summary>
    Public Function LstGrupos(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strQuery As String = "select * from GrupoAvi order by Descricao "
        Dim Banco As New ClConBanco

        Return Banco.RetornaDataReader(strQuery.ToString())
    End Function

    ''' <summary>
    ''' Inserts a new item from the current fields. Text is quoted through SqlTxt and numbers go
    ''' through SqlNum, so a non-numeric Peso, Valor or Qtd throws FormatException before anything
    ''' reaches the database. No sequencia is supplied.
    ''' </summary>
    Public Sub Gravar()
        Dim StrBuilder As New System.Text.StringBuilder
        StrBuilder.Append(" INSERT INTO Aviamento ")
        StrBuilder.Append(" ( ")
        StrBuilder.Append(" Data ")
        StrBuilder.Append(", Grupo ")
        StrBuilder.Append(", Referencia ")
        StrBuilder.Append(", NCM ")
        StrBuilder.Append(", Cor ")
        StrBuilder.Append(", Tamanho ")
        StrBuilder.Append(", Descricao ")
        StrBuilder.Append(", Peso ")
        StrBuilder.Append(", Valor ")
        StrBuilder.Append(", qtd ")
        StrBuilder.Append(", Fornecedor ")
        StrBuilder.Append(", Estatus ")
        StrBuilder.Append(", Usuario ")
        StrBuilder.Append(", Atualizacao ")
        StrBuilder.Append(" ) ")
        StrBuilder.Append(" VALUES ( ")
        StrBuilder.Append(" '" & SqlTxt(_Data) & "' ")
        StrBuilder.Append(", '" & SqlTxt(_Grupo) & "' ")
        StrBuilder.Append(", '" & SqlTxt(_Referencia) & "' ")
        StrBuilder.Append(", '" & SqlTxt(_NCM) & "' ")
        StrBuilder.Append(", '" & SqlTxt(_Cor) & "' ")
        StrBuilder.Append(", '" & SqlTxt(_Tamanho) & "' ")
        StrBuilder.Append(", '" & SqlTxt(_Descricao) & "' ")
        StrBuilder.Append(", " & SqlNum(_Peso))
        StrBuilder.Append(", " & SqlNum(_Valor))
        StrBuilder.Append(", " & SqlNum(_Qtd))
        StrBuilder.Append(", '" & SqlTxt(_Fornecedor) & "' ")
        StrBuilder.Append(", '" & SqlTxt(_Estatus) & "' ")
        StrBuilder.Append(", '" & SqlTxt(_Usuario) & "' ")
        ' Atualizacao receives the current local time as produced by VB's Date-to-String
        ' conversion, so its text depends on the machine's culture settings.
        StrBuilder.Append(", '" & CType(Date.Now, String) & "' ")
        StrBuilder.Append(" ); ")

        Dim Banco As New ClConBanco
        Banco.ExecutaComando(StrBuilder.ToString())
    End Sub
    ''' <summary>
    ''' Inserts a group from Descricao, Estatus and Usuario, stamping Atualizacao with the current
    ''' time.
    ''' </summary>
    Public Sub GravarGrupoAvi()
        Dim StrBuilder As New System.Text.StringBuilder
        StrBuilder.Append(" INSERT INTO GrupoAvi ")
        StrBuilder.Append(" ( ")
        StrBuilder.Append(" Descricao ")
        StrBuilder.Append(", Estatus ")
        StrBuilder.Append(", Usuario ")
        StrBuilder.Append(", Atualizacao ")
        StrBuilder.Append(" ) ")
        StrBuilder.Append(" VALUES ( ")
        StrBuilder.Append(" '" & _Descricao & "' ")
        StrBuilder.Append(", '" & _Estatus & "' ")
        StrBuilder.Append(", '" & _Usuario & "' ")
        StrBuilder.Append(", '" & CType(Date.Now, String) & "' ")
        StrBuilder.Append(" ); ")

        Dim Banco As New ClConBanco
        Banco.ExecutaComando(StrBuilder.ToString())
    End Sub

    ''' <summary>
    ''' Records one stock movement. Tipo is uppercased by its setter, so 'e' is stored as 'E', and
    ''' only 'E' or 'S' rows appear in ListaDocEntr and ListaDocSai.
    ''' </summary>
    Public Sub GravarMoviAvi()
        Dim StrBuilder As New System.Text.StringBuilder
        StrBuilder.Append(" INSERT INTO MoviAvi ")
        StrBuilder.Append(" ( ")
        StrBuilder.Append(" Registro ")
        StrBuilder.Append(", Data ")
        StrBuilder.Append(", FornecedorE ")
        StrBuilder.Append(", FornecedorS ")
        StrBuilder.Append(", Documento ")
        StrBuilder.Append(", Produto ")
        StrBuilder.Append(", Peso ")
        StrBuilder.Append(", Qtd ")
        StrBuilder.Append(", Valor ")
        StrBuilder.Append(", Estatus ")
        StrBuilder.Append(", Tipo ")
        StrBuilder.Append(", Usuario ")
        StrBuilder.Append(", Atualizacao ")
        StrBuilder.Append(" ) ")
        StrBuilder.Append(" VALUES ( ")
        ' Registro and Atualizacao both get the current time. Registro is what ListaMovAvi shows
        ' as Lancamento.
        StrBuilder.Append(" '" & CType(Date.Now, String) & "' ")
        StrBuilder.Append(", '" & SqlTxt(_Data) & "' ")
        StrBuilder.Append(", '" & SqlTxt(_Fornecedor) & "' ")
        StrBuilder.Append(", '" & SqlTxt(_Fornecedor2) & "' ")
        StrBuilder.Append(", '" & SqlTxt(_Documento) & "' ")
        ' Produto receives Codigo, while every listing joins Produto to Aviamento.Referencia. So
        ' Codigo must hold the item reference, not its sequence, when this runs.
        StrBuilder.Append(", '" & SqlTxt(_Codigo) & "' ")
        StrBuilder.Append(", " & SqlNum(_Peso))
        StrBuilder.Append(", " & SqlNum(_Qtd))
        StrBuilder.Append(", " & SqlNum(_Valor))
        StrBuilder.Append(", '" & SqlTxt(_Estatus) & "' ")
        StrBuilder.Append(", '" & SqlTxt(_Tipo) & "' ")
        StrBuilder.Append(", '" & SqlTxt(_Usuario) & "' ")
        StrBuilder.Append(", '" & CType(Date.Now, String) & "' ")
        StrBuilder.Append(" ); ")

        Dim Banco As New ClConBanco
        Banco.ExecutaComando(StrBuilder.ToString())
    End Sub

    ''' <summary>
    ''' Rewrites an item's descriptive fields, keyed by sequencia = Codigo. Qtd, Data and Estatus
    ''' are not touched, so quantities change only through the stock methods below.
    ''' </summary>
    Public Sub Alterar()
        Dim StrBuilder As New System.Text.StringBuilder
        StrBuilder.Append(" UPDATE Aviamento ")
        StrBuilder.Append(" SET ")
        StrBuilder.Append(" descricao = '" & SqlTxt(_Descricao) & "'")
        StrBuilder.Append(", referencia = '" & SqlTxt(_Referencia) & "'")
        StrBuilder.Append(", Cor = '" & SqlTxt(_Cor) & "'")
        StrBuilder.Append(", ncm = '" & SqlTxt(_NCM) & "'")
        StrBuilder.Append(", Grupo = '" & SqlTxt(_Grupo) & "'")
        StrBuilder.Append(", Tamanho = '" & SqlTxt(_Tamanho) & "'")
        StrBuilder.Append(", Peso = " & SqlNum(_Peso))
        StrBuilder.Append(", Valor = " & SqlNum(_Valor))
        StrBuilder.Append(", Fornecedor = '" & SqlTxt(_Fornecedor) & "'")
        StrBuilder.Append(", usuario = '" & SqlTxt(_Usuario) & "'")
        StrBuilder.Append(", Atualizacao = '" & CType(Date.Now, String) & "'")
        StrBuilder.Append(" WHERE ")
        StrBuilder.Append(" sequencia = '" & SqlTxt(_Codigo) & "' ")

        Dim Banco As New ClConBanco
        Banco.ExecutaComando(StrBuilder.ToString())
    End Sub
    ''' <summary>
    ''' Renames a group and refreshes its user and timestamp, keyed by sequencia = Codigo.
    ''' </summary>
    Public Sub AlterarGrupoAvi()
        Dim StrBuilder As New System.Text.StringBuilder
        StrBuilder.Append(" UPDATE GrupoAvi ")
        StrBuilder.Append(" SET ")
        StrBuilder.Append(" descricao = '" & _Descricao & "'")
        StrBuilder.Append(", usuario = '" & _Usuario & "'")
        StrBuilder.Append(", Atualizacao = '" & CType(Date.Now, String) & "'")
        StrBuilder.Append(" WHERE ")
        StrBuilder.Append(" sequencia = '" & _Codigo & "' ")

        Dim Banco As New ClConBanco
        Banco.ExecutaComando(StrBuilder.ToString())
    End Sub
    ''' <summary>
    ''' Adds Qtd to the stored quantity inside the UPDATE itself, so no prior read is needed: 10
    ''' plus "2.5" becomes 12.5. Every row sharing the reference is changed.
    ''' </summary>
    Public Sub SomaEstoqueAvi()
        Dim StrBuilder As New System.Text.StringBuilder
        StrBuilder.Append(" UPDATE Aviamento ")
        StrBuilder.Append(" SET ")
        StrBuilder.Append(" qtd = qtd + " & SqlNum(_Qtd))
        StrBuilder.Append(" WHERE ")
        StrBuilder.Append(" referencia = '" & SqlTxt(_Referencia) & "' ")

        Dim Banco As New ClConBanco
        Banco.ExecutaComando(StrBuilder.ToString())
    End Sub
    ''' <summary>
    ''' Subtracts Qtd the same way. Nothing here stops the result going below zero: 3 minus "5"
    ''' stores -2.
    ''' </summary>
    Public Sub BaixaEstoqueAvi()
        Dim StrBuilder As New System.Text.StringBuilder
        StrBuilder.Append(" UPDATE Aviamento ")
        StrBuilder.Append(" SET ")
        StrBuilder.Append(" qtd = qtd - " & SqlNum(_Qtd))
        StrBuilder.Append(" WHERE ")
        StrBuilder.Append(" referencia = '" & SqlTxt(_Referencia) & "' ")

        Dim Banco As New ClConBanco
        Banco.ExecutaComando(StrBuilder.ToString())
    End Sub
    ''' <summary>
    ''' Overwrites quantity and unit value outright rather than adjusting them, and targets the row
    ''' by sequencia (Codigo) instead of by reference. Qtd and Valor are inserted as written, so
    ''' they must already be SQL number literals.
    ''' </summary>
    Public Sub EntraEst3()
        Dim StrBuilder As New System.Text.StringBuilder
        StrBuilder.Append(" UPDATE Aviamento ")
        StrBuilder.Append(" SET ")
        StrBuilder.Append(" qtd = " & _Qtd)
        StrBuilder.Append(", Valor = " & _Valor)
        StrBuilder.Append(" WHERE ")
        StrBuilder.Append(" sequencia = '" & _Codigo & "'")

        Dim Banco As New ClConBanco
        Banco.ExecutaComando(StrBuilder.ToString())
    End Sub

    ''' <summary>
    ''' Deletes one item by sequencia. Its MoviAvi rows stay, but they stop appearing in listings
    ''' that join Produto to Referencia.
    ''' </summary>
    Public Sub Excluir(ByVal Nome As String)
        Dim StrBuilder As New System.Text.StringBuilder
        StrBuilder.Append(" DELETE FROM Aviamento ")
        StrBuilder.Append(" WHERE sequencia = '" & SqlTxt(Trim(Nome)) & "'")

        Dim Banco As New ClConBanco
        Banco.ExecutaComando(StrBuilder.ToString())
    End Sub
    ''' <summary>
    ''' Deletes one movement by its sequencia. The item's quantity is not reversed; the caller must
    ''' call SomaEstoqueAvi or BaixaEstoqueAvi for that.
    ''' </summary>
    Public Sub ExcMovAvi(ByVal Nome As String)
        Dim StrBuilder As New System.Text.StringBuilder
        StrBuilder.Append(" DELETE FROM MoviAvi ")
        StrBuilder.Append(" WHERE sequencia = '" & Trim(Nome) & "'")

        Dim Banco As New ClConBanco
        Banco.ExecutaComando(StrBuilder.ToString())
    End Sub
    ''' <summary>
    ''' Deletes a group by sequencia. Items still pointing at it then drop out of every listing that
    ''' joins Aviamento to GrupoAvi.
    ''' </summary>
    Public Sub ExcluirGrupoAvi(ByVal Nome As String)
        Dim StrBuilder As New System.Text.StringBuilder
        StrBuilder.Append(" DELETE FROM GrupoAvi ")
        StrBuilder.Append(" WHERE sequencia = '" & Trim(Nome) & "'")

        Dim Banco As New ClConBanco
        Banco.ExecutaComando(StrBuilder.ToString())
    End Sub

    ''' <summary>
    ''' Distinct colours across all items, produced by grouping on Cor, for filling pick lists.
    ''' </summary>
    Public Function BuscaCores(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strQuery As String = "select Cor from Aviamento  group by Cor order by cor"
        Dim Banco As New ClConBanco

        Return Banco.RetornaDataReader(strQuery.ToString())
    End Function

    ''' <summary>
    ''' Distinct sizes, built the same way as BuscaCores.
    ''' </summary>
    Public Function BuscaTam(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strQuery As String = "select Tamanho from Aviamento  group by Tamanho order by Tamanho"
        Dim Banco As New ClConBanco

        Return Banco.RetornaDataReader(strQuery.ToString())
    End Function

    ''' <summary>
    ''' Reader over the group whose sequencia equals the trimmed argument.
    ''' </summary>
    Public Function PesqGrupoAvi(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strQuery As String = "select * from GrupoAvi where sequencia = '" & Trim(nome) & "'"
        Dim Banco As New ClConBanco

        Return Banco.RetornaDataReader(strQuery.ToString())
    End Function

    ''' <summary>
    ''' Reader over items whose referencia equals the trimmed argument. This is the lookup that
    ''' matches how movements reference items.
    ''' </summary>
    Public Function PesqAvi(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strQuery As String = "select * from Aviamento where referencia = '" & SqlTxt(Trim(nome)) & "'"
        Dim Banco As New ClConBanco

        Return Banco.RetornaDataReader(strQuery.ToString())
    End Function


    ''' <summary>
    ''' Reader over the item whose sequencia equals the trimmed argument.
    ''' </summary>
    Public Function PesqAviSeq(ByVal nome As String) As SqlClient.SqlDataReader
        Dim strQuery As String = "select * from Aviamento where sequencia = '" & Trim(nome) & "'"
        Dim Banco As New ClConBanco
        Return Banco.RetornaDataReader(strQuery.ToString())
    End Function

    ''' <summary>
    ''' Escapes a value for use inside a single-quoted SQL literal by doubling each quote, so D'AGUA
    ''' becomes D''AGUA. Nothing becomes an empty string. The result only works between the quotes
    ''' the callers add.
    ''' </summary>
    Private Function SqlTxt(ByVal valor As String) As String
        Return If(valor, "").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Accepts only a sign and a '.' decimal point, with no thousands separators or exponent, and
    ''' re-emits the number in invariant form: "-2.50" stays "-2.50", while "1,5" throws
    ''' FormatException. VB Trim turns Nothing into "", which also throws. The output is a bare
    ''' numeric literal, so callers do not quote it.
    ''' </summary>
    Private Function SqlNum(ByVal valor As String) As String
        Dim estilo As System.Globalization.NumberStyles = System.Globalization.NumberStyles.AllowLeadingSign Or System.Globalization.NumberStyles.AllowDecimalPoint
        Return Decimal.Parse(Trim(valor), estilo, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Brackets each dot-separated part of a column name and doubles any closing bracket inside it.
    ''' "aviamento.referencia" becomes "[aviamento].[referencia]", and an empty name becomes "[]".
    ''' </summary>
    Private Function SqlCol(ByVal nome As String) As String
        Dim partes() As String = Trim(nome).Split("."c)
        For i As Integer = 0 To partes.Length - 1
            partes(i) = "[" & partes(i).Replace("]", "]]") & "]"
        Next
        Return String.Join(".", partes)
    End Function

End Class
