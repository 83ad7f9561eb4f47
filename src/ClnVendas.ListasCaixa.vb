Imports System.Text

Partial Public Class ClnVendas


    ''' <summary>
    ''' Builds one row per product family and store with the units sold from the date in
    ''' strDescricao through _Data, both inclusive, so _Data must hold the end date before the call.
    ''' A sale is tied to a product through its barcode: characters 1 to 8 must equal codbarras and
    ''' characters 11 and 12 must equal digcor, while characters 9 and 10 are not compared. For a
    ''' 12-character code, LEFT gives characters 1 to 8 and RIGHT(LEFT(code,12),2) gives characters
    ''' 11 and 12.
    ''' </summary>
    Public Function ListaMpFam(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        ' The stock is summed apart from the sales rows, as the sales map does, so neither total
        ' is repeated once per row of the other.
        SQL.Append(" select  Familias .descricao ,isnull((Select sum(prodloja.qtd01 + prodloja.qtd02 + prodloja.qtd03 + prodloja.qtd04 + prodloja.qtd05 + prodloja.qtd06 + prodloja.qtd07 + prodloja.qtd08 + prodloja.qtd09 + prodloja.qtd10) from prodloja, produtos where prodloja.barras = produtos.codbarras and prodloja.cor = produtos.cor and produtos.grupo = familias.codigo),0) as Estoque, SUM(cadvenda.qtd) as Venda, Filiais.nomefantasia as Loja")
        SQL.Append(" from Familias , CadVenda , Filiais , Produtos")
        SQL.Append(" where Produtos.codbarras = LEFT(cadvenda.codbarras,8) and Produtos.digcor = right(left(cadvenda.codbarras,12),2) and Produtos.Grupo = Familias.codigo and cadvenda.Loja = Filiais .cod_fil and cadvenda.data >= '" & strDescricao & "' and cadvenda.data <= '" & _Data & "' group by Familias .descricao, familias.codigo, filiais.nomefantasia")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

    ''' <summary>
    ''' Lists orders with estatus 'O' dated on or after _Data whose name starts with strDescricao.
    ''' Doubling each apostrophe keeps a name such as one with an apostrophe inside the quoted
    ''' literal. The inner join to cliente drops orders whose cod_cli has no client row, although no
    ''' client column is returned. DESC applies only to numpedido, so dates run oldest first and
    ''' order numbers run highest first within each date.
    ''' </summary>
    Public Function Lista(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  pedido.numpedido, pedido.data, pedido.nome, pedido.valor")
        SQL.Append(" FROM pedido, cliente ")
        SQL.Append(" WHERE pedido.controle = ' ' and pedido.estatus = 'O' and pedido.cod_cli = cliente.cod_cli and pedido.data >= '" & _Data & "' and pedido.nome like '" & strDescricao.Replace("'", "''") & "%' order by pedido.data,pedido.numpedido desc")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

    ''' <summary>
    ''' Searches orders with estatus 'P' on whichever column name _CampoPesq holds, which is spliced
    ''' into the SQL as written, so it must be set to a real pedido column before the call. The last
    ''' column is the value net of a percentage discount: for a valor of 200 and a descontoval of
    ''' 10, it is 200 - 200 * (10 / 100) = 180. That column has no alias.
    ''' </summary>
    Public Function ListaPedido(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  numpedido, data, nome, telefone, endereco, valor, descontoval, (valor - (valor * (descontoval / 100)))")
        SQL.Append(" FROM pedido ")
        SQL.Append(" WHERE controle = ' ' and estatus = 'P'  and data >= '" & _Data & "' and " & _CampoPesq & " like '" & strDescricao.Replace("'", "''") & "%' order by data,numpedido desc")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

    ''' <summary>
    ''' Returns the same columns and net-value formula as ListaPedido, but always matches the name
    ''' prefix on pedido.nome. It keeps only orders whose cod_cli has a row in cliente.
    ''' </summary>
    Public Function Lista2(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  pedido.numpedido, pedido.data, pedido.nome, pedido.telefone, pedido.endereco, pedido.valor, pedido.descontoval, (pedido.valor - (pedido.valor * (pedido.descontoval / 100)))")
        SQL.Append(" FROM pedido, cliente ")
        SQL.Append(" WHERE pedido.controle = ' ' and pedido.estatus = 'P' and pedido.cod_cli = cliente.cod_cli and pedido.data >= '" & _Data & "' and pedido.nome like '" & strDescricao & "%' order by pedido.data, pedido.numpedido desc")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Lists delivery orders scheduled on exactly the date in strDescricao, with cond_ped 'E',
    ''' disponivel 'D' and motorista 'PROGRAMADO'. The GROUP BY collapses the several entregas rows
    ''' of one order into a single row. Orders are sorted by tipopedido in descending order.
    ''' </summary>
    Public Function ListaEntrega(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  entregas.numpedido as Pedido, pedido.nome as Cliente, pedido.enderecoent as Endereco, pedido.tipopedido")
        SQL.Append(" FROM pedido, cliente, entregas ")
        SQL.Append(" WHERE pedido.controle = ' ' and pedido.estatus = 'P'  and entregas.numpedido = pedido.numpedido and entregas.data = '" & strDescricao & "'   and pedido.cond_ped = 'E' and pedido.disponivel = 'D' and entregas.motorista = 'PROGRAMADO' group by entregas.numpedido, pedido.nome, pedido.enderecoent, pedido.tipopedido order by pedido.tipopedido desc")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Totals the pieces per purchase order that have an entregas row on the given date with a
    ''' blank estatus. Each order shows the supplier name, matched on fornecedor.cod_aux.
    ''' </summary>
    Public Function ListaEntrega2(ByRef strDescricao As String) As DataSet


        Dim SQL As New StringBuilder
        SQL.Append(" select Compra.numPedido as Pedido, Fornecedor.razao,  sum(entregas.qtd) as Peças")
        SQL.Append(" FROM compra,  fornecedor, entregas")
        SQL.Append(" WHERE compra.controle = ' ' and compra.estatus = 'P'  and compra.numpedido = entregas.numpedido and entregas.data = '" & strDescricao & "' and entregas.estatus = ' ' and compra.cod_for = fornecedor.cod_aux group by compra.numpedido, fornecedor.razao  order by compra.numpedido desc")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

    ''' <summary>
    ''' Returns sale detail lines dated on or after the trimmed date, keeping only lines whose
    ''' estatus is not empty.
    ''' </summary>
    Public Function ListaItens(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  det_venda.sequencia as Seq, det_venda.data, det_venda.qtd as Qtd, det_venda.cod_pro as Codigo, det_venda.valor, det_venda.estatus, det_venda.numvenda ")
        SQL.Append(" FROM det_venda ")
        SQL.Append(" WHERE det_venda.data >= '" & Trim(strDescricao) & "' and estatus <> ''")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

    ''' <summary>
    ''' Lists the items of one order number for the date held in _DataEnt. The filter motorista
    ''' 'PROGRAMADO' matches the rows ListaEntrega groups, provided _DataEnt holds the date that was
    ''' passed there. Each item gets its description and unit from produtos through cod_pro.
    ''' </summary>
    Public Function ListaItemEntrega(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  entregas.sequencia as Seq, produtos.descricao, entregas.qtd, produtos.unidade as unid, entregas.cod_pro as codigo, entregas.obs")
        SQL.Append(" FROM entregas, produtos ")
        SQL.Append(" WHERE numpedido = '" & Trim(strDescricao) & "' and entregas.cod_pro = produtos.codigo and entregas.data = '" & _DataEnt & "' and entregas.motorista = 'PROGRAMADO'")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

    ''' <summary>
    ''' Lists credits booked on the operation date in _Data for the unit given in strDescricao,
    ''' newest sequence first. The unit value is trimmed and its apostrophes are doubled before it
    ''' is embedded.
    ''' </summary>
    Public Function ListaCredito(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  creditos.sequencia, formapgto.forma, creditos.datacred as credito, creditos.valor, creditos.Documento")
        SQL.Append(" FROM Creditos, formapgto ")
        SQL.Append(" WHERE creditos.dataoper = '" & _Data & "' and creditos.formapgt = formapgto.codigo and creditos.unidade = '" & Trim(strDescricao).Replace("'", "''") & "' order by creditos.sequencia desc")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Returns credits whose credit date is strictly later than the given date, so credits on that
    ''' date itself are left out. Only payment forms linked to the bank code in _Banco are included,
    ''' and rows run in order of credit date.
    ''' </summary>
    Public Function ListaCreditoFut(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  formapgto.forma, creditos.datacred as Data, creditos.valor as Valor, creditos.sequencia")
        SQL.Append(" FROM Creditos, formapgto, bancos")
        SQL.Append(" WHERE creditos.datacred > '" & Trim(strDescricao) & "' and creditos.formapgt = formapgto.codigo and formapgto.banco = bancos.codigo and bancos.codigo = '" & _Banco & "' order by creditos.datacred")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Lists credits whose operation date falls from strDescricao through _Data, both inclusive,
    ''' across every payment form.
    ''' </summary>
    Public Function ListaCredFut(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  creditos.sequencia, formapgto.forma, creditos.datacred as credito, creditos.valor, creditos.Documento")
        SQL.Append(" FROM Creditos, formapgto ")
        SQL.Append(" WHERE creditos.dataoper >= '" & strDescricao & "' and creditos.dataoper <= '" & _Data & "' and creditos.formapgt = formapgto.codigo order by creditos.sequencia desc")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Applies the same date range as ListaCredFut but to one payment form. _FormaPgto is spliced
    ''' without quotes, so it has to hold a numeric code. Because both the credit and the formapgto
    ''' row are fixed to that code, the join needs no separate match between them.
    ''' </summary>
    Public Function ListaCredFutFpgt(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  creditos.sequencia, formapgto.forma, creditos.datacred as credito, creditos.valor, creditos.Documento")
        SQL.Append(" FROM Creditos, formapgto ")
        SQL.Append(" WHERE creditos.dataoper >= '" & strDescricao & "' and creditos.dataoper <= '" & _Data & "' and creditos.formapgt = " & _FormaPgto & "  and FormaPgto.codigo = " & _FormaPgto & " order by creditos.sequencia desc")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

    ''' <summary>
    ''' Totals one unit's cash entries per payment form and per day. The lower bound _Data is
    ''' inclusive and the upper bound _Data2 is exclusive, so ranges that follow one another do not
    ''' count their shared boundary twice.
    ''' </summary>
    Public Function ListaFecUni(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT formapgto.forma, caixa.dataoper as Data, sum(caixa.valor) as Valor")
        SQL.Append(" FROM Caixa, formapgto ")
        SQL.Append(" WHERE caixa.unidade = '" & Trim(strDescricao) & "' and caixa.dataoper >= '" & _Data & "' and caixa.dataoper < '" & _Data2 & "' and caixa.formapgt = formapgto.codigo group by forma, dataoper")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Returns the positive cash entries of one document that have controle 'P'. The opccupom
    ''' column comes along with each payment form.
    ''' </summary>
    Public Function ListaCaixa(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  caixa.sequencia, formapgto.forma, caixa.valor, caixa.usuario, formapgto.opccupom")
        SQL.Append(" FROM caixa, formapgto ")
        SQL.Append(" WHERE caixa.documento = '" & Trim(strDescricao) & "' and caixa.formapgt = formapgto.codigo and caixa.valor > 0 and controle = 'P'")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Lists active cash entries (estatus 'A') from the given date onward, each with the employee
    ''' nickname matched on Funcionario.referencia. This join uses formapgto.codadm, where the other
    ''' methods use formapgto.codigo. The value is net of change: 50 paid with 8 in change shows 42.
    ''' A null HorasLanc is shown as 'Sr'.
    ''' </summary>
    Public Function ListaDetCaixa(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" select caixa.sequencia, Caixa .documento, Caixa.dataoper , (Caixa .valor - caixa.troco) as Valor , Caixa .formapgt , FormaPgto .forma , Caixa .Codigo, Funcionario .apelido, Caixa.Usuario, isnull(HorasLanc,'Sr') as Horas ")
        SQL.Append(" from Caixa, Funcionario, FormaPgto ")
        SQL.Append(" where caixa.dataoper >= '" & Trim(strDescricao) & "' and Caixa.Estatus = 'A' and Caixa.Codigo = Funcionario.referencia and Caixa.formapgt = FormaPgto.codadm order by caixa.sequencia")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Mirrors ListaCaixa for outgoing amounts, keeping the document's entries where valorsaida is
    ''' above zero.
    ''' </summary>
    Public Function ListaCaixaSaida(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  caixa.sequencia, formapgto.forma, caixa.valorsaida, caixa.usuario")
        SQL.Append(" FROM caixa, formapgto ")
        SQL.Append(" WHERE caixa.documento = '" & Trim(strDescricao) & "' and caixa.formapgt = formapgto.codigo and caixa.valorsaida > 0 and controle = 'P'")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Searches cash entries by a description prefix, newest operation date first, and shows each
    ''' entry's valor as Credito and its valorSaida as Debito.
    ''' </summary>
    Public Function ListaLancCaixa(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  caixa.sequencia as Seq, caixa.dataoper as Data, caixa.descricao, caixa.documento as Doc, formapgto.forma, caixa.valor as Credito, caixa.valorSaida as Debito, caixa.tiplan as Tipo, caixa.lanc as Lancamento, caixa.usuario as Usuario")
        SQL.Append(" FROM caixa, formapgto ")
        SQL.Append(" WHERE caixa.descricao like '" & Trim(strDescricao).Replace("'", "''") & "%' and caixa.formapgt = formapgto.codigo order by caixa.dataoper desc")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Lists delivery rows for one date with the supplier of the purchase order. _Motorista, _Ordem
    ''' and _estatus all filter by equality, so every one of them must be set before the call or no
    ''' rows will match.
    ''' </summary>
    Public Function LEntrega(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  Entregas.numpedido as Pedido, Entregas.Data as Data, entregas.produto, Entregas.Descricao, Entregas.Cor, Entregas.Qtd, entregas.obs as Observacao, entregas.ordem, entregas.sequencia, entregas.estatus, entregas.seqped, fornecedor.nomefantasia as Fornec")
        SQL.Append(" FROM Entregas, Compra, Fornecedor ")
        SQL.Append(" WHERE entregas.data = '" & Trim(strDescricao) & "'  and entregas.motorista = '" & _Motorista & "' and entregas.ordem = '" & _Ordem & "' and entregas.numpedido = compra.numpedido and entregas.estatus = '" & _estatus & "' and compra.cod_for = fornecedor.cod_aux")

        Dim Bd As New ClConBanco

        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Totals, per employee, the entries of type 'C' described as 'VENDAS' paid from the given date
    ''' through _Data, for the company in _Empresa.
    ''' </summary>
    Public Function ListaVendaFun(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" select contasfun.codigo, funcionario.nome, sum(contasfun.valorpgto) as Valor")
        SQL.Append(" from contasfun, funcionario ")
        SQL.Append(" where contasfun.datapgto >= '" & Trim(strDescricao) & "' and contasfun.datapgto <= '" & Trim(_Data) & "' and contasfun.codigo = funcionario.cod_fun and contasfun.empresa = '" & Trim(_Empresa) & "' and contasfun.tipo = 'C' and contasfun.descricao = 'VENDAS' group by codigo, nome")

        Dim Bd As New ClConBanco


        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Totals each employee's entries per description in the same date and company range. Entries
    ''' described as 13th-salary items or as sales are excluded, and rows are sorted by employee
    ''' name.
    ''' </summary>
    Public Function LtValeFun(ByRef strDescricao As String) As DataSet

        Dim sql As New StringBuilder
        sql.Append(" SELECT  funcionario.nome, contasfun.Descricao, sum(ValorPgto) as Total")
        sql.Append(" FROM ContasFun,funcionario ")
        sql.Append(" WHERE Codigo = funcionario.cod_fun and datapgto >= '" & Trim(strDescricao) & "' and datapgto <= '" & Trim(_Data) & "' and descricao <> 'INSS S/13o Sal' and descricao <> '1a Parcela 13o Sal' and descricao <> '13o Salário' and descricao <> '1a Parcela Paga'  and descricao <> 'Vendas' and contasfun.empresa  = '" & Trim(_Empresa) & "' group by funcionario.nome, contasfun.descricao order by funcionario.nome")

        Dim bd As New ClConBanco
        Return bd.RetornaDataSet(sql.ToString)

    End Function


    ''' <summary>
    ''' Lists expenses tied to an employee (codigo above zero) for the store in _Empresa and the
    ''' date range. ListaDespLoja takes the rows with codigo 0, so between them the two split that
    ''' range, and rows with a negative codigo appear in neither.
    ''' </summary>
    Public Function ListaValeFun(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" select Funcionario.Nome, despesas.saida as Valor, despesas.usuario")
        SQL.Append(" from despesas, Funcionario")
        SQL.Append(" where despesas.data >= '" & Trim(strDescricao) & "' and despesas.data <= '" & Trim(_Data) & "' and despesas.loja = '" & Trim(_Empresa) & "' and despesas.codigo = Funcionario.Cod_Fun and despesas.codigo > 0")

        Dim Bd As New ClConBanco
        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

    ''' <summary>
    ''' Lists the store's own expenses, meaning those with codigo 0, showing both the outgoing and
    ''' incoming amounts.
    ''' </summary>
    Public Function ListaDespLoja(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" select descricao, Saida, Entrada, usuario, Sequencia as Seq")
        SQL.Append(" from despesas")
        SQL.Append(" where data >= '" & Trim(strDescricao) & "' and data <= '" & Trim(_Data) & "' and loja = '" & Trim(_Empresa) & "' and despesas.codigo = 0")

        Dim Bd As New ClConBanco
        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Lists every employee entry paid on exactly the given date. No company filter is applied.
    ''' </summary>
    Public Function LVendaFunGer(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" select contasfun.sequencia as seq, contasfun.codigo, funcionario.nome, contasfun.valorpgto as Valor, contasfun.documento as Doc, contasfun.descricao")
        SQL.Append(" from contasfun, funcionario ")
        SQL.Append(" where contasfun.datapgto = '" & Trim(strDescricao) & "' and contasfun.codigo = funcionario.cod_fun ")

        Dim Bd As New ClConBanco
        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

    ''' <summary>
    ''' Because sequencia is among the grouped columns, rows are summed only when they share a
    ''' sequencia and all the other grouped columns, so the output stays at roughly one line per
    ''' cash entry for the unit in _Empresa. A null HorasLanc appears as 'Sr', and Imp is returned
    ''' as column I.
    ''' </summary>
    Public Function ListaFCaixa(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" select caixa.sequencia as seq, caixa.formapgt as Cod, formapgto.forma,  sum(caixa.valor) as Valor, caixa.usuario, Caixa.Documento as Doc, isnull(caixa.HorasLanc,'Sr') as Horas, Caixa.Imp as I")
        SQL.Append(" from caixa, formapgto ")
        SQL.Append(" where caixa.dataoper >= '" & Trim(strDescricao) & "' and caixa.dataoper <= '" & Trim(_Data) & "' and caixa.formapgt = formapgto.codigo and caixa.unidade = '" & Trim(_Empresa) & "' group by  caixa.sequencia, caixa.formapgt, formapgto.forma, caixa.usuario, caixa.documento, caixa.HorasLanc, caixa.imp")

        Dim Bd As New ClConBanco


        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Totals the unit's cash per payment form, leaving out forms whose disporc is 'N'. A null
    ''' disporc is also left out, because a SQL comparison with null is not true.
    ''' </summary>
    Public Function ListaFCaixa2(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" select caixa.formapgt as Cod, formapgto.forma,  sum(caixa.valor) as Valor")
        SQL.Append(" from caixa, formapgto ")
        SQL.Append(" where caixa.dataoper >= '" & Trim(strDescricao) & "' and caixa.dataoper <= '" & Trim(_Data) & "' and caixa.formapgt = formapgto.codigo and caixa.unidade = '" & Trim(_Empresa) & "' and formapgto.disporc <> 'N' group by   caixa.formapgt, formapgto.forma")

        Dim Bd As New ClConBanco


        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Works like ListaFCaixa2 but across every unit. It groups by date, form, unit and document,
    ''' and shows the store name from filiais.
    ''' </summary>
    Public Function ListaFCaixa3(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" select caixa.dataoper as Data, caixa.formapgt as Cod, formapgto.forma,  sum(caixa.valor) as Valor, filiais.nomefantasia as Filial, caixa.unidade as Und, caixa.documento as Doc")
        SQL.Append(" from caixa, formapgto,filiais ")
        SQL.Append(" where caixa.dataoper >= '" & Trim(strDescricao) & "' and caixa.dataoper <= '" & Trim(_Data) & "' and caixa.formapgt = formapgto.codigo and formapgto.disporc <> 'N' and caixa.unidade = filiais.cod_fil group by   caixa.dataoper, caixa.formapgt, formapgto.forma, filiais.nomefantasia, caixa.unidade, caixa.documento")

        Dim Bd As New ClConBanco


        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

    ''' <summary>
    ''' Totals one unit's cash per payment form description. It also returns the somafec flag as
    ''' column T, which a caller can use to decide which rows count toward the close.
    ''' </summary>
    Public Function ListaFCxRes(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" select formapgto.descricao,  sum(caixa.valor) as Valor, formapgto.somafec as T")
        SQL.Append(" from caixa, formapgto ")
        SQL.Append(" where caixa.dataoper >= '" & Trim(strDescricao) & "' and caixa.dataoper <= '" & Trim(_Data) & "' and caixa.formapgt = formapgto.codigo and caixa.unidade = '" & Trim(_Empresa) & "' group by  formapgto.descricao, formapgto.somafec")

        Dim Bd As New ClConBanco


        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

    ''' <summary>
    ''' Returns the same summary as ListaFCxRes, but net of change and over every unit, since no
    ''' unit filter is applied. The parameter is taken by value.
    ''' </summary>
    Public Function ListaFCxResFra(ByVal strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" select formapgto.descricao,  sum(caixa.valor - caixa.troco) as Valor, formapgto.somafec as T")
        SQL.Append(" from caixa, formapgto ")
        SQL.Append(" where caixa.dataoper >= '" & Trim(strDescricao) & "' and caixa.dataoper <= '" & Trim(_Data) & "' and caixa.formapgt = formapgto.codigo group by  formapgto.descricao, formapgto.somafec")

        Dim Bd As New ClConBanco


        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Sums cash per form description across stores whose pro_fra is not 'F'. ISNULL turns a null
    ''' pro_fra into an empty string, so those stores are kept instead of being dropped by the
    ''' comparison.
    ''' </summary>
    Public Function ListaFCxGlo(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" select formapgto.descricao,  sum(caixa.valor) as Valor, formapgto.somafec as T")
        SQL.Append(" from Filiais, caixa, formapgto ")
        SQL.Append(" where caixa.dataoper >= '" & Trim(strDescricao) & "' and caixa.dataoper <= '" & Trim(_Data) & "' and caixa.formapgt = formapgto.codigo and Caixa.unidade = Filiais.cod_fil and isnull(Filiais.pro_fra,'') <> 'F' group by  formapgto.descricao, formapgto.somafec")

        Dim Bd As New ClConBanco


        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Totals each store's cash for the date range using only payment forms with somafec 'S'.
    ''' Stores marked pro_fra 'F' are excluded, and the list runs from the smallest total to the
    ''' largest.
    ''' </summary>
    Public Function ListaTotLoja(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" select Filiais.nomefantasia as Loja, SUM(caixa.valor) as valor")
        SQL.Append(" from Filiais , Caixa, formapgto ")
        SQL.Append(" where caixa.dataoper >= '" & Trim(strDescricao) & "' and caixa.dataoper <= '" & Trim(_Data) & "' and Caixa .unidade = Filiais.cod_fil and isnull(Filiais.pro_fra,'') <> 'F' and caixa.formapgt = formapgto.codigo and formapgto.somafec = 'S' group by Filiais .nomefantasia order by valor")

        Dim Bd As New ClConBanco


        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

    ''' <summary>
    ''' Returns the same store totals as ListaTotLoja, but with no pro_fra exclusion. It adds a
    ''' constant Previsao column of 0.00, which gives the DataSet a numeric column in that position.
    ''' </summary>
    Public Function EstaTotLoja(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" select Filiais.nomefantasia as Loja, SUM(caixa.valor) as valor, 0.00 as Previsao")
        SQL.Append(" from Filiais , Caixa, formapgto ")
        SQL.Append(" where caixa.dataoper >= '" & Trim(strDescricao) & "' and caixa.dataoper <= '" & Trim(_Data) & "' and Caixa .unidade = Filiais .cod_fil and caixa.formapgt = formapgto.codigo and formapgto.somafec = 'S' group by Filiais .nomefantasia order by valor")

        Dim Bd As New ClConBanco


        Return Bd.RetornaDataSet(SQL.ToString)

    End Function
    ''' <summary>
    ''' Totals outgoing amounts per day and per payment form for forms with tipoforma 'C', newest
    ''' day first.
    ''' </summary>
    Public Function ListaCCaixa(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  caixa.dataoper as Data, formapgto.forma, sum(caixa.valorsaida) as Debitos, tipoforma as Tipo")
        SQL.Append(" from caixa, formapgto ")
        SQL.Append(" WHERE caixa.dataoper >= '" & Trim(strDescricao) & "' and caixa.dataoper <= '" & _Data & "' and caixa.formapgt = formapgto.codigo and tipoforma = 'C' group by dataoper,forma,tipoforma order by caixa.dataoper desc")

        Dim Bd As New ClConBanco


        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

    ''' <summary>
    ''' Totals credits for forms with tipoforma 'V'. Since sequencia and usuario are grouped, each
    ''' row stays close to a single entry, and rows are ordered by sequence, highest first.
    ''' </summary>
    Public Function ListaVCaixa(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT caixa.sequencia as seq, caixa.dataoper as Data, formapgto.forma, sum(caixa.valor) as Credito, tipoforma as Tipo, caixa.usuario")
        SQL.Append(" from caixa, formapgto ")
        SQL.Append(" WHERE caixa.dataoper >= '" & Trim(strDescricao) & "' and caixa.dataoper <= '" & _Data & "' and caixa.formapgt = formapgto.codigo and tipoforma = 'V'  group by sequencia,dataoper,forma,tipoforma, usuario order by caixa.sequencia desc")

        Dim Bd As New ClConBanco


        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

    ''' <summary>
    ''' Gives the per-form debit totals of ListaCCaixa summed over the whole range rather than per
    ''' day. Grouping by tipoforma adds no split, because the filter already fixes it to 'C'.
    ''' </summary>
    Public Function ListaSCCaixa(ByRef strDescricao As String) As DataSet

        Dim SQL As New StringBuilder
        SQL.Append(" SELECT  formapgto.forma, sum(caixa.valorsaida) as Debitos")
        SQL.Append(" from caixa, formapgto ")
        SQL.Append(" WHERE caixa.dataoper >= '" & Trim(strDescricao) & "' and caixa.dataoper <= '" & _Data & "' and caixa.formapgt = formapgto.codigo and tipoforma = 'C' group by forma,tipoforma order by formapgto.forma desc")

        Dim Bd As New ClConBanco


        Return Bd.RetornaDataSet(SQL.ToString)

    End Function

End Class
