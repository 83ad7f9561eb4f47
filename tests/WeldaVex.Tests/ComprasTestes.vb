Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports WeldaVex

''' <summary>
''' Purchases and franchise jobs: purchase orders (Compra, AltProd), the orders report
''' (Pedidos), franchise orders (PedFranquias, ModGerPedido), the franchise closing (FechaFranq,
''' FechaFranqEst) and the sales projection (MapProjVendas), run from Principal's menu.
''' </summary>
<Collection("Programa")>
Public Class ComprasTestes
    Implements IDisposable


    ''' <summary>
    ''' xUnit builds a new instance of this class for each test and calls Dispose when it ends, so
    ''' Abertos holds only the dialogs of the test just run.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' the dialogs closed by the steps, owned by the form that opened them: disposed here, the
        ' last opened first, so no finalizer disposes them after their owner
        For Each f In Abertos.AsEnumerable.Reverse
            f.Dispose()
        Next
        ' Ends the session entered by the test's Sessao.Entrar call, once the dialogs it opened
        ' are disposed.
        Sessao.Sair()
    End Sub

    ''' <summary>
    ''' Each step passed to Ao runs inside a dialog the menu click opens, and it only copies values
    ''' into locals. The asserts run after the click returns, because an assert failing inside a
    ''' step would be caught by Ao and kept in Falha rather than fail the test there.
    ''' </summary>
    <Fact>
    Public Sub PedidoDeCompraECriadoFechadoPagoEImpresso()
        ' The returned form carries the menu items that open every dialog used below.
        Dim p = Sessao.Entrar()
        ' Makes sure the colour, grades, families, payment form and this supplier exist before the
        ' dialog loads its lists.
        Cadastros("FORNEC COMPRA")
        ' three orders to be delivered in 45 days
        Sql("insert into entregas (numpedido, data, estatus, qtd) values (99001, @d, ' ', 1), (99002, @d, ' ', 1), (99003, @d, ' ', 1)", "@d", Date.Today.AddDays(45))
        ' A snapshot of the PDFs before printing, so a new one can be told apart by the count.
        Dim antes = Sessao.PDFs()
        ' These locals are filled by the step lambda and read by the asserts after the menu click.
        Dim pedido = "", itens = 0, total = "", aEntregar = "", tamAbertura = "", tamEscolhido = ""
        ' Registered before the menu click, so the step runs as soon as the Compra dialog opens.
        Ao("Compra", Sub(f)
                         Dim c = DirectCast(f, Compra)
                         ' Joins the four size labels with spaces. With grade G1 (P, M, G and an
                         ' empty fourth size) this gives "P M G " with a trailing space, which is
                         ' what the test asserts.
                         Dim tamanhos = Function() String.Join(" ", c.lblTam01.Text, c.lblTam02.Text, c.lblTam03.Text, c.lblTam04.Text)
                         ' the first group's sizes on opening, the other group's once it is chosen
                         tamAbertura = tamanhos()
                         ' FindIndex gives the position of the family-10 entry, whose grade is G1.
                         ' On opening, the labels show G2's sizes 36 38 40 42.
                         c.cmbGrupo.SelectedIndex = c.cmbGrupo.Items.Cast(Of String).ToList.FindIndex(Function(x) x.StartsWith("CAMISAS "))
                         tamEscolhido = tamanhos()
                         ' Enter in the empty order box fills it with an order number, and every
                         ' later query uses that number.
                         Tecla(c.txtPedido)
                         pedido = c.txtPedido.Text
                         ' that day picked shows its orders to deliver; the delivery back to today
                         c.dtpDatEntrega.Value = Date.Today.AddDays(45)
                         aEntregar = c.lblPedEntre.Text
                         c.dtpDatEntrega.Value = Date.Today
                         ' Picking the supplier before the item gives the order its supplier.
                         EscolheFornecedor(c, "FORNEC COMPRA")
                         ' 10 units at 12,50 make 125,00, the total asserted and the amount paid
                         ' below.
                         NovoItem(c, "REFCPR1", "10", "12,50")
                         itens = c.dgvItens.RowCount
                         total = c.lblTotalNota.Text
                         ' The order is closed before payment. That is why compra.disponivel is
                         ' expected to be "D" and the deliveries to be scheduled as 'Programado'.
                         c.btnFechar.PerformClick()
                         ' The match needs the two spaces before DINHEIRO as they appear in the
                         ' combo's item text.
                         c.cmbForma.SelectedIndex = c.cmbForma.Items.Cast(Of String).ToList.FindIndex(Function(x) x.EndsWith("  DINHEIRO"))
                         c.txtValPago.Text = "125,00"
                         ' Setting Text in code does not move focus, so Validating never fires on
                         ' its own. The protected OnValidating is invoked by reflection so the
                         ' payment is recorded.
                         GetType(Control).GetMethod("OnValidating", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c.txtValPago, {New System.ComponentModel.CancelEventArgs})
                         Sessao.ConfirmaPagina()
                         c.btnImpPEnt.PerformClick()
                     End Sub)
        ' The click returns only after the step has run and Ao has closed the dialog, so the
        ' locals are filled by the time the asserts read them.
        p.PedidoDeComprasToolStripMenuItem.PerformClick()
        ' Checked first so an exception inside the step is reported with its stack trace, not as a
        ' mismatch on an empty local.
        Assert.True(Falha Is Nothing, Falha)
        Assert.Equal("36 38 40 42", tamAbertura)
        Assert.Equal("P M G ", tamEscolhido)
        Assert.Equal("3", aEntregar)
        Assert.Equal(1, itens)
        Assert.Equal("125,00", total)
        ' Each check reads the tables the dialog wrote: the closed flag, the 10 units scheduled
        ' for delivery, and the 125 posted to payables under "CPR:" plus the order number.
        Assert.Equal("D", Sql("select disponivel from compra where numpedido = @p", "@p", pedido))
        Assert.Equal(10, CInt(Sql("select sum(qtd) from entregas where numpedido = @p and motorista = 'Programado'", "@p", pedido)))
        Assert.Equal(125D, CDec(Sql("select sum(valor) from ContasP where documento = @d", "@d", "CPR:" & pedido)))
        ' The printed PDF may appear after the click returns. Esperar returns quietly on timeout,
        ' so the count is asserted again on the next line.
        Esperar(Function() Sessao.PDFs().Count > antes.Count)
        Assert.True(Sessao.PDFs().Count > antes.Count, "order not printed")
        ' reopened by its number in a new window, with its dates and its item; its payments
        ' cancelled and its item deleted there
        Dim entrega = "", emissao As Date, reaberto = 0, cancelado = "", longo = ""
        ' A second registration for a new Compra window, opened by the second menu click after the
        ' first dialog is closed.
        Ao("Compra", Sub(f)
                         Dim c = DirectCast(f, Compra)
                         ' Typing the existing number and pressing Enter loads that order instead
                         ' of creating a new one.
                         c.txtPedido.Text = pedido
                         Tecla(c.txtPedido)
                         entrega = c.dtpDatEntrega.Text
                         ' Only the date part is kept, to compare with compra.data read back from
                         ' the database.
                         emissao = c.DtpData.Value.Date
                         reaberto = c.dgvItens.RowCount
                         ' the item copied at no cost up to 32 lines prints on two pages, the footer on the last
                         For i = 1 To 5
                             Sql("insert into det_compra (cod_pro, cor, descontop, descontov, dis01, dis02, dis03, dis04, dis05, dis06, dis07, dis08, dis09, dis10, entrega, estatus, familia, numPedido, observacao, produto, qtd, qtdent, qtdloc, valor) " &
                                 "select cod_pro, cor, descontop, descontov, dis01, dis02, dis03, dis04, dis05, dis06, dis07, dis08, dis09, dis10, entrega, estatus, familia, numPedido, observacao, produto, qtd, qtdent, qtdloc, 0 from det_compra where numpedido = @p", "@p", pedido)
                         Next
                         ' Reloading the order makes the grid, and the print, include all 32 rows.
                         Tecla(c.txtPedido)
                         Dim antesLongo = Sessao.PDFs()
                         Sessao.ConfirmaPagina()
                         c.btnImpPEnt.PerformClick()
                         ' The text printed since the snapshot is kept so it can be split into
                         ' pages after the step.
                         longo = Sessao.Impresso(antesLongo)
                         ' Keeps only the row with the lowest sequencia, the original item, so the
                         ' order is back to one line before it is paid off and deleted.
                         Sql("delete from det_compra where numpedido = @p and sequencia > (select min(sequencia) from det_compra where numpedido = @p)", "@p", pedido)
                         Tecla(c.txtPedido)
                         ' Two answers are queued before the click, a Yes and then an OK, for the
                         ' message boxes that cancelling the payments raises.
                         Sessao.Responder(DialogResult.Yes) : Sessao.Responder(DialogResult.OK)
                         c.btnPgto.PerformClick()
                         ' Read inside the step because the delete that follows removes the order.
                         cancelado = Sql("select estatus from compra where numpedido = @p", "@p", pedido)
                         Sessao.Responder(DialogResult.Yes) : Sessao.Responder(DialogResult.OK)
                         c.btnExcluir.PerformClick()
                     End Sub)
        p.PedidoDeComprasToolStripMenuItem.PerformClick()
        Assert.True(Falha Is Nothing, Falha)
        ' The first run set the delivery date back to today before saving, so the reopened order
        ' shows today.
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), entrega)
        Assert.Equal(CDate(Sql("select data from compra where numpedido = @p", "@p", pedido)), emissao)
        Assert.Equal(1, reaberto)
        ' ChrW(12) is the form feed between printed pages. Blank pieces left around the separators
        ' are dropped before counting.
        Dim paginas = longo.Split(ChrW(12)).Where(Function(pg) pg.Trim <> "").ToList
        Assert.Equal(2, paginas.Count)
        Assert.Contains("Exemplo Sistemas", paginas.Last)
        Assert.Equal("O", cancelado)
        ' Cancelling the payments removes the payables rows, and deleting the order removes its
        ' item lines.
        Assert.Equal(0, CInt(Sql("select count(*) from ContasP where documento = @d", "@d", "CPR:" & pedido)))
        Assert.Equal(0, CInt(Sql("select count(*) from det_compra where numpedido = @p", "@p", pedido)))
    End Sub

    ''' <summary>
    ''' The AltProd step is registered before the click on the item row that opens AltProd, and it
    ''' changes quantity and cost from 4 and 10,00 to 6 and 11,50.
    ''' </summary>
    <Fact>
    Public Sub ItemDoPedidoAlteradoNoAltProd()
        Dim p = Sessao.Entrar()
        Cadastros("FORNEC ALTPROD")
        Dim pedido = "", qtd = ""
        Ao("Compra", Sub(f)
                         Dim c = DirectCast(f, Compra)
                         Tecla(c.txtPedido)
                         pedido = c.txtPedido.Text
                         EscolheFornecedor(c, "FORNEC ALTPROD")
                         NovoItem(c, "REFALT1", "4", "10,00")
                         Ao("AltProd", Sub(a)
                                           Dim ap = DirectCast(a, AltProd)
                                           ap.txtCorQtd.Text = "6"
                                           ap.txtCorValor.Text = "11,50"
                                           ap.btnConfirmar.PerformClick()
                                       End Sub)
                         ' The first cell of the only row is made current so the click acts on
                         ' that item.
                         c.dgvItens.CurrentCell = c.dgvItens.Rows(0).Cells(0)
                         Sessao.Clicar(c.dgvItens, True)
                         ' Column 4 of the grid shows the quantity after AltProd closes. The
                         ' database checks below confirm it was saved, with 11,50 stored as 11.5.
                         qtd = CStr(c.dgvItens.Rows(0).Cells(4).Value)
                     End Sub)
        p.PedidoDeComprasToolStripMenuItem.PerformClick()
        Assert.True(Falha Is Nothing, Falha)
        Assert.Equal("6", qtd)
        Assert.Equal(6, CInt(Sql("select qtd from det_compra where numpedido = @p", "@p", pedido)))
        Assert.Equal(11.5D, CDec(Sql("select valor from det_compra where numpedido = @p", "@p", pedido)))
    End Sub

    ''' <summary>
    ''' Stock 5 in store 1, 20 units sold this month, and 10 units sold a year ago that must not
    ''' count.
    ''' </summary>
    <Fact>
    Public Sub ProjecaoDeVendasCalculaOQueFaltaComprar()
        Dim p = Sessao.Entrar()
        Cadastros("FORNEC PROJ")
        Sql("insert into Produtos (codbarras, descricao, grupo, cor, estatus) values ('77100001', 'BLUSA PROJECAO', 10, '01', 'A')")
        ' Only qtd01 holds stock, so the product's stock in store 1 is 5.
        Sql("insert into ProdLoja (barras, cor, Loja, qtd01, qtd02, qtd03, qtd04, qtd05, qtd06, qtd07, qtd08, qtd09, qtd10) values ('77100001', '01', 1, 5, 0, 0, 0, 0, 0, 0, 0, 0, 0)")
        ' The sale's barcode is the product's codbarras followed by its colour "01".
        Sql("insert into cadvenda (codbarras, data, loja, qtd, venda) values ('7710000101', @d, 1, 20, 30)", "@d", Date.Today)
        ' the same month of last year stays out of this year's forecast
        Sql("insert into cadvenda (codbarras, data, loja, qtd, venda) values ('7710000101', @d, 1, 10, 30)", "@d", Date.Today.AddYears(-1))
        Dim linha As Object() = Nothing
        Ao("MapProjVendas", Sub(f)
                                Dim m = DirectCast(f, MapProjVendas)
                                ' The "1 " entry matches store 1, where both the stock and the
                                ' sales were recorded.
                                m.cmbEmpresa.SelectedIndex = m.cmbEmpresa.Items.Cast(Of String).ToList.FindIndex(Function(s) s.StartsWith("1 "))
                                ' A growth of 10% and a stock margin of 50%. These give the 22 and
                                ' 30 worked out in the assert comment.
                                m.txtCresc.Text = "10"
                                m.txtMEstoque.Text = "50"
                                m.btnGerar.PerformClick()
                                ' The row is found by its Barras value, and its cell values are
                                ' copied into an array so they can still be read after the dialog
                                ' is closed.
                                linha = m.dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Barras").Value) = "77100001").Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToArray
                            End Sub)
        p.MapaDeProjeçãoDeVendasToolStripMenuItem.PerformClick()
        Assert.True(Falha Is Nothing, Falha)
        ' sold 20 this month: ideal stock 20 + 50% = 30, forecast 20 + 10% = 22; stock 5 is below the forecast, so the whole ideal stock is to buy
        Assert.Equal(20D, CDec(linha(3)))
        ' Columns 3 to 7 are, in order: sold, ideal stock, stock, forecast and quantity to buy.
        Assert.Equal(30D, CDec(linha(4)))
        Assert.Equal(5D, CDec(linha(5)))
        Assert.Equal(22D, CDec(linha(6)))
        Assert.Equal(30D, CDec(linha(7)))
    End Sub

    <Fact>
    Public Sub RelatorioDePedidosDaFranquiaNoPeriodo()
        Dim p = Sessao.Entrar()
        ' The supplier code returned is given to both orders, so only the franchise filter tells
        ' them apart.
        Dim fornecedor = Cadastros("FORNEC RELATORIO")
        Sql("insert into cadfranquias (cnpj, estatus, Nome, roildis, Mark, endereco) values ('55666777000188', 'A', 'FRANQUIA RELATORIO', 5, 2, '')")
        Sql("insert into Produtos (codbarras, descricao, grupo, cor, estatus) values ('00008801', 'CALCA RELATORIO', 10, '01', 'A')")
        ' Order 8801 is written through the program's own ClnProduto.GravCopiaPedido, for the
        ' franchise inserted above.
        With New ClnProduto
            .NumPedido = "8801" : .Data = Format(Date.Today, "dd/MM/yyyy") : .Filial = "55666777000188" : .Nome = "FRANQUIA RELATORIO"
            .CodigoBar = "00008801" : .Codigo = "1" : .Descricao = "CALCA RELATORIO" : .Qtd = "4" : .Custo = "20" : .Comissao = "1" : .Fornecedor = fornecedor
            .estatus = "A" : .Usuario = "admin" : .Observacao = "" : .referencia = "REF8801"
            .GravCopiaPedido()
        End With
        ' another franchise's order of the same day, left out once the franchise is picked
        Sql("insert into PedidoFranquia (pedido, Data, CNPJFra, Empresa, Produto, Qtd, Ent, valor, Comissao, custo, Fornecedor, Estatus) values (8802, @d, '00222333000144', 'OUTRA FRANQUIA', '00008801', 2, 0, 20, 1, 19, @f, 'A')", "@d", Date.Today, "@f", fornecedor)
        ' Holds the Pedido column of every row shown once the filters are set.
        Dim pedidos As New List(Of String)
        Ao("Pedidos", Sub(f)
                          Dim r = DirectCast(f, Pedidos)
                          ' A start date of yesterday keeps both of today's orders inside the
                          ' period, so only the franchise filter can leave 8802 out.
                          r.dtpDatIni.Value = Date.Today.AddDays(-1)
                          r.cmbFranquia.SelectedIndex = r.cmbFranquia.Items.Cast(Of String).ToList.FindIndex(Function(s) s.StartsWith("55666777000188"))
                          pedidos.AddRange(r.dgv.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells("Pedido").Value)))
                      End Sub)
        p.RelatorioDePedidosToolStripMenuItem.PerformClick()
        Assert.True(Falha Is Nothing, Falha)
        ' Only 8801 remains, the order of the CNPJ picked.
        Assert.Equal({"8801"}, pedidos.ToArray)
    End Sub

    <Fact>
    Public Sub FechamentoDaFranquiaComRoyaltiesEProdutosDaFamilia()
        Dim p = Sessao.Entrar()
        ' FechaFranq holds takings of 1000 forty days ago and 500 forty days ahead. The
        ' franchise's royalty rate is 5 and its marketing rate is 2.
        Cadastros("FORNEC FECHA")
        Sql("insert into cadfranquias (cnpj, estatus, Nome, roildis, Mark, endereco) values ('66777888000199', 'A', 'FRANQUIA FECHAMENTO', 5, 2, '')")
        Sql("insert into FechaFranq (cnpj, data, opccupom, valor) values ('66777888000199', @i, '01', 1000), ('66777888000199', @f, '03', 500)", "@i", Date.Today.AddDays(-40), "@f", Date.Today.AddDays(40))
        Sql("insert into Produtos (codbarras, descricao, grupo, cor, estatus) values ('77200001', 'SAIA FECHAMENTO', 10, '01', 'A')")
        ' One stock line for group 10: 3 received and 7 sold. It appears as "7,00 3" in the
        ' family's product list.
        Sql("insert into FechaFranqEst (Barras, cnpj, data, Grupo, Recebimento, Venda) values ('77200001', '66777888000199', @d, 10, 3, 7)", "@d", Date.Today)
        ' periodo gets the Valor column after each date change, so the filter's effect can be
        ' checked step by step.
        Dim valor = 0D, royalties = 0D, marketing = 0D, dias = 0, familia = "", produtos As New List(Of String), boleto = "", periodo As New List(Of Decimal)
        Ao("FechaFranq", Sub(f)
                             Dim ff = DirectCast(f, FechaFranq)
                             ' the takings 40 days ago counted from the start date picked, those in 40 days from the end date
                             Dim ValorNoPeriodo = Function() CDec(ff.dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "66777888000199").Cells("Valor").Value)
                             ' Moving the start back takes in the 1000. Moving the end forward
                             ' then adds the 500, for 1500.
                             ff.dtpInicio.Value = Date.Today.AddDays(-40) : periodo.Add(ValorNoPeriodo())
                             ff.dtpFinal.Value = Date.Today.AddDays(40) : periodo.Add(ValorNoPeriodo())
                             ff.btnAtualizar.PerformClick()
                             Dim linha = ff.dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "66777888000199")
                             ' With 1500 in the period, royalties are 5% = 75 and marketing is 2%
                             ' = 30, read from the row after Atualizar.
                             valor = linha.Cells("Valor").Value : royalties = linha.Cells("Royalties").Value : marketing = linha.Cells("Marketing").Value
                             ff.dgv.CurrentCell = linha.Cells(0)
                             ' Clicking the franchise row fills dgvfra with its days, two here,
                             ' and dgvfraEstoque with its families.
                             Sessao.Clicar(ff.dgv)
                             dias = ff.dgvfra.RowCount
                             ' Group 10 is shown by its family name, CAMISAS.
                             familia = CStr(ff.dgvfraEstoque.Rows(0).Cells("Grupo").Value)
                             ff.dgvfraEstoque.CurrentCell = ff.dgvfraEstoque.Rows(0).Cells(0)
                             ' FechaFranqEst is not cast, so its grid is found by name with a
                             ' search that also covers child controls.
                             Ao("FechaFranqEst", Sub(e)
                                                     produtos.AddRange(CType(e.Controls.Find("dgv", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value & " " & r.Cells(2).Value & " " & r.Cells(3).Value)))
                                                 End Sub)
                             Sessao.Clicar(ff.dgvfraEstoque, True)
                             ' Sessao.Boleto returns the slip's text, checked below against its
                             ' titles.
                             boleto = Sessao.Boleto(ff.btnGerarBoleto)
                         End Sub)
        p.FechamentoFranquiasToolStripMenuItem.PerformClick()
        Assert.True(Falha Is Nothing, Falha)
        Assert.Equal({1000D, 1500D}, periodo.ToArray)
        Assert.Equal(1500D, valor)
        Assert.Equal(75D, royalties)
        Assert.Equal(30D, marketing)
        Assert.Equal(2, dias)
        Assert.Equal("CAMISAS", familia)
        Assert.Equal({"77200001 7,00 3"}, produtos.ToArray)
        ' the slip printed from the titles of titulos.ini
        Assert.Matches("Sacado .+Vencimento .+Valor ", boleto.Replace(vbLf, " "))
    End Sub

    <Fact>
    Public Sub NovoPedidoDeFranquiaCriadoNoModGerPedido()
        Dim p = Sessao.Entrar()
        ' Franquia registers the franchise with its razao as the name plus " LTDA", together with
        ' a supplier product. It returns the supplier code.
        Dim fornecedor = Franquia("77888999000111", "FRANQUIA NOVO PEDIDO", "FORNEC NOVO PEDIDO")
        ' Creating an order is expected to raise Empresa.NumPedCompra by one and to use the new
        ' value as the order number.
        Dim numero = CInt(Sql("select NumPedCompra from Empresa")) + 1
        Ao("PedFranquias", Sub(f)
                               ' ModGerPedido is registered inside the PedFranquias step, before
                               ' btnCriarPedido opens it.
                               Ao("ModGerPedido", Sub(m)
                                                      Dim mg = DirectCast(m, ModGerPedido)
                                                      mg.mskCNPJ.Text = "77888999000111"
                                                      mg.btnPesquisar.PerformClick()
                                                      ' Supplier items start with the code followed by a
                                                      ' space. The trailing space keeps, for example, code
                                                      ' 1 from matching 12.
                                                      mg.cmbFornecedor.SelectedIndex = mg.cmbFornecedor.Items.Cast(Of String).ToList.FindIndex(Function(s) s.StartsWith(fornecedor & " "))
                                                      mg.btnCriar.PerformClick()
                                                  End Sub)
                               DirectCast(f, PedFranquias).btnCriarPedido.PerformClick()
                           End Sub)
        p.PedidoDeCompraDeFranquiasToolStripMenuItem.PerformClick()
        Assert.True(Falha Is Nothing, Falha)
        ' The confirmation text shows that the create path reached its question, answered by the
        ' session.
        Assert.Contains("Deseja Realmente Criar um novo Pedido?", Sessao.Mensagens)
        Assert.Equal(numero, CInt(Sql("select NumPedCompra from Empresa")))
        ' The order stores the franchise's razao, not its Nome, as Empresa.
        Assert.Equal("FRANQUIA NOVO PEDIDO LTDA", Sql("select Empresa from PedidoFranquia where pedido = @p and CNPJFra = '77888999000111'", "@p", numero))
        Assert.Equal(fornecedor, CInt(Sql("select Fornecedor from PedidoFranquia where pedido = @p", "@p", numero)))
    End Sub

    <Fact>
    Public Sub PedidoDeFranquiaRecusadoParaCNPJSemCadastro()
        Dim p = Sessao.Entrar()
        ' The CNPJ is registered, so only the changed CNPJ can explain a refusal.
        Franquia("99000111000133", "FRANQUIA RECUSA", "FORNEC RECUSA")
        ' The counter must not move when the order is refused.
        Dim antes = CInt(Sql("select NumPedCompra from Empresa"))
        Ao("PedFranquias", Sub(f)
                               Ao("ModGerPedido", Sub(m)
                                                      Dim mg = DirectCast(m, ModGerPedido)
                                                      ' a registered CNPJ searched, then changed to another one
                                                      mg.mskCNPJ.Text = "99000111000133"
                                                      mg.btnPesquisar.PerformClick()
                                                      mg.mskCNPJ.Text = "12312312000199"
                                                      ' Criar is tried both before and after searching the
                                                      ' unregistered CNPJ. Neither attempt may reuse the
                                                      ' earlier successful search.
                                                      mg.btnCriar.PerformClick()
                                                      mg.btnPesquisar.PerformClick()
                                                      mg.btnCriar.PerformClick()
                                                  End Sub)
                               DirectCast(f, PedFranquias).btnCriarPedido.PerformClick()
                           End Sub)
        p.PedidoDeCompraDeFranquiasToolStripMenuItem.PerformClick()
        Assert.True(Falha Is Nothing, Falha)
        Assert.Contains("Este CNPJ não esta Registrado", Sessao.Mensagens)
        ' The create question never appears, so no order was started.
        Assert.DoesNotContain("Deseja Realmente Criar um novo Pedido?", Sessao.Mensagens)
        Assert.Equal(antes, CInt(Sql("select NumPedCompra from Empresa")))
    End Sub

    <Fact>
    Public Sub ItemDoPedidoDeFranquiaRegistradoEEnviadoAFranquia()
        Dim p = Sessao.Entrar()
        ' The franchise's endereco is the database address used at the end of the test.
        Dim fornecedor = Franquia("88999000000122", "FRANQUIA ENVIO", "FORNEC ENVIO")
        ' Order 9301, dated 20 days ago, is written through ClnProduto with no real item. The
        ' product 77300001 is added later through the dialog.
        With New ClnProduto
            .NumPedido = "9301" : .Data = Format(Date.Today.AddDays(-20), "dd/MM/yyyy") : .Filial = "88999000000122" : .Nome = "FRANQUIA ENVIO"
            .CodigoBar = "10000000" : .Codigo = "0" : .Descricao = "Definir" : .Qtd = "0" : .Custo = "0" : .Comissao = "0" : .Fornecedor = fornecedor
            .estatus = "A" : .Usuario = "admin" : .Observacao = "" : .referencia = ""
            .GravCopiaPedido()
        End With
        ' another franchise's order of the same day
        Sql("insert into PedidoFranquia (pedido, Data, CNPJFra, Empresa, Produto, Qtd, Ent, valor, Comissao, custo, Fornecedor, Estatus) values (9302, @d, '00111222000133', 'OUTRA FRANQUIA', '77300001', 1, 0, 50, 20, 30, @f, 'A')", "@d", Date.Today.AddDays(-20), "@f", fornecedor)
        ' vistos gets one entry per filter change: the visible numbers among 9301 and 9302, sorted
        ' and joined with spaces, or "" when neither shows.
        Dim itens = 0, vistos As New List(Of String)
        Ao("PedFranquias", Sub(f)
                               Dim pf = DirectCast(f, PedFranquias)
                               ' the orders of 20 days ago shown from the start date picked, only the franchise's once it is
                               ' picked, none up to an end date before them; then the end date back to today
                               Dim Ver = Sub() vistos.Add(String.Join(" ", pf.dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).Where(Function(n) n = "9301" OrElse n = "9302").OrderBy(Function(n) n)))
                               ' Start date 20 days ago shows both orders ("9301 9302"). Picking
                               ' the franchise leaves "9301". An end date 21 days ago leaves "".
                               pf.dtpDatIni.Value = Date.Today.AddDays(-20) : Ver()
                               pf.cmbFranquia.SelectedIndex = pf.cmbFranquia.Items.Cast(Of String).ToList.FindIndex(Function(s) s.StartsWith("88999000000122")) : Ver()
                               pf.dtpDatFin.Value = Date.Today.AddDays(-21) : Ver()
                               pf.dtpDatFin.Value = Date.Today
                               ' The end date must be back to today first, or 9301 is not in the
                               ' grid to be picked.
                               pf.dgv.CurrentCell = pf.dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "9301").Cells(0)
                               Sessao.Clicar(pf.dgv)
                               pf.txtQtd.Text = "3"
                               ' Adds 3 of the supplier's product to the order. dgv2 then holds
                               ' that one item.
                               pf.Button1.PerformClick()
                               itens = pf.dgv2.RowCount
                               pf.btnAtualiza.PerformClick()
                               ' Ajustar Qtd: 3 -> 5, typed in the InputBox (a plain form without a name); then a quantity that
                               ' is not a number, which changes nothing
                               For Each qtd In {"5", "abc"}
                                   pf.dgv2.CurrentCell = pf.dgv2.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "77300001").Cells(0)
                                   Dim texto = qtd
                                   ' The InputBox form has no name, so it is matched by an empty
                                   ' name. Its only TextBox gets the quantity and its AcceptButton
                                   ' confirms it.
                                   Sessao.AoAbrir("", Sub(i)
                                                          i.Controls.OfType(Of TextBox).First.Text = texto
                                                          DirectCast(i.AcceptButton, Button).PerformClick()
                                                      End Sub)
                                   pf.btnAjuste.PerformClick()
                               Next
                           End Sub)
        p.PedidoDeCompraDeFranquiasToolStripMenuItem.PerformClick()
        Assert.True(Falha Is Nothing, Falha)
        ' The three entries traced in the comment above the date changes, in that order.
        Assert.Equal({"9301 9302", "9301", ""}, vistos.ToArray)
        Assert.Contains("Confirma a inclusão de Itens no Pedido: 9301", Sessao.Mensagens)
        Assert.Contains("Processo Realizado", Sessao.Mensagens)
        ' The central order line ends with the adjusted quantity 5, not 3.
        Assert.Equal(5, CInt(Sql("select Qtd from PedidoFranquia where pedido = 9301 and Produto = '77300001'")))
        Assert.Equal(1, itens)
        ' the franchise's own database got the order's line, sent again by Atualiza, and its new quantity
        Using cn As New SqlConnection("Data Source=127.0.0.1," & Sessao.Porta() & ";Initial Catalog=DB_Frente;user id=sa;pwd=x")
            cn.Open()
            ' One line with quantity 5 means Atualiza resent the item without duplicating it, and
            ' the adjustment reached this database too.
            Dim q = New SqlCommand("select count(*), sum(qtd) from PedidoCompra where numpedido = 9301", cn).ExecuteReader
            q.Read()
            Assert.Equal(1, CInt(q(0)))
            Assert.Equal(5, CInt(q(1)))
        End Using
    End Sub

    ' ---- data and helpers ----

    ''' <summary>What a step on a dialog threw (the step stops there and the dialog closes).</summary>
    Private Falha As String
    ''' <summary>
    ''' Every dialog a step ran in is added here, in opening order, so Dispose can release them in
    ''' reverse.
    ''' </summary>
    Private ReadOnly Abertos As New List(Of Form)

    ''' <summary>Sessao.AoAbrir, the dialog closed after the step, its exception kept in Falha.</summary>
    Private Sub Ao(ByVal nome As String, ByVal passo As Action(Of Form))
        ' The handler runs inside the opened dialog. The exception is caught so the dialog is
        ' always closed below and the menu click can return.
        Sessao.AoAbrir(nome, Sub(f)
                                 Abertos.Add(f)
                                 Try
                                     passo(f)
                                 Catch ex As Exception
                                     ' If keeps the first failure only. A later step's error
                                     ' cannot hide the one that came first.
                                     Falha = If(Falha, nome & ": " & ex.ToString)
                                 End Try
                                 ' Closing after a failed step too keeps a modal dialog from
                                 ' blocking the test.
                                 f.Close()
                             End Sub)
    End Sub

    ''' <summary>Colour, family with its size grid, payment form and a supplier; returns the supplier code.</summary>
    Private Function Cadastros(ByVal fornecedor As String) As Integer
        ' Each insert is guarded by a count check, so tests sharing the database can call this in
        ' any order and more than once.
        If Sql("select count(*) from Cores where codigo = '01'") = 0 Then Sql("insert into Cores (codigo, descricao) values ('01', 'AZUL')")
        If Sql("select count(*) from Grades where codigo = 'G1'") = 0 Then
            Sql("insert into Grades (codigo, tam01, tam02, tam03, tam04, tam05, tam06, tam07, tam08, tam09, tam10) values ('G1', 'P', 'M', 'G', '', '', '', '', '', '', '')")
        End If
        ' Grade G2 is created with the families, because family 11 uses it. Family 10 uses G1.
        If Sql("select count(*) from familias where codigo = 10") = 0 Then
            Sql("insert into Grades (codigo, tam01, tam02, tam03, tam04, tam05, tam06, tam07, tam08, tam09, tam10) values ('G2', '36', '38', '40', '42', '', '', '', '', '', '')")
            Sql("insert into familias (codigo, descricao, tipo, estatus, grade, peso01, peso02, peso03, peso04, peso05, peso06, peso07, peso08, peso09, peso10) values (10, 'CAMISAS', 'V', 'A', 'G1', 1, 0, 0, 0, 0, 0, 0, 0, 0, 0), (11, 'CALCAS', 'V', 'A', 'G2', 1, 0, 0, 0, 0, 0, 0, 0, 0, 0)")
        End If
        If Sql("select count(*) from formapgto where forma = 'DINHEIRO'") = 0 Then
            Sql("insert into formapgto (forma, descricao, estatus, tipoforma, gercred) values ('DINHEIRO', 'DINHEIRO', 'A', 'C', 'N')")
        End If
        ' The supplier is matched by razao. Calling again with the same name reuses the existing
        ' row.
        If Sql("select count(*) from Fornecedor where razao = @r", "@r", fornecedor) = 0 Then
            Sql("insert into Fornecedor (nome, nomefantasia, razao, telefone, contato, cnpj, email, estatus) values (@r, @r, @r, '1133334444', 'JOAO', '11.222.333/0001-81', 'f@x.local', 'A')", "@r", fornecedor)
            ' cod_aux is copied from cod_for, which is only known after the insert.
            Sql("update Fornecedor set cod_aux = cod_for where razao = @r", "@r", fornecedor)
        End If
        ' max picks the newest row if the same razao was saved more than once.
        Return CInt(Sql("select max(cod_for) from Fornecedor where razao = @r", "@r", fornecedor))
    End Function

    ''' <summary>A franchise whose own database (its address) is the stand-in, and a supplier's product for it; returns the supplier code.</summary>
    Private Function Franquia(ByVal cnpj As String, ByVal nome As String, ByVal fornecedor As String) As Integer
        ' The franchise insert is not guarded, so each call needs a CNPJ not yet registered.
        Dim cod = Cadastros(fornecedor)
        Sql("insert into cadfranquias (cnpj, estatus, Nome, razao, endereco, roildis, Mark) values (@c, 'A', @n, @r, @e, 5, 2)", "@c", cnpj, "@n", nome, "@r", nome & " LTDA", "@e", "127.0.0.1," & Sessao.Porta())
        If Sql("select count(*) from Produtos where codbarras = '77300001'") = 0 Then
            Sql("insert into Produtos (codbarras, descricao, grupo, cor, estatus) values ('77300001', 'VESTIDO FRANQUIA', 10, '01', 'A')")
        End If
        ' Links the supplier to the product by its latest sequencia, with value 50, factor 1.5 and
        ' cost 30.
        Sql("insert into ProdutoFor (cod_For, cod_pro, Descricao, Valor, fator, Custo, estatus) values (@f, (select max(sequencia) from Produtos where codbarras = '77300001'), 'VESTIDO FRANQUIA', 50, 1.5, 30, 'A')", "@f", cod)
        Return cod
    End Function

    ''' <summary>
    ''' The name typed in filters the supplier grid, and the first row is clicked to pick that
    ''' supplier.
    ''' </summary>
    Private Sub EscolheFornecedor(ByVal c As Compra, ByVal nome As String)
        c.txtNome.Text = nome
        c.dgvFornecedor.CurrentCell = c.dgvFornecedor.Rows(0).Cells(0)
        Sessao.Clicar(c.dgvFornecedor, True)
    End Sub

    ''' <summary>
    ''' Group index 0, then Enter in the quantity box before the cost is typed. Button1 adds the
    ''' item to dgvItens.
    ''' </summary>
    Private Sub NovoItem(ByVal c As Compra, ByVal referencia As String, ByVal qtd As String, ByVal custo As String)
        c.cmbGrupo.SelectedIndex = 0
        c.txtReferencia.Text = referencia
        c.txtQtd.Text = qtd
        Tecla(c.txtQtd)
        c.txtCusto.Text = custo
        c.Button1.PerformClick()
    End Sub



    ''' <summary>
    ''' KeyPress cannot be raised from outside the control, so the protected OnKeyPress is called by
    ''' reflection. The default key is Enter.
    ''' </summary>
    Private Shared Sub Tecla(ByVal c As Control, Optional ByVal k As Char = ChrW(13))
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyPressEventArgs(k)})
    End Sub

    ''' <summary>Lets the program run until the condition holds, at most 8 s.</summary>
    Private Sub Esperar(ByVal condicao As Func(Of Boolean))
        ' The deadline is fixed before the loop, so a condition that never holds ends the wait
        ' after about 8 s, without an error.
        Dim fim = Date.Now.AddSeconds(8)
        While Not condicao() AndAlso Date.Now < fim
            ' DoEvents lets the UI thread handle pending messages while waiting, and the 50 ms
            ' sleep spaces out the checks.
            Application.DoEvents()
            Thread.Sleep(50)
        End While
    End Sub

    Private Function Sql(ByVal texto As String, ByVal ParamArray nomesValores() As Object) As Object
        Dim ps As New List(Of SqlParameter)
        For i = 0 To nomesValores.Length - 1 Step 2
            ps.Add(New SqlParameter(CStr(nomesValores(i)), nomesValores(i + 1)))
        Next
        Dim t = New ClConBanco().RetornaDataSet(texto, ps.ToArray).Tables
        ' Returns the first cell of the first row, or Nothing for statements with no rows, such as
        ' inserts and updates.
        Return If(t.Count > 0 AndAlso t(0).Rows.Count > 0, t(0).Rows(0)(0), Nothing)
    End Function

End Class
