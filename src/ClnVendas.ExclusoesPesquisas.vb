Imports System.Text
Imports System.Data.SqlClient

Partial Public Class ClnVendas

    ''' <summary>
    ''' Sets Controle on the Defeitos row whose Sequencia matches _Sequencia to the current
    ''' _estatus. Both values pass through EscapaSql before being placed between single quotes. Like
    ''' every method here, it builds the statement as text, creates a new ClConBanco for the call
    ''' and hands the finished string to ExecutaComando, so the instance fields read inside must be
    ''' assigned before calling.
    ''' </summary>
    Public Sub AtuaDefeitos()
        Dim strSql As New StringBuilder
        strSql.Append(" UPDATE Defeitos ")
        strSql.Append(" SET ")
        strSql.Append(" Controle = '" & EscapaSql(_estatus) & "' ")

        strSql.Append(" WHERE ")
        strSql.Append(" Sequencia = '" & EscapaSql(_Sequencia) & "'")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Overwrites qtd and usuario on the PedidoCompra row keyed by sequencia. _qtd_prod is written
    ''' inside quotes, so a quantity of 5 reaches the database as '5' and relies on the server
    ''' converting it to the column's type.
    ''' </summary>
    Public Sub AlterarQtdFranquia()
        Dim strSql As New StringBuilder

        strSql.Append(" UPDATE PedidoCompra ")
        strSql.Append(" SET ")
        strSql.Append(" qtd = '" & _qtd_prod & "' ")
        strSql.Append(", usuario = '" & _Usuario & "' ")
        strSql.Append(" WHERE ")
        strSql.Append(" sequencia = '" & _Sequencia & "'")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Same shape as AlterarQtdFranquia but writes _valor into valor and leaves qtd untouched;
    ''' usuario is stamped with _Usuario on each change.
    ''' </summary>
    Public Sub AlterarCustoFranquia()
        Dim strSql As New StringBuilder

        strSql.Append(" UPDATE PedidoCompra ")
        strSql.Append(" SET ")
        strSql.Append(" valor = '" & _valor & "' ")
        strSql.Append(", usuario = '" & _Usuario & "' ")
        strSql.Append(" WHERE ")
        strSql.Append(" sequencia = '" & _Sequencia & "'")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Besides the quantity, this rewrites the row's Pedido with _Documento and records _Usuario in
    ''' RegistroFra, so _Documento must hold the intended order number or the row ends up under
    ''' whatever value it contains.
    ''' </summary>
    Public Sub AlterarQtdFranqCentral()
        Dim strSql As New StringBuilder

        strSql.Append(" UPDATE PedidoFranquia ")
        strSql.Append(" SET ")
        strSql.Append(" Pedido = '" & _Documento & "' ")
        strSql.Append(", qtd = '" & _qtd_prod & "' ")
        strSql.Append(", RegistroFra = '" & _Usuario & "' ")
        strSql.Append(" WHERE ")
        strSql.Append(" sequencia = '" & _Sequencia & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Mirror of AlterarQtdFranqCentral for valor; Pedido and RegistroFra are overwritten in the
    ''' same statement.
    ''' </summary>
    Public Sub AlterarCustoFranqCentral()
        Dim strSql As New StringBuilder

        strSql.Append(" UPDATE PedidoFranquia ")
        strSql.Append(" SET ")
        strSql.Append(" Pedido = '" & _Documento & "' ")
        strSql.Append(", valor = '" & _valor & "' ")
        strSql.Append(", RegistroFra = '" & _Usuario & "' ")
        strSql.Append(" WHERE ")
        strSql.Append(" sequencia = '" & _Sequencia & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Writes _valor into custo, not valor, and leaves Pedido and RegistroFra unchanged, unlike
    ''' AlterarCustoFranqCentral.
    ''' </summary>
    Public Sub AlterarCustoCentral()
        Dim strSql As New StringBuilder

        strSql.Append(" UPDATE PedidoFranquia ")
        strSql.Append(" SET ")
        strSql.Append(" custo = '" & _valor & "' ")


        strSql.Append(" WHERE ")
        strSql.Append(" sequencia = '" & _Sequencia & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Changes only Referencia, taken from _Refer, on the row keyed by sequencia.
    ''' </summary>
    Public Sub AlterarReferCentral()
        Dim strSql As New StringBuilder

        strSql.Append(" UPDATE PedidoFranquia ")
        strSql.Append(" SET ")
        strSql.Append(" Referencia = '" & _Refer & "' ")


        strSql.Append(" WHERE ")
        strSql.Append(" sequencia = '" & _Sequencia & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' The PedidoFranquia flag setters from here key on the pedido column rather than sequencia.
    ''' _Sequencia is compared against pedido, so every row sharing that pedido value gets the same
    ''' flag. SEP receives _TpLan as given.
    ''' </summary>
    Public Sub PedidoSeparado()
        Dim strSql As New StringBuilder
        strSql.Append(" UPDATE PedidoFranquia ")
        strSql.Append(" SET ")
        strSql.Append(" SEP = '" & _TpLan & "' ")
        strSql.Append(" WHERE ")
        strSql.Append(" pedido = '" & _Sequencia & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Sets Preparando to _TpLan on every row whose pedido equals _Sequencia.
    ''' </summary>
    Public Sub PedidoPreparado()
        Dim strSql As New StringBuilder
        strSql.Append(" UPDATE PedidoFranquia ")
        strSql.Append(" SET ")
        strSql.Append(" Preparando = '" & _TpLan & "' ")
        strSql.Append(" WHERE ")
        strSql.Append(" pedido = '" & _Sequencia & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Sets SitPedido to _TpLan across that pedido; the meaning of the flag value is left to the
    ''' caller.
    ''' </summary>
    Public Sub PedidoPago()
        Dim strSql As New StringBuilder
        strSql.Append(" UPDATE PedidoFranquia ")
        strSql.Append(" SET ")
        strSql.Append(" SitPedido = '" & _TpLan & "' ")
        strSql.Append(" WHERE ")
        strSql.Append(" pedido = '" & _Sequencia & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Sets Despachado to _TpLan on every row of the pedido.
    ''' </summary>
    Public Sub PedidoDesp()
        Dim strSql As New StringBuilder
        strSql.Append(" UPDATE PedidoFranquia ")
        strSql.Append(" SET ")
        strSql.Append(" Despachado = '" & _TpLan & "' ")
        strSql.Append(" WHERE ")
        strSql.Append(" pedido = '" & _Sequencia & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Stores _Observacao in Observacao for the pedido; here both the text and the key pass through
    ''' EscapaSql.
    ''' </summary>
    Public Sub PedidoColeta()
        Dim strSql As New StringBuilder
        strSql.Append(" UPDATE PedidoFranquia ")
        strSql.Append(" SET ")
        strSql.Append(" Observacao = '" & EscapaSql(_Observacao) & "' ")
        strSql.Append(" WHERE ")
        strSql.Append(" pedido = '" & EscapaSql(_Sequencia) & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Takes the SeqNFe value from _Observacao, so the caller must place the sequence there before
    ''' calling; it is quoted as text.
    ''' </summary>
    Public Sub PedidoAtuNFe()
        Dim strSql As New StringBuilder
        strSql.Append(" UPDATE PedidoFranquia ")
        strSql.Append(" SET ")
        strSql.Append(" SeqNFe = '" & _Observacao & "' ")
        strSql.Append(" WHERE ")
        strSql.Append(" pedido = '" & _Sequencia & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Sets Impresso to _TpLan on every row of the pedido.
    ''' </summary>
    Public Sub PedidoImp()
        Dim strSql As New StringBuilder
        strSql.Append(" UPDATE PedidoFranquia ")
        strSql.Append(" SET ")
        strSql.Append(" Impresso = '" & _TpLan & "' ")
        strSql.Append(" WHERE ")
        strSql.Append(" pedido = '" & _Sequencia & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Sets NFP to _TpLan on every row of the pedido.
    ''' </summary>
    Public Sub PedidoAnexoNF()
        Dim strSql As New StringBuilder
        strSql.Append(" UPDATE PedidoFranquia ")
        strSql.Append(" SET ")
        strSql.Append(" NFP = '" & _TpLan & "' ")
        strSql.Append(" WHERE ")
        strSql.Append(" pedido = '" & _Sequencia & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Deletes a det_pedido row only when both sequencia and numpedido match. A sequencia that
    ''' repeats across orders therefore removes just the row belonging to _NumPedido.
    ''' </summary>
    Public Sub ExcluirItem()
        Dim strSql As New StringBuilder

        strSql.Append(" delete from det_pedido ")

        strSql.Append(" WHERE ")
        strSql.Append(" sequencia = '" & _Sequencia & "' and numpedido = '" & _NumPedido & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Removes the PedidoFranquia row by sequencia, whereas CancelaFranqCentral keeps rows and
    ''' marks them.
    ''' </summary>
    Public Sub ExcluirQtdFranqCentral()
        Dim strSql As New StringBuilder

        strSql.Append(" Delete from PedidoFranquia ")
        strSql.Append(" WHERE ")
        strSql.Append(" sequencia = '" & _Sequencia & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Marks every PedidoFranquia row of the order in _Documento with estatus 'C' instead of
    ''' deleting it. The rows stay visible to any query that does not filter on estatus.
    ''' </summary>
    Public Sub CancelaFranqCentral()
        Dim strSql As New StringBuilder
        strSql.Append(" Update PedidoFranquia ")
        strSql.Append(" set estatus = 'C' ")
        strSql.Append(" where pedido = '" & _Documento & "' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Deletes the PedidoCompra rows whose numpedido equals _Sequencia, but only those still at
    ''' estatus 'A'; rows in any other status remain.
    ''' </summary>
    Public Sub ExcluirPedFranq()
        Dim strSql As New StringBuilder
        strSql.Append(" Delete from PedidoCompra  ")
        strSql.Append(" WHERE ")
        strSql.Append(" numpedido = '" & _Sequencia & "' and estatus = 'A' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Deletes credits whose dataoper lies between the trimmed Nome (start) and _Data (end), both
    ''' ends inclusive. If the start sorts after the end, no rows match and nothing is removed.
    ''' </summary>
    Public Sub ExcluirPerCred(ByVal Nome As String)
        Dim strSql As New StringBuilder


        strSql.Append(" DELETE FROM Creditos ")

        strSql.Append(" WHERE dataoper >= '" & EscapaSql(Trim(Nome)) & "' and dataoper <= '" & EscapaSql(_Data) & "'")
        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Same inclusive range as ExcluirPerCred, narrowed to one payment form. _FormaPgto is appended
    ''' without quotes, so it must be numeric text. An empty value leaves the comparison with no
    ''' right-hand side and the statement fails.
    ''' </summary>
    Public Sub ExcPerCredFpgt(ByVal Nome As String)
        Dim strSql As New StringBuilder


        strSql.Append(" DELETE FROM Creditos ")

        strSql.Append(" WHERE dataoper >= '" & Trim(Nome) & "' and dataoper <= '" & _Data & "' and formapgt = " & _FormaPgto)
        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Removes one credit by its sequencia, trimmed and passed through EscapaSql.
    ''' </summary>
    Public Sub ExcluirCredito(ByVal Nome As String)
        Dim strSql As New StringBuilder


        strSql.Append(" DELETE from creditos ")

        strSql.Append(" WHERE sequencia = '" & EscapaSql(Trim(Nome)) & "'")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Removes the Despesas row whose sequencia equals the trimmed Nome.
    ''' </summary>
    Public Sub ExcluirDespesas(ByVal Nome As String)
        Dim strSql As New StringBuilder

        strSql.Append(" DELETE from Despesas ")

        strSql.Append(" WHERE sequencia = '" & Trim(Nome) & "'")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Removes the Caixa row whose sequencia equals the trimmed Nome.
    ''' </summary>
    Public Sub ExcluirCaixa(ByVal Nome As String)
        Dim strSql As New StringBuilder

        strSql.Append(" DELETE from Caixa ")

        strSql.Append(" WHERE sequencia = '" & Trim(Nome) & "'")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' The statement has no WHERE clause, so every row in entregas is deleted.
    ''' </summary>
    Public Sub MataEntrega(ByVal Nome As String)
        Dim strSql As New StringBuilder
        strSql.Append(" DELETE FROM entregas ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' No WHERE clause: every caixa row is deleted.
    ''' </summary>
    Public Sub MataCaixa(ByVal Nome As String)
        Dim strSql As New StringBuilder
        strSql.Append(" DELETE FROM caixa ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Empties det_compra entirely.
    ''' </summary>
    Public Sub MataCompra1(ByVal Nome As String)
        Dim strSql As New StringBuilder
        strSql.Append(" DELETE FROM det_compra ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Empties compra entirely; det_compra is cleared separately by MataCompra1.
    ''' </summary>
    Public Sub MataCompra2(ByVal Nome As String)
        Dim strSql As New StringBuilder
        strSql.Append(" DELETE FROM compra ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Deletes every ContasR row.
    ''' </summary>
    Public Sub MataCr(ByVal Nome As String)
        Dim strSql As New StringBuilder
        strSql.Append(" DELETE FROM ContasR ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Deletes every ContasP row.
    ''' </summary>
    Public Sub MataCp(ByVal Nome As String)
        Dim strSql As New StringBuilder
        strSql.Append(" DELETE FROM ContasP ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Deletes every Creditos row, unlike ExcluirPerCred, which limits deletion to a date range.
    ''' </summary>
    Public Sub MataCreditos(ByVal Nome As String)
        Dim strSql As New StringBuilder
        strSql.Append(" DELETE FROM Creditos ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Sets qtd and locacao to 0 on every produtos row in one statement.
    ''' </summary>
    Public Sub ZeraEstoque(ByVal Nome As String)
        Dim strSql As New StringBuilder
        strSql.Append(" Update produtos set qtd = 0, locacao = 0 ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Sets estatus 'O' on every pedido row, whatever status each row held.
    ''' </summary>
    Public Sub MudaPedido(ByVal Nome As String)
        Dim strSql As New StringBuilder
        strSql.Append(" Update pedido set estatus = 'O' ")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Deletes every det_pedido row, unlike ExcluirItem, which targets one line.
    ''' </summary>
    Public Sub ApagaPedido(ByVal Nome As String)
        Dim strSql As New StringBuilder
        strSql.Append(" DELETE FROM det_pedido")

        Dim cln As New ClConBanco
        cln.ExecutaComando(strSql.ToString())
    End Sub
    ''' <summary>
    ''' Lists cash movements for one bank between the trimmed strDescricao (start) and _Data (end),
    ''' inclusive. Caixa joins formapgto through formapgt, and formapgto joins bancos through banco.
    ''' A movement whose payment form has no matching bank, or a bank other than _Banco, is left
    ''' out. Rows come back sorted by dataoper, with credit and debit in separate columns.
    ''' </summary>
    Public Function ListaFolCaixa(ByRef strDescricao As String) As DataSet
        Dim strSql As New StringBuilder
        strSql.Append(" SELECT  formapgto.forma, caixa.dataoper as Data, Caixa.valor as Credito, Caixa.valorsaida as Debito, Caixa.descricao as Descricao, caixa.Documento")
        strSql.Append(" FROM Caixa, formapgto, bancos")
        strSql.Append(" WHERE Caixa.dataoper >= '" & Trim(strDescricao) & "' and Caixa.dataoper <= '" & _Data & "' and caixa.formapgt = formapgto.codigo and formapgto.banco = bancos.codigo and bancos.codigo = '" & _Banco & "' order by caixa.dataoper")
        Dim cln As New ClConBanco
        Return cln.RetornaDataSet(strSql.ToString())
    End Function
    Public Function ListaNFes(ByRef strDescricao As String) As DataSet
        Dim strSql As New StringBuilder
        ' St is the fixed text 'Verificar' on every returned row.
        strSql.Append(" select CNPJFra as CNPJ, Empresa, SeqNFe, NFe, 'Verificar' as St")
        strSql.Append(" from PedidoFranquia")
        ' Filters by slicing the NFe text with SUBSTRING: characters 8-9 must equal the month,
        ' characters 6-7 the year, and the 14 characters from position 10 must equal strDescricao.
        ' CInt then ToString("00") pads, so _Mes "3" becomes 03. The values are appended unquoted
        ' and compared as numbers. A non-numeric _Mes or _Ano makes CInt throw before any SQL
        ' runs. SeqNFe > 0 drops rows without a sequence, and GROUP BY collapses duplicates.
        strSql.Append(" where SUBSTRING (nfe,8,2) = " & CInt(_Mes).ToString("00") & " and SUBSTRING (nfe,6,2) = " & CInt(_Ano).ToString("00") & " and SUBSTRING (NFe,10,14) = '" & EscapaSql(strDescricao) & "' and SeqNFe > 0 group by CNPJFra, Empresa, SeqNFe, NFe")
        Dim cln As New ClConBanco
        Return cln.RetornaDataSet(strSql.ToString())
    End Function
    ''' <summary>
    ''' Totals stock per price across vwprodppreco. Each row contributes qtd01 through qtd10 added
    ''' together, so a row with qtd01 = 2, qtd05 = 3 and the rest 0 adds 5 to its price group. If
    ''' any of the ten columns is NULL, that row's sum is NULL and SUM skips it.
    ''' </summary>
    Public Function ListaGPreco(ByRef strDescricao As String) As DataSet
        Dim strSql As New StringBuilder
        strSql.Append(" select vwprodppreco.Valor, SUM(qtd01+qtd02+qtd03+qtd04+qtd05+qtd06+qtd07+qtd08+qtd09+qtd10) as Qtd from vwprodppreco   group by valor")

        Dim cln As New ClConBanco
        Return cln.RetornaDataSet(strSql.ToString())
    End Function
    ''' <summary>
    ''' Breaks one price down by barcode and branch. vwprodppreco joins Filiais where Loja equals
    ''' cod_fil, and only rows whose Valor equals the trimmed strDescricao are kept. The ten
    ''' quantity columns are then summed per Valor, Barras and branch name. A row whose Loja has no
    ''' Filiais match is dropped.
    ''' </summary>
    Public Function ListaGDetPreco(ByRef strDescricao As String) As DataSet
        Dim strSql As New StringBuilder
        strSql.Append(" select vwprodppreco.Valor, vwprodppreco.Barras, SUM(vwprodppreco.qtd01+vwprodppreco.qtd02+vwprodppreco.qtd03+vwprodppreco.qtd04+vwprodppreco.qtd05+vwprodppreco.qtd06+vwprodppreco.qtd07+vwprodppreco.qtd08+vwprodppreco.qtd09+vwprodppreco.qtd10) as Qtd, Filiais.nomefantasia as Unidade from vwprodppreco, Filiais where vwprodppreco.Loja = Filiais.cod_fil and vwprodppreco.Valor = '" & EscapaSql(Trim(strDescricao)) & "' group by vwprodppreco.Valor, vwprodppreco.Barras, Filiais.nomefantasia")

        Dim cln As New ClConBanco
        Return cln.RetornaDataSet(strSql.ToString())
    End Function
    ''' <summary>
    ''' Returns every caixa column for one dataoper as a live SqlDataReader, which the caller must
    ''' read and close.
    ''' </summary>
    Public Function ListarFCaixa(ByVal nome As String) As SqlDataReader
        Dim strSql As New StringBuilder
        strSql.Append("select * FROM caixa  WHERE dataoper = '" & Trim(nome) & "'")
        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())

    End Function
    ''' <summary>
    ''' Looks up the codigo of the ContasFun entry whose documento equals nome within company
    ''' _Empresa. _Empresa is unquoted, so it must be numeric text.
    ''' </summary>
    Public Function PesqVendedor(ByVal nome As String) As SqlDataReader
        Dim strSql As New StringBuilder
        strSql.Append("select codigo from ContasFun where documento = '" & EscapaSql(nome) & "' and empresa = " & _Empresa)
        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())

    End Function
    ''' <summary>
    ''' Returns the Caixa rows of one document in unit _Empresa; nome is used as given, without
    ''' Trim.
    ''' </summary>
    Public Function PesqDadosVenda(ByVal nome As String) As SqlDataReader
        Dim strSql As New StringBuilder
        strSql.Append("select * from Caixa where documento = '" & nome & "' and unidade = " & _Empresa)
        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())

    End Function

    ''' <summary>
    ''' Returns credits for one dataoper in one unit. Here unidade is compared as quoted text
    ''' against the trimmed _Empresa.
    ''' </summary>
    Public Function PesqLCredito(ByVal nome As String) As SqlDataReader
        Dim strSql As New StringBuilder

        strSql.Append("select * FROM Creditos WHERE dataoper = '" & Trim(nome) & "' and unidade = '" & Trim(_Empresa) & "'")
        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())

    End Function
    ''' <summary>
    ''' Returns one row per payment form for the given day. Caixa values are summed per forma after
    ''' joining formapgto on formapgt, which splits the day's close by payment form.
    ''' </summary>
    Public Function ListarFechCaixa(ByVal nome As String) As SqlDataReader
        Dim strSql As String = " select  sum(caixa.valor) as valor,  formapgto.forma as Fechamento  from caixa, formapgto  where caixa.dataoper = '" & Trim(nome) & "' and caixa.formapgt = formapgto.codigo group by  caixa.dataoper, formapgto.forma"
        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())

    End Function
    ''' <summary>
    ''' Reads one caixa entry by sequencia.
    ''' </summary>
    Public Function PesqLanCaixa(ByVal nome As String) As SqlDataReader
        Dim strSql As New StringBuilder
        strSql.Append("select * from caixa where sequencia = '" & Trim(nome) & "'")
        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())

    End Function
    ''' <summary>
    ''' Orders all pedido numbers descending, so the first row read holds the highest numpedido. An
    ''' empty table yields a reader with no rows.
    ''' </summary>
    Public Function UltimoRegistro(ByVal nome As String) As SqlDataReader
        Dim strSql As New StringBuilder
        strSql.Append("select numpedido from pedido order by numpedido desc")
        Dim cln As New ClConBanco

        Return cln.RetornaDataReader(strSql.ToString())
    End Function
    ''' <summary>
    ''' Reads the pedido rows for one numpedido.
    ''' </summary>
    Public Function PesquisaVenda(ByVal nome As String) As SqlDataReader
        Dim strSql As New StringBuilder
        strSql.Append("select * from pedido where numpedido = '" & Trim(nome) & "'")
        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())

    End Function
    ''' <summary>
    ''' Reads the creditos entry with the given sequencia.
    ''' </summary>
    Public Function PesquisaCredito(ByVal nome As String) As SqlDataReader
        Dim strSql As New StringBuilder
        strSql.Append("select * from creditos where sequencia = '" & Trim(nome) & "'")
        Dim cln As New ClConBanco

        Return cln.RetornaDataReader(strSql.ToString())

    End Function
    ''' <summary>
    ''' Sums qtd in entregas for one product within order _NumPedido and item _Sequencia, counting
    ''' only rows whose estatus is a single space. With no matching rows SUM returns NULL, which the
    ''' reader exposes as DBNull, so the caller must test for it before converting.
    ''' </summary>
    Public Function PesqSaldoItem(ByVal nome As String) As SqlDataReader
        Dim strSql As New StringBuilder
        strSql.Append("select sum(qtd) as qtd from entregas where produto = '" & Trim(nome) & "' and numpedido = " & _NumPedido & " and seqped = " & _Sequencia & " and estatus = ' '")
        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())

    End Function


    ''' <summary>
    ''' Finds a caixa entry by document, date, unit and seqven together; _Empresa and _Sequencia are
    ''' unquoted and must be numeric text.
    ''' </summary>
    Public Function PesquisaCaixa(ByVal nome As String) As SqlDataReader
        Dim strSql As New StringBuilder
        strSql.Append("select * from caixa where documento = '" & Trim(nome) & "' and dataoper = '" & _Data & "' and unidade = " & _Empresa & " and seqven = " & _Sequencia)
        Dim cln As New ClConBanco

        Return cln.RetornaDataReader(strSql.ToString())
    End Function

    ''' <summary>
    ''' Reads det_compra items matching sequencia nome within order _NumPedido.
    ''' </summary>
    Public Function PesquisaItemPed(ByVal nome As String) As SqlDataReader
        Dim strSql As New StringBuilder
        strSql.Append("select * from det_compra where sequencia = '" & Trim(nome) & "' and numpedido = " & _NumPedido)
        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())

    End Function
    ''' <summary>
    ''' Reads despesas for one seqcad on date _Data in store _Empresa.
    ''' </summary>
    Public Function PesqDespesas(ByVal nome As String) As SqlDataReader
        Dim strSql As New StringBuilder
        strSql.Append("select * from despesas where seqcad = '" & Trim(nome) & "' and data = '" & _Data & "' and loja = " & _Empresa)
        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())

    End Function
    ''' <summary>
    ''' Matches a cadvenda row on barcode _Codigo, date _Data, store _Empresa, document _NumPedido
    ''' and seqcad _Sequencia. The barcode comes from the _Codigo field.
    ''' </summary>
    Public Function PesquisaItens(ByVal nome As String) As SqlDataReader
        Dim strSql As New StringBuilder
        strSql.Append("select * from cadvenda where codbarras = '" & Trim(_Codigo) & "' and data = '" & _Data & "' and loja = " & _Empresa & " and documento = " & _NumPedido & " and seqcad = " & _Sequencia)
        Dim cln As New ClConBanco

        Return cln.RetornaDataReader(strSql.ToString())

    End Function
    ''' <summary>
    ''' Same lookup shape for defeitos, with the barcode taken from nome and no document filter.
    ''' </summary>
    Public Function PesqDefeitos(ByVal nome As String) As SqlDataReader
        Dim strSql As New StringBuilder
        strSql.Append("select * from defeitos where codbarras = '" & Trim(nome) & "' and data = '" & _Data & "' and loja = " & _Empresa & " and seqcad = " & _Sequencia)
        Dim cln As New ClConBanco

        Return cln.RetornaDataReader(strSql.ToString())

    End Function
    ''' <summary>
    ''' Counts open deliveries for a day. Rows with estatus ' ' are grouped by numpedido, and
    ''' row_number numbers the groups in ascending order. The outer order is descending, so the
    ''' first value read equals the number of distinct orders: orders 10, 12 and 15 get 1, 2 and 3,
    ''' and 3 is read first.
    ''' </summary>
    Public Function TotalPEntr(ByVal nome As String) As SqlDataReader

        Dim strSql As String = "select row_number() over (order by numpedido )  as TTPed from entregas where data = '" & Trim(nome) & "' and estatus = ' ' group by numpedido order by numpedido desc"

        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())
    End Function
    ''' <summary>
    ''' Sums valor of caixa rows for one document with controle 'P'; the result is NULL when none
    ''' match.
    ''' </summary>
    Public Function TotalPago(ByVal nome As String) As SqlDataReader

        Dim strSql As String = "select sum(valor) as wTotPag from caixa where documento = '" & Trim(nome) & "' and controle = 'P'"

        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())
    End Function
    ''' <summary>
    ''' Same filter as TotalPago, but sums the valorsaida column instead of valor.
    ''' </summary>
    Public Function TotalPagoCompra(ByVal nome As String) As SqlDataReader

        Dim strSql As String = "select sum(valorsaida) as wTotPag from caixa where documento = '" & Trim(nome) & "' and controle = 'P'"

        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())
    End Function
    ''' <summary>
    ''' Computes the order total. Each det_pedido line adds qtd times (valor minus descontov), so
    ''' descontov is taken off per unit: qtd 2, valor 50, descontov 5 gives 90. An order with no
    ''' lines gives NULL.
    ''' </summary>
    Public Function TotalPedido(ByVal nome As String) As SqlDataReader
        Dim strSql As String = "select sum(qtd * (valor - descontov)) as wTotP from det_pedido where numpedido = '" & Trim(nome) & "'"

        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())
    End Function
    ''' <summary>
    ''' Computes a monthly payables total. With _estatus "A" it sums Valor by the month and year of
    ''' data; any other status sums Valorpgto by datapgto, so the date column follows the status. An
    ''' empty _Origem covers all units; otherwise only unidade = _Origem counts. For nome "3" and
    ''' status "A", the filter is month(data) = '3', the year and controle = 'A'.
    ''' </summary>
    Public Function SomaContasP(ByVal nome As String) As SqlDataReader
        Dim strSql As String

        If _estatus = "A" Then
            If _Origem = "" Then
                strSql = "select sum(Valor) as Total from ContasP where month(data) = '" & Trim(nome) & "' and year(data) = '" & _Ano & "' and controle = '" & _estatus & "'"
            Else
                strSql = "select sum(Valor) as Total from ContasP where month(data) = '" & Trim(nome) & "' and year(data) = '" & _Ano & "' and controle = '" & _estatus & "' and unidade = '" & _Origem & "'"
            End If
        Else
            If _Origem = "" Then

                strSql = "select sum(Valorpgto) as Total from ContasP where month(datapgto) = '" & Trim(nome) & "' and year(datapgto) = '" & _Ano & "' and controle = '" & _estatus & "'"
            Else

                strSql = "select sum(Valorpgto) as Total from ContasP where month(datapgto) = '" & Trim(nome) & "' and year(datapgto) = '" & _Ano & "' and controle = '" & _estatus & "' and unidade = '" & _Origem & "'"
            End If
        End If
        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())
    End Function
    ''' <summary>
    ''' Computes monthly receivables from creditos, by month and year of datacred. An empty _Origem
    ''' includes every unit.
    ''' </summary>
    Public Function SomaContasR(ByVal nome As String) As SqlDataReader
        Dim strSql As String

        If _Origem = "" Then
            strSql = "select sum(Valor) as Total from creditos where month(datacred) = '" & Trim(nome) & "' and year(datacred) = '" & _Ano & "'"
        Else
            strSql = "select sum(Valor) as Total from creditos where month(datacred) = '" & Trim(nome) & "' and year(datacred) = '" & _Ano & "' and unidade = '" & _Origem & "'"
        End If

        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())
    End Function
    ''' <summary>
    ''' Computes monthly sales. Caixa rows join formapgto, and only forms whose somafec is not 'N'
    ''' count; a NULL somafec also fails the &lt;&gt; test and is excluded. A non-empty _Origem
    ''' narrows the total to one unit.
    ''' </summary>
    Public Function SomaVendas(ByVal nome As String) As SqlDataReader
        Dim strSql As String

        If _Origem = "" Then
            strSql = "select sum(valor) as Total from Caixa,formapgto where month(caixa.dataoper) = '" & Trim(nome) & "' and year(caixa.dataoper) = '" & _Ano & "' and Caixa.formapgt = FormaPgto .codigo and FormaPgto .somafec <> 'N'"
        Else
            strSql = "select sum(valor) as Total from Caixa,formapgto where month(caixa.dataoper) = '" & Trim(nome) & "' and year(caixa.dataoper) = '" & _Ano & "' and Caixa.formapgt = FormaPgto .codigo and FormaPgto .somafec <> 'N' and unidade = '" & _Origem & "'"
        End If

        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())
    End Function
    ''' <summary>
    ''' Applies the same sales rule over the inclusive range _Data to _Data2 for the unit in nome.
    ''' isnull turns an empty result into 0, whereas the other Soma methods yield NULL.
    ''' </summary>
    Public Function SomaVendasPCta(ByVal nome As String) As SqlDataReader
        Dim strSql As String

        strSql = "select isnull(sum(valor),0) as Total from Caixa,formapgto where caixa.dataoper >= '" & _Data & "' and caixa.dataoper <= '" & _Data2 & "'  and Caixa.formapgt = FormaPgto .codigo and Caixa.unidade = '" & Trim(nome) & "' and FormaPgto .somafec <> 'N'"

        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())
    End Function
    ''' <summary>
    ''' Sets estatus 'P' on the compra rows of the given numpedido whose valor is above 0. The
    ''' UPDATE is sent through RetornaDataReader, so the caller receives a reader rather than a row
    ''' count.
    ''' </summary>
    Public Function TransfPedido(ByVal nome As String) As SqlDataReader

        Dim strSql As String = "update Compra set estatus = 'P' where numpedido = '" & Trim(nome) & "' and valor > 0"

        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())
    End Function
    ''' <summary>
    ''' Deletes the caixa entries of one document whose valor is above 0, leaving rows with valor 0
    ''' or less.
    ''' </summary>
    Public Function CancePgPedido(ByVal nome As String) As SqlDataReader

        Dim strSql As String = "delete from caixa where documento = '" & Trim(nome) & "' and valor > 0"

        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())
    End Function
    ''' <summary>
    ''' Deletes the caixa entry with the given sequencia; the key passes through EscapaSql.
    ''' </summary>
    Public Function CancePgCaixa(ByVal nome As String) As SqlDataReader

        Dim strSql As String = "delete from caixa where sequencia = '" & EscapaSql(Trim(nome)) & "'"

        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())
    End Function
    ''' <summary>
    ''' Runs the same query as TotalPagoCompra: it sums valorsaida of 'P' caixa rows for one
    ''' document.
    ''' </summary>
    Public Function TotalVenda(ByVal nome As String) As SqlDataReader

        Dim strSql As String = "select sum(valorsaida) as wTotPag from caixa where documento = '" & Trim(nome) & "' and controle = 'P'"

        Dim cln As New ClConBanco
        Return cln.RetornaDataReader(strSql.ToString())
    End Function

End Class
