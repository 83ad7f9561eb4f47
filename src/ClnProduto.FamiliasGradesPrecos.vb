Imports System.Data.SqlClient

''' <summary>
''' ClnProduto: famílias e seus atributos (Familias, AtribFam), grades (Grades),
''' códigos de barras auxiliares (AuxBarras), atualização de preços (Produtos) e correção da
''' tabela de estoque por loja (ProdLoja). Os campos _Nome ficam em ClnProduto.vb.
''' </summary>
Partial Public Class ClnProduto

#Region "Familias e atributos"

    ''' <summary>
    ''' Grid of Familias: codigo (cell 0, family code), descricao, sequencia (cell 2, key of PesqFami).
    ''' </summary>
    Public Function ListaFam(ByRef strDescricao As String) As DataSet
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT codigo, descricao, sequencia")
        SQL.Append(" FROM Familias ")
        SQL.Append(" WHERE descricao like @descricao order by descricao")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString, Par2("@descricao", Trim(strDescricao) & "%"))
    End Function

    Public Function PesqFami(ByVal nome As String) As SqlDataReader
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT * FROM Familias WHERE sequencia = @sequencia")
        Return New ClConBanco().RetornaDataReader(SQL.ToString, Par2("@sequencia", Trim(nome)))
    End Function

    ''' <summary>
    ''' sequencia is an identity, so the 0 that Familias sends for a new record is not used.
    ''' </summary>
    Public Sub GravarFam()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" INSERT INTO Familias ")
        SQL.Append(" ( ")
        SQL.Append(" codigo ")
        SQL.Append(", descricao ")
        SQL.Append(", peso01, peso02, peso03, peso04, peso05, peso06, peso07, peso08, peso09, peso10 ")
        SQL.Append(", grade ")
        SQL.Append(", tipo ")
        SQL.Append(", estatus ")
        SQL.Append(" ) ")
        SQL.Append(" VALUES ( ")
        SQL.Append(" @codigo ")
        SQL.Append(", @descricao ")
        SQL.Append(", @peso01, @peso02, @peso03, @peso04, @peso05, @peso06, @peso07, @peso08, @peso09, @peso10 ")
        SQL.Append(", @grade ")
        SQL.Append(", @tipo ")
        SQL.Append(", @estatus ")
        SQL.Append(" ); ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, ParFamilia())
    End Sub

    Public Sub AlterarFamilias()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE Familias ")
        SQL.Append(" SET ")
        SQL.Append(" codigo = @codigo ")
        SQL.Append(", descricao = @descricao ")
        SQL.Append(", peso01 = @peso01, peso02 = @peso02, peso03 = @peso03, peso04 = @peso04, peso05 = @peso05 ")
        SQL.Append(", peso06 = @peso06, peso07 = @peso07, peso08 = @peso08, peso09 = @peso09, peso10 = @peso10 ")
        SQL.Append(", grade = @grade ")
        SQL.Append(", tipo = @tipo ")
        SQL.Append(", estatus = @estatus ")
        SQL.Append(" WHERE ")
        SQL.Append(" sequencia = @sequencia ")

        Dim parametros As New List(Of SqlParameter)(ParFamilia())
        parametros.Add(Par2("@sequencia", _Sequencia))

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, parametros.ToArray)
    End Sub

    ' Fields of a family row shared by GravarFam and AlterarFamilias.
    Private Function ParFamilia() As SqlParameter()
        Return New SqlParameter() {
            Par2("@codigo", _Codigo), Par2("@descricao", _Descricao),
            Par2("@peso01", _Peso01), Par2("@peso02", _Peso02), Par2("@peso03", _Peso03),
            Par2("@peso04", _Peso04), Par2("@peso05", _Peso05), Par2("@peso06", _Peso06),
            Par2("@peso07", _Peso07), Par2("@peso08", _Peso08), Par2("@peso09", _Peso09),
            Par2("@peso10", _Peso10),
            Par2("@grade", _Grade), Par2("@tipo", _Tipo), Par2("@estatus", _estatus)}
    End Function

    ''' <summary>
    ''' Deletes the family by sequencia. Its attributes stay, tied to the family code that the
    ''' products (Produtos.grupo) still carry.
    ''' </summary>
    Public Sub ExcluirFam(ByVal Nome As String)
        Dim SQL As New Text.StringBuilder
        SQL.Append(" DELETE FROM Familias ")
        SQL.Append(" WHERE sequencia = @sequencia")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, Par2("@sequencia", Trim(Nome)))
    End Sub

    ''' <summary>
    ''' New attribute of a family: Familia is the family code, Descricao the attribute name.
    ''' </summary>
    Public Sub GravarAtrib()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" INSERT INTO AtribFam ")
        SQL.Append(" ( ")
        SQL.Append(" familia ")
        SQL.Append(", descricao ")
        SQL.Append(", atualizacao ")
        SQL.Append(" ) ")
        SQL.Append(" VALUES ( ")
        SQL.Append(" @familia ")
        SQL.Append(", @descricao ")
        SQL.Append(", @atualizacao ")
        SQL.Append(" ); ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, Par2("@familia", _Familia), Par2("@descricao", _Descricao), Par2("@atualizacao", _Atualiza))
    End Sub

    ''' <summary>
    ''' Deletes one family attribute by sequencia and the product links to it (AtribPro).
    ''' </summary>
    Public Sub ExcAtriFamilia(ByVal Nome As String)
        Dim cnx As New ClConBanco
        cnx.ExecutaComando(" DELETE FROM AtribPro WHERE SeqAtributo = @sequencia", Par2("@sequencia", Trim(Nome)))
        cnx.ExecutaComando(" DELETE FROM AtribFam WHERE sequencia = @sequencia", Par2("@sequencia", Trim(Nome)))
    End Sub

#End Region

#Region "Grades"

    ''' <summary>
    ''' Grid of Grades: codigo (0), tam01..tam10 (1-10), sequencia (11, key of PesqGrade).
    ''' </summary>
    Public Function ListaGra(ByRef strDescricao As String) As DataSet
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT codigo, tam01, tam02, tam03, tam04, tam05, tam06, tam07, tam08, tam09, tam10, sequencia")
        SQL.Append(" FROM Grades ")
        SQL.Append(" WHERE codigo like @codigo order by codigo")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString, Par2("@codigo", Trim(strDescricao) & "%"))
    End Function

    Public Function PesqGrade(ByVal nome As String) As SqlDataReader
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT * FROM Grades WHERE sequencia = @sequencia")
        Return New ClConBanco().RetornaDataReader(SQL.ToString, Par2("@sequencia", Trim(nome)))
    End Function

    Public Sub GravarGra()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" INSERT INTO Grades ")
        SQL.Append(" ( ")
        SQL.Append(" codigo ")
        SQL.Append(", tam01, tam02, tam03, tam04, tam05, tam06, tam07, tam08, tam09, tam10 ")
        SQL.Append(", peso01, peso02, peso03, peso04, peso05, peso06, peso07, peso08, peso09, peso10 ")
        SQL.Append(" ) ")
        SQL.Append(" VALUES ( ")
        SQL.Append(" @codigo ")
        SQL.Append(", @tam01, @tam02, @tam03, @tam04, @tam05, @tam06, @tam07, @tam08, @tam09, @tam10 ")
        SQL.Append(", @peso01, @peso02, @peso03, @peso04, @peso05, @peso06, @peso07, @peso08, @peso09, @peso10 ")
        SQL.Append(" ); ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, ParGrade())
    End Sub

    Public Sub AlterarGrades()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE Grades ")
        SQL.Append(" SET ")
        SQL.Append(" codigo = @codigo ")
        SQL.Append(", tam01 = @tam01, tam02 = @tam02, tam03 = @tam03, tam04 = @tam04, tam05 = @tam05 ")
        SQL.Append(", tam06 = @tam06, tam07 = @tam07, tam08 = @tam08, tam09 = @tam09, tam10 = @tam10 ")
        SQL.Append(", peso01 = @peso01, peso02 = @peso02, peso03 = @peso03, peso04 = @peso04, peso05 = @peso05 ")
        SQL.Append(", peso06 = @peso06, peso07 = @peso07, peso08 = @peso08, peso09 = @peso09, peso10 = @peso10 ")
        SQL.Append(" WHERE ")
        SQL.Append(" sequencia = @sequencia ")

        Dim parametros As New List(Of SqlParameter)(ParGrade())
        parametros.Add(Par2("@sequencia", _Sequencia))

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, parametros.ToArray)
    End Sub

    ' Fields of a grade row shared by GravarGra and AlterarGrades.
    Private Function ParGrade() As SqlParameter()
        Return New SqlParameter() {
            Par2("@codigo", _Codigo),
            Par2("@tam01", _Tam01), Par2("@tam02", _Tam02), Par2("@tam03", _Tam03),
            Par2("@tam04", _Tam04), Par2("@tam05", _Tam05), Par2("@tam06", _Tam06),
            Par2("@tam07", _Tam07), Par2("@tam08", _Tam08), Par2("@tam09", _Tam09),
            Par2("@tam10", _Tam10),
            Par2("@peso01", _Peso01), Par2("@peso02", _Peso02), Par2("@peso03", _Peso03),
            Par2("@peso04", _Peso04), Par2("@peso05", _Peso05), Par2("@peso06", _Peso06),
            Par2("@peso07", _Peso07), Par2("@peso08", _Peso08), Par2("@peso09", _Peso09),
            Par2("@peso10", _Peso10)}
    End Function

    Public Sub ExcluirGra(ByVal Nome As String)
        Dim SQL As New Text.StringBuilder
        SQL.Append(" DELETE FROM Grades ")
        SQL.Append(" WHERE sequencia = @sequencia")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, Par2("@sequencia", Trim(Nome)))
    End Sub

#End Region

#Region "Códigos de barras auxiliares"

    ''' <summary>
    ''' Products of one supplier (cod_for) for the product combo: codbarras, descricao.
    ''' </summary>
    Public Function ListaAuxBarras(ByVal nome As String) As SqlDataReader
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT codbarras, descricao FROM Produtos ")
        SQL.Append(" WHERE fornecedor = @fornecedor order by descricao")
        Return New ClConBanco().RetornaDataReader(SQL.ToString, Par2("@fornecedor", Trim(nome)))
    End Function

    ''' <summary>
    ''' Any row means the auxiliary code is already registered.
    ''' </summary>
    Public Function PesquiABarra(ByVal nome As String) As SqlDataReader
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT * FROM AuxBarras WHERE codaux = @codaux")
        Return New ClConBanco().RetornaDataReader(SQL.ToString, Par2("@codaux", Trim(nome)))
    End Function

    ''' <summary>
    ''' Codigo is the auxiliary code, CodigoBar the product (8 characters), Fornecedor the supplier
    ''' code and RefFor the supplier name as the combo shows it.
    ''' </summary>
    Public Sub GravarAuxBarras()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" INSERT INTO AuxBarras ")
        SQL.Append(" ( ")
        SQL.Append(" codaux ")
        SQL.Append(", barras ")
        SQL.Append(", descricao ")
        SQL.Append(", fornecedor ")
        SQL.Append(", nomefor ")
        SQL.Append(" ) ")
        SQL.Append(" VALUES ( ")
        SQL.Append(" @codaux ")
        SQL.Append(", @barras ")
        SQL.Append(", @descricao ")
        SQL.Append(", @fornecedor ")
        SQL.Append(", @nomefor ")
        SQL.Append(" ); ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, Par2("@codaux", _Codigo), Par2("@barras", _CodigoBar), Par2("@descricao", _Descricao), Par2("@fornecedor", _Fornecedor), Par2("@nomefor", _RefFor))
    End Sub

    ''' <summary>
    ''' Grid of auxiliary codes whose auxiliary code or product code starts with the typed text:
    ''' Barras, Descricao, AuxBarras, Fornecedor, Codigo (supplier), Seq (cell 5, key of
    ''' ExcluirABarras), Pc1-Pc3 (venda, venda2, venda3) and PcF1-PcF3 (franchise prices).
    ''' </summary>
    Public Function ListaCodAux(ByRef strDescricao As String) As DataSet
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT AuxBarras.barras as Barras, AuxBarras.descricao as Descricao, AuxBarras.codaux as AuxBarras,")
        SQL.Append(" AuxBarras.nomefor as Fornecedor, AuxBarras.fornecedor as Codigo, AuxBarras.sequencia as Seq,")
        SQL.Append(" isnull((select top 1 Produtos.venda from Produtos where Produtos.codbarras = AuxBarras.barras),0) as Pc1,")
        SQL.Append(" isnull((select top 1 Produtos.venda2 from Produtos where Produtos.codbarras = AuxBarras.barras),0) as Pc2,")
        SQL.Append(" isnull((select top 1 Produtos.venda3 from Produtos where Produtos.codbarras = AuxBarras.barras),0) as Pc3,")
        SQL.Append(" isnull((select top 1 Produtos.PcFran1 from Produtos where Produtos.codbarras = AuxBarras.barras),0) as PcF1,")
        SQL.Append(" isnull((select top 1 Produtos.PcFran2 from Produtos where Produtos.codbarras = AuxBarras.barras),0) as PcF2,")
        SQL.Append(" isnull((select top 1 Produtos.PcFran3 from Produtos where Produtos.codbarras = AuxBarras.barras),0) as PcF3")
        SQL.Append(" FROM AuxBarras ")
        SQL.Append(" WHERE AuxBarras.codaux like @codigo or AuxBarras.barras like @codigo")
        SQL.Append(" order by AuxBarras.barras, AuxBarras.codaux")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString, Par2("@codigo", Trim(strDescricao) & "%"))
    End Function

    Public Sub ExcluirABarras(ByVal Nome As String)
        Dim SQL As New Text.StringBuilder
        SQL.Append(" DELETE FROM AuxBarras ")
        SQL.Append(" WHERE sequencia = @sequencia")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, Par2("@sequencia", Trim(Nome)))
    End Sub

#End Region

#Region "Atualização de preços"

    ''' <summary>
    ''' Products changed on the date: Barras, familia, referencia, descricao, venda (4),
    ''' vendaant (5), Usuario, Atualizacao, estatus.
    ''' </summary>
    Public Function LstAtuPreco(ByRef strDescricao As String) As DataSet
        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT Produtos.codbarras as Barras,")
        SQL.Append(" isnull((select Familias.descricao from Familias where Familias.codigo = Produtos.grupo),'') as familia,")
        SQL.Append(" Produtos.referencia, Produtos.descricao, Produtos.venda, Produtos.vendaant,")
        SQL.Append(" Produtos.usuario as Usuario, Produtos.atualizacao as Atualizacao, Produtos.estatus")
        SQL.Append(" FROM Produtos ")
        SQL.Append(" WHERE Produtos.atualizacao >= @data and Produtos.atualizacao < @diaseguinte")
        SQL.Append(" order by Produtos.codbarras")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString, Par2("@data", Trim(strDescricao)), Par2("@diaseguinte", DiaSeguinte(strDescricao)))
    End Function

    ' The day after a date typed in the current culture, in the same short format.
    Private Shared Function DiaSeguinte(ByVal data As String) As String
        Return CDate(Trim(data)).AddDays(1).ToShortDateString
    End Function

    ''' <summary>
    ''' Stock effect of the prices changed on the date (venda different from vendaant), in the
    ''' cell order AtuPrecos totals and prints: Fornecedor (0), Familia (1), Barras (2),
    ''' descricao (3), Antigo (4), Atual (5), Quant (6, stock of all stores), VDif (7, difference
    ''' times stock), Difer (8, difference per piece).
    ''' </summary>
    Public Function LstAtuPr2(ByRef strDescricao As String) As DataSet
        Dim Estoque As String = "isnull((select SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) from ProdLoja where ProdLoja.barras = Produtos.codbarras),0)"
        Dim Diferenca As String = "(isnull(Produtos.venda,0) - isnull(Produtos.vendaant,0))"

        Dim SQL As New Text.StringBuilder
        SQL.Append(" SELECT isnull((select Fornecedor.nomefantasia from Fornecedor where Fornecedor.cod_for = Produtos.fornecedor),'') as Fornecedor,")
        SQL.Append(" isnull((select Familias.descricao from Familias where Familias.codigo = Produtos.grupo),'') as Familia,")
        SQL.Append(" Produtos.codbarras as Barras, Produtos.descricao,")
        SQL.Append(" isnull(Produtos.vendaant,0) as Antigo, isnull(Produtos.venda,0) as Atual,")
        SQL.Append(" " & Estoque & " as Quant,")
        SQL.Append(" " & Diferenca & " * " & Estoque & " as VDif,")
        SQL.Append(" " & Diferenca & " as Difer")
        SQL.Append(" FROM Produtos ")
        SQL.Append(" WHERE Produtos.atualizacao >= @data and Produtos.atualizacao < @diaseguinte")
        SQL.Append(" and isnull(Produtos.venda,0) <> isnull(Produtos.vendaant,0)")
        SQL.Append(" order by Fornecedor, Familia, Barras")

        Dim cnx As New ClConBanco
        Return cnx.RetornaDataSet(SQL.ToString, Par2("@data", Trim(strDescricao)), Par2("@diaseguinte", DiaSeguinte(strDescricao)))
    End Function

    ''' <summary>
    ''' New sale prices (venda, venda2, venda3); the old ones go to vendaant..vendaant3.
    ''' Returns the product row as saved.
    ''' </summary>
    Public Function MudaPreco(ByVal nome As String) As SqlDataReader
        Return GravaPreco(nome, False, False)
    End Function

    ''' <summary>
    ''' As MudaPreco, plus the franchise prices PcFran1..PcFran3.
    ''' </summary>
    Public Function MudaPrecoGer(ByVal nome As String) As SqlDataReader
        Return GravaPreco(nome, False, True)
    End Function

    ''' <summary>
    ''' As MudaPreco, plus cost and description.
    ''' </summary>
    Public Function MudaDados(ByVal nome As String) As SqlDataReader
        Return GravaPreco(nome, True, False)
    End Function

    ''' <summary>
    ''' As MudaPreco, plus cost, description and the franchise prices.
    ''' </summary>
    Public Function MudaDadosGer(ByVal nome As String) As SqlDataReader
        Return GravaPreco(nome, True, True)
    End Function

    ' Shared body of the four Muda* methods. nome is the product barcode.
    Private Function GravaPreco(ByVal nome As String, ByVal comDados As Boolean, ByVal comFranquias As Boolean) As SqlDataReader
        Dim parametros As New List(Of SqlParameter)
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE Produtos ")
        SQL.Append(" SET ")
        SQL.Append(" venda = @venda, venda2 = @venda2, venda3 = @venda3 ")
        SQL.Append(", vendaant = @vendaant, vendaant2 = @vendaant2, vendaant3 = @vendaant3 ")
        SQL.Append(", promocao = @promocao ")
        SQL.Append(", usuario = @usuario ")
        SQL.Append(", atualizacao = @atualizacao ")
        parametros.Add(Par2("@venda", _Venda))
        parametros.Add(Par2("@venda2", _Venda2))
        parametros.Add(Par2("@venda3", _Venda3))
        parametros.Add(Par2("@vendaant", _VendaAnt))
        parametros.Add(Par2("@vendaant2", _VendaAnt2))
        parametros.Add(Par2("@vendaant3", _VendaAnt3))
        parametros.Add(Par2("@promocao", _Promocao))
        parametros.Add(Par2("@usuario", _Usuario))
        parametros.Add(Par2("@atualizacao", _Atualiza))
        If comDados Then
            SQL.Append(", custo = @custo, descricao = @descricao ")
            parametros.Add(Par2("@custo", _Custo))
            parametros.Add(Par2("@descricao", _Descricao))
        End If
        If comFranquias Then
            SQL.Append(", PcFran1 = @pcfran1, PcFran2 = @pcfran2, PcFran3 = @pcfran3 ")
            parametros.Add(Par2("@pcfran1", _VlFran1))
            parametros.Add(Par2("@pcfran2", _VlFran2))
            parametros.Add(Par2("@pcfran3", _VlFran3))
        End If
        SQL.Append(" WHERE codbarras = @codbarras ")
        parametros.Add(Par2("@codbarras", Trim(nome)))

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, parametros.ToArray)

        Return New ClConBanco().RetornaDataReader(" SELECT * FROM Produtos WHERE codbarras = @codbarras", Par2("@codbarras", Trim(nome)))
    End Function

#End Region

#Region "Correção de ProdLoja"

    ''' <summary>
    ''' Sets the colour of one ProdLoja row (Sequencia).
    ''' </summary>
    Public Sub AtuaSeqPLoja()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE ProdLoja ")
        SQL.Append(" SET cor = @cor ")
        SQL.Append(" WHERE Sequencia = @sequencia ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString, Par2("@cor", _Cor), Par2("@sequencia", _Sequencia))
    End Sub

    ''' <summary>
    ''' Writes the ten size quantities of one ProdLoja row (Sequencia).
    ''' </summary>
    Public Sub AtProdLoja()
        Dim SQL As New Text.StringBuilder
        SQL.Append(" UPDATE ProdLoja ")
        SQL.Append(" SET qtd01 = @qtd01, qtd02 = @qtd02, qtd03 = @qtd03, qtd04 = @qtd04, qtd05 = @qtd05 ")
        SQL.Append(", qtd06 = @qtd06, qtd07 = @qtd07, qtd08 = @qtd08, qtd09 = @qtd09, qtd10 = @qtd10 ")
        SQL.Append(" WHERE Sequencia = @sequencia ")

        Dim cnx As New ClConBanco
        cnx.ExecutaComando(SQL.ToString,
            Par2("@qtd01", _Qtd01), Par2("@qtd02", _Qtd02), Par2("@qtd03", _Qtd03), Par2("@qtd04", _Qtd04),
            Par2("@qtd05", _Qtd05), Par2("@qtd06", _Qtd06), Par2("@qtd07", _Qtd07), Par2("@qtd08", _Qtd08),
            Par2("@qtd09", _Qtd09), Par2("@qtd10", _Qtd10), Par2("@sequencia", _Sequencia))
    End Sub

    ''' <summary>
    ''' CorreTabela passes either a ProdLoja Sequencia (duplicate row, btnProcessar) or a barcode
    ''' with no product (btnAcerta). A barcode that has ProdLoja rows and no product loses all its
    ''' rows; otherwise the key is taken as a Sequencia, and only when it is a plain number, so a
    ''' barcode such as "00012345" never removes row 12345.
    ''' </summary>
    Public Sub ExcPLoja(ByVal Nome As String)
        Dim chave As String = Trim(Nome)
        Dim cnx As New ClConBanco

        Dim dsLoja As DataSet = cnx.RetornaDataSet(" SELECT Sequencia FROM ProdLoja WHERE barras = @barras", Par2("@barras", chave))
        If dsLoja.Tables(0).Rows.Count > 0 Then
            Dim dsProd As DataSet = cnx.RetornaDataSet(" SELECT codbarras FROM Produtos WHERE codbarras = @barras", Par2("@barras", chave))
            If dsProd.Tables(0).Rows.Count = 0 Then
                cnx.ExecutaComando(" DELETE FROM ProdLoja WHERE barras = @barras", Par2("@barras", chave))
                Exit Sub
            End If
        End If

        Dim seq As Long
        If Long.TryParse(chave, seq) AndAlso seq.ToString = chave Then
            cnx.ExecutaComando(" DELETE FROM ProdLoja WHERE Sequencia = @sequencia", Par2("@sequencia", chave))
        End If
    End Sub

#End Region

End Class
