Imports System.Data.SqlClient
Imports System.Reflection
Imports WeldaVex

''' <summary>
''' Sales maps and statistics. The sales tables (vendas, cadvenda, caixa, contasfun,
''' det_venda) are written by the stores' point-of-sale program, which is not part of this project:
''' each test inserts its own sales rows as that program would, in a period and family of its own,
''' then runs the job from Principal's menu.
''' </summary>
<Collection("Programa")>
Public Class VendasTestes
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance of this class for each test and disposes it afterwards, so
    ''' Sessao.Sair runs once after every test and closes the session that its Sessao.Entrar opened.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Sessao.Sair()
    End Sub

    ' ---- data as the point-of-sale program writes it ----

    Private Shared Sub Sql(ByVal texto As String, ByVal ParamArray valores() As Object)
        ' Each value becomes a parameter named by its position (@p0, @p1, ...). The SQL text
        ' refers to them by those names, so one value can be used twice, as @p1 is in the produtos
        ' insert.
        Dim pars As New List(Of SqlParameter)
        For i = 0 To valores.Length - 1
            pars.Add(New SqlParameter("@p" & i, valores(i)))
        Next
        Call New ClConBanco().ExecutaComando(texto, pars.ToArray)
    End Sub

    ''' <summary>Family fam with one product (barcode barras, colour 01) and 10 pieces in stock at unit 1.</summary>
    Private Shared Sub Produto(ByVal fam As Integer, ByVal barras As String)
        ' The family's description is "FAM" followed by its code, for example FAM9101, which is
        ' the text the chart test looks for at the start of a point's label.
        Sql("insert into familias (codigo, descricao, tipo, estatus) values (@p0, @p1, 'C', 'A')", fam, "FAM" & fam)
        Sql("insert into cores (codigo, descricao) values ('01', 'AZUL')")
        ' The supplier's cod_aux is the family number, and the product below uses that same number
        ' for both grupo and fornecedor, so each test's product has a family and a supplier of its
        ' own.
        Sql("insert into fornecedor (nomefantasia, cod_aux) values (@p0, @p1)", "FORN" & fam, fam)
        ' The reference is the barcode itself, with cost 20 and sale price 50. @p0 and @p1 are
        ' each used twice.
        Sql("insert into produtos (codbarras, digcor, cor, grupo, fornecedor, descricao, referencia, custo, venda, cod_ncm, estatus) values (@p0, '01', '01', @p1, @p1, @p2, @p0, 20, 50, '61091000', 'A')",
            barras, fam, "PRODUTO " & barras)
        ' Only the qtd01 column gets stock: 10 pieces at unit 1, with every other size at zero.
        Sql("insert into prodloja (barras, cor, loja, qtd01, qtd02, qtd03, qtd04, qtd05, qtd06, qtd07, qtd08, qtd09, qtd10) values (@p0, '01', 1, 10, 0, 0, 0, 0, 0, 0, 0, 0, 0)", barras)
    End Sub

    ''' <summary>A sale at unit 1: its items (cadvenda and vendas), its payment (caixa) and the seller's entry (contasfun).</summary>
    Private Shared Sub Venda(ByVal doc As Integer, ByVal data As Date, ByVal barras As String, ByVal tam As String, ByVal qtd As Integer, ByVal valor As Decimal, Optional ByVal vendedor As Integer = 0)
        ' The same item row goes into both sales tables. The item code is barcode + size + colour
        ' "01", so "91010001" in size "01" gives "910100010101", the code the defects row uses.
        ' preco is the unit price: 150 over 3 pieces gives 50.
        For Each tabela In {"cadvenda", "vendas"}
            Sql("insert into " & tabela & " (codbarras, data, documento, loja, preco, qtd, referencia, venda, tiplan) values (@p0, @p1, @p2, 1, @p3, @p4, @p5, @p3, 'V')",
                barras & tam & "01", data, doc, valor / qtd, qtd, barras)
        Next
        ' One cash entry carries the whole sale value. The document number is stored as text, and
        ' the payment method comes from FormaSomaFec.
        Sql("insert into caixa (codigo, controle, dataoper, descricao, documento, formapgt, unidade, usuario, valor, tiplan) values (0, 'V', @p0, 'VENDA', @p1, @p2, 1, 'caixa', @p3, 'V')",
            data, doc.ToString, FormaSomaFec(), valor)
        ' A seller's entry is written only when a seller code above zero is given, with the paid
        ' value equal to the sale value.
        If vendedor > 0 Then
            Sql("insert into contasfun (codigo, data, datapgto, descricao, documento, empresa, valor, valorpgto, tipo) values (@p0, @p1, @p1, 'VENDAS', @p2, 1, @p3, @p3, 'C')",
                vendedor, data, doc.ToString, valor)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the 'DINHEIRO TESTE' payment method with somafec 'S', creating it on first use.
    ''' Every later sale in the session then reuses the same code, taken from the first row found.
    ''' </summary>
    Private Shared Function FormaSomaFec() As Integer
        Dim ds = New ClConBanco().RetornaDataSet("select codigo from formapgto where forma = 'DINHEIRO TESTE'")
        If ds.Tables(0).Rows.Count = 0 Then
            Sql("insert into formapgto (forma, descricao, somafec, estatus, tipoforma) values ('DINHEIRO TESTE', 'DINHEIRO', 'S', 'A', 'V')")
            ds = New ClConBanco().RetornaDataSet("select codigo from formapgto where forma = 'DINHEIRO TESTE'")
        End If
        Return ds.Tables(0).Rows(0)(0)
    End Function

    ''' <summary>
    ''' Returns the first row whose cell in the given column equals valor when both are compared as
    ''' strings, so the number 9101 matches the text "9101". It returns Nothing when no row matches,
    ''' and callers that read a cell from that then fail with an exception.
    ''' </summary>
    Private Shared Function Linha(ByVal dgv As DataGridView, ByVal coluna As Integer, ByVal valor As Object) As DataGridViewRow
        Return dgv.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) CStr(r.Cells(coluna).Value) = CStr(valor))
    End Function

    ''' <summary>The rest of a step (Sessao already runs steps outside its timer's tick).</summary>
    Private Shared Sub Depois(ByVal f As Form, ByVal acao As Action)
        ' An exception here would otherwise escape inside the form's own processing. Instead it is
        ' kept in Falha, and the form is closed so that the menu click in Abrir can return and
        ' report it.
        Try
            acao()
        Catch ex As Exception
            Falha = ex
            f.Close()
        End Try
    End Sub

    ' What went wrong in a Depois action.
    Private Shared Falha As Exception

    ''' <summary>
    ''' Falha is shared by all the tests, so it is cleared before each menu click. Any failure
    ''' recorded by a Depois action while the click ran is rethrown here, wrapped with "Depois",
    ''' which makes the test fail with the original cause.
    ''' </summary>
    Private Shared Sub Abrir(ByVal item As ToolStripMenuItem)
        Falha = Nothing
        item.PerformClick()
        If Falha IsNot Nothing Then Throw New Exception("Depois", Falha)
    End Sub

    ' ---- one test per job ----

    <Fact>
    Public Sub MapaDeVendasMostraAsVendasDaFamiliaEDetalheEGrafico()
        Dim p = Sessao.Entrar()
        Produto(9101, "91010001")
        ' Three pieces of size 01 for 150 in March 2019, a unit price of 50, with no seller entry.
        Venda(910101, #3/10/2019#, "91010001", "01", 3, 150, 0)
        ' 2 defective pieces after the period: the balance at its end has them back, for one store and for all
        Sql("insert into defeitos (codbarras, controle, data, loja, qtd, referencia) values ('910100010101', 'A', @p0, 1, 2, '91010001')", #4/10/2019#)
        ' the recent sales table (vendas) still empty
        Sql("delete from vendas")
        ' The form handlers only copy what they read into these locals. The asserts run after
        ' Abrir returns, so a failed assert is not raised inside a form event.
        Dim vendas = "", detalhe = "", fatia As Double = 0, rotulo = "", nome = "", saldoLoja = "", saldoGeral = "", recente = ""
        Sessao.AoAbrir("MapaVendas",
            Sub(f)
                Dim m = DirectCast(f, MapaVendas)
                ' Unit 1 is expected to show a balance of 12: the 10 pieces in stock plus the 2
                ' defective pieces dated after the period.
                m.cmbEmpresa.SelectedIndex = 1
                m.dtpIni.Value = #3/1/2019#
                m.dtpFin.Value = #3/31/2019#
                Dim r = Linha(m.dgv1, 0, 9101)
                vendas = CStr(r.Cells(2).Value)
                saldoLoja = CStr(r.Cells("Saldo").Value)
                ' The other choice covers all units. The balance stays at 12 because only unit 1
                ' holds stock for this product.
                m.cmbEmpresa.SelectedIndex = 0
                saldoGeral = CStr(Linha(m.dgv1, 0, 9101).Cells("Saldo").Value)
                m.cmbEmpresa.SelectedIndex = 1
                r = Linha(m.dgv1, 0, 9101)
                ' Making the family's row current is what the detail and chart handlers below
                ' depend on. Both are registered before the clicks in the Depois action open those
                ' forms.
                m.dgv1.CurrentCell = r.Cells(0)
                Sessao.AoAbrir("DetMapVendas",
                    Sub(d)
                        Dim dm = DirectCast(d, DetMapVendas)
                        detalhe = CStr(Linha(dm.dgv, 0, "91010001").Cells("Vendas").Value)
                        ' a product of no grade clicked shows its name
                        Sessao.Clicar(dm.dgv)
                        nome = dm.lblNomeProduto.Text
                        d.Close()
                    End Sub)
                Sessao.AoAbrir("GraficoMapa",
                    Sub(g)
                        DirectCast(g, GraficoMapa).btnGrafVenP.PerformClick()
                        ' The chart is reached by its control name and used late-bound through
                        ' Object. Its first series holds one point per family.
                        Dim grafico As Object = g.Controls("Chart1")
                        For Each ponto In grafico.Series(0).Points
                            ' rotulo.Substring(10) is expected to be 3, the pieces sold, and the
                            ' slice value is expected to be 100.
                            If CStr(ponto.AxisLabel).StartsWith("FAM9101") Then rotulo = ponto.AxisLabel : fatia = ponto.YValues(0)
                        Next
                        g.Close()
                    End Sub)
                Depois(f, Sub()
                              ' These two clicks are expected to open DetMapVendas and
                              ' GraficoMapa, whose handlers were registered above.
                              Sessao.Clicar(m.dgv1, True)
                              Sessao.Clicar(m.PictureBox1, True)
                              ' this week's map reads vendas: the family with stock is listed
                              m.dtpIni.Value = Date.Today.AddDays(-5)
                              m.dtpFin.Value = Date.Today
                              Dim familia = Linha(m.dgv1, 0, 9101)
                              If familia IsNot Nothing Then recente = CStr(familia.Cells("Saldo").Value)
                              f.Close()
                          End Sub)
            End Sub)
        Abrir(p.MapaDeVendasMovimentaçãoToolStripMenuItem)
        Assert.Equal(3D, CDec(vendas))
        Assert.Equal(12D, CDec(saldoLoja))
        Assert.Equal(12D, CDec(saldoGeral))
        Assert.Equal(10.0, Val(recente))
        Assert.Equal(3D, CDec(detalhe))
        Assert.Equal("PRODUTO 91010001", nome)
        Assert.Equal(3D, CDec(rotulo.Substring(10)))
        Assert.Equal(100.0, fatia)
    End Sub

    <Fact>
    Public Sub MapaDeGradesMostraAsPecasPorTamanho()
        Dim p = Sessao.Entrar()
        Produto(9102, "91020001")
        ' Sizes 02 and 05 become the Q02 and Q05 columns: 2 pieces for 100 and 1 piece for 50,
        ' both in April 2019.
        Venda(910201, #4/10/2019#, "91020001", "02", 2, 100)
        Venda(910202, #4/11/2019#, "91020001", "05", 1, 50)
        Dim q02 = "", q05 = "", per = ""
        Sessao.AoAbrir("MapaGrade",
            Sub(f)
                Dim m = DirectCast(f, MapaGrade)
                m.cmbEmpresa.SelectedIndex = 1
                m.dtpIni.Value = #4/1/2019#
                m.dtpFin.Value = #4/30/2019#
                Dim r = Linha(m.dgv1, 0, 9102)
                q02 = CStr(r.Cells("Q02").Value) : q05 = CStr(r.Cells("Q05").Value) : per = CStr(r.Cells("Per").Value)
                f.Close()
            End Sub)
        Abrir(p.MapaDeVendasGradesToolStripMenuItem)
        Assert.Equal(2D, CDec(q02))
        Assert.Equal(1D, CDec(q05))
        ' The expected text uses a comma as the decimal separator, as the figures typed elsewhere
        ' in these tests do.
        Assert.Equal("100,00", per)
    End Sub

    <Fact>
    Public Sub PADeVendedoresMostraClientesPecasEPAPorUnidade()
        Dim p = Sessao.Entrar()
        Produto(9103, "91030001")
        ' Two May sales, 3 pieces for 90 and 1 for 30, give 2 customers, 4 pieces, PA 4/2 = 2,00
        ' and a total of 120. The June sale falls outside the period.
        Venda(910301, #5/10/2019#, "91030001", "01", 3, 90)
        Venda(910302, #5/11/2019#, "91030001", "01", 1, 30)
        Venda(910303, #6/1/2019#, "91030001", "01", 5, 150)
        ' A month whose only cash entry sold no pieces: the unit is still listed, with 0 pieces.
        Sql("insert into caixa (codigo, controle, dataoper, descricao, documento, formapgt, unidade, usuario, valor, tiplan) values (0, 'R', @p0, 'RECEBIMENTO', '912001', @p1, 1, 'caixa', 40, 'R')",
            #1/15/2018#, FormaSomaFec())
        Dim clientes = "", pecas = "", pa = "", total = "", semPecas = ""
        Sessao.AoAbrir("MapaPA",
            Sub(f)
                Dim m = DirectCast(f, MapaPA)
                m.dtpIni.Value = #5/1/2019#
                m.dtpFin.Value = #5/31/2019#
                ' Column 0 holds the unit code, so this reads unit 1's row.
                Dim r = Linha(m.dgv, 0, 1)
                clientes = CStr(r.Cells("Clientes").Value) : pecas = CStr(r.Cells("Peças").Value) : pa = CStr(r.Cells("PA").Value)
                total = m.lblTotal.Text
                ' January 2018 holds only the 'R' cash entry inserted above, so unit 1 is expected
                ' to be listed with 0 pieces.
                m.dtpIni.Value = #1/1/2018#
                m.dtpFin.Value = #1/31/2018#
                semPecas = CStr(Linha(m.dgv, 0, 1).Cells("Peças").Value)
                f.Close()
            End Sub)
        Abrir(p.PADeVendedoresToolStripMenuItem)
        Assert.Equal(0D, CDec(semPecas))
        Assert.Equal("2", clientes)
        Assert.Equal(4D, CDec(pecas))
        Assert.Equal("2,00", pa)
        Assert.Equal(FormatCurrency(120), total)
    End Sub

    <Fact>
    Public Sub CalendarioMostraOCaixaDoDiaNaUnidade()
        Dim p = Sessao.Entrar()
        Produto(9104, "91040001")
        Venda(910401, #6/7/2012#, "91040001", "01", 1, 75)
        Dim dia7 = "", totalUnidade = ""
        Sessao.AoAbrir("CalendarioLoja",
            Sub(f)
                Dim c = DirectCast(f, CalendarioLoja)
                c.txtAno.Text = "2012"
                ' The month list is zero-based, so index 5 is June, the month of the sale dated
                ' 6/7/2012.
                c.cmbMes.SelectedIndex = 5
                Sessao.Clicar(c.PictureBox1)
                dia7 = CStr(Linha(c.dgv, 0, 7).Cells(1).Value)
                totalUnidade = c.Label1.Text
                f.Close()
            End Sub)
        Abrir(p.CalendárioDeVendasToolStripMenuItem)
        ' Converting to Double and back removes any formatting, so the 75 from the cash entry
        ' compares as plain "75".
        Assert.Equal("75", CDbl(dia7).ToString)
        Assert.Equal(FormatCurrency(75), totalUnidade)
    End Sub

    <Fact>
    Public Sub RankingDeFuncionariosSomaAsVendasDoVendedor()
        Dim p = Sessao.Entrar()
        Sql("insert into funcionario (nome, apelido, cargo, empresa, estatus) values ('VENDEDOR RANK', 'RANKTESTE', 'VENDEDOR', 1, 'A')")
        ' The seller's code is taken as the highest cod_fun, on the assumption that the row just
        ' inserted has the largest code.
        Dim cod As Integer = New ClConBanco().RetornaDataSet("select max(cod_fun) from funcionario").Tables(0).Rows(0)(0)
        Produto(9105, "91050001")
        Venda(910501, #7/10/2019#, "91050001", "01", 1, 200, cod)
        Venda(910502, #7/12/2019#, "91050001", "01", 1, 100, cod)
        ' No handler is registered here. The ranking form is read from Sessao.Forms after the menu
        ' click, and btnAtualizar reloads it once the period has been set.
        Abrir(p.RankingDeFuncionáriosToolStripMenuItem)
        Dim rk = Sessao.Forms.RankFunc
        rk.dtpData.Value = #7/1/2019#
        rk.dtpData2.Value = #7/31/2019#
        rk.btnAtualizar.PerformClick()
        Dim r = Linha(rk.dgvVendedores, 0, cod)
        Assert.Equal("RANKTESTE", CStr(r.Cells("Nome").Value))
        ' The two July sales of 200 and 100 sum to 300 for the seller. The cell's formatted text
        ' is compared with the same currency format.
        Assert.Equal(FormatCurrency(300, 2), CStr(r.Cells("Vendas").FormattedValue))
    End Sub

    <Fact>
    Public Sub EstatisticasAchaOProdutoVendidoNoPeriodoEMostraSuaFoto()
        Dim p = Sessao.Entrar()
        Produto(9106, "91060001")
        Venda(910601, #8/10/2019#, "91060001", "03", 4, 200)
        ' another supplier's product, sold more, heads the supplier ranking
        Produto(9112, "91120001")
        ' Nine pieces of a second family's product, so a different supplier heads the supplier
        ' ranking in August.
        Venda(911201, #8/12/2019#, "91120001", "03", 9, 300)
        ' The product's photo, named after its reference, in the photo folder (Login.wLocalFPro).
        Dim pasta = IO.Path.Combine(Sessao.Pasta("FotoPro"), "FotoPro")
        IO.Directory.CreateDirectory(pasta)
        ' libgdiplus gets the program's backslash path as written (MONO_IOMAP maps only managed file
        ' calls), so the photo is also saved under that literal name, beside the photo folder.
        Using bmp As New Drawing.Bitmap(8, 8)
            bmp.Save(IO.Path.Combine(pasta, "91060001.jpg"), Drawing.Imaging.ImageFormat.Jpeg)
            bmp.Save(Sessao.Pasta("FotoPro") & "\FotoPro\91060001.jpg", Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Dim vendas = "", foto = False, movimento = ""
        Sessao.AoAbrir("Estatisticas",
            Sub(f)
                Dim es = DirectCast(f, Estatisticas)
                es.dtpData.Value = #8/1/2019#
                es.dtpData2.Value = #8/31/2019#
                ' The period is loaded first. The search by the typed barcode then makes that
                ' product's row the current one, whose Vendas cell should read 4.
                es.btnAtualizar.PerformClick()
                es.cmbPesquisa.SelectedIndex = 0
                es.txtProduto.Text = "91060001"
                es.btnPesquisar.PerformClick()
                vendas = CStr(es.dgvProdutos.CurrentRow.Cells("Vendas").Value)
                movimento = es.lblMovPcDia.Text
                Sessao.AoAbrir("FotoProduto",
                    Sub(fp)
                        foto = DirectCast(fp, FotoProduto).PicFoto.Image IsNot Nothing
                        fp.Close()
                    End Sub)
                Depois(f, Sub()
                              ' OnMouseHover is protected, so it is called through reflection to
                              ' raise the photo box's MouseHover event. That is expected to open
                              ' FotoProduto, whose handler checks that an image was loaded.
                              GetType(Control).GetMethod("OnMouseHover", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(es.picFoto, {EventArgs.Empty})
                              f.Close()
                          End Sub)
            End Sub)
        Abrir(p.EstatísticasDeVendasProdutosToolStripMenuItem)
        Assert.Equal(4D, CDec(vendas))
        ' the movement a day is its own supplier's, 4 pieces over the 31 days
        Assert.Equal(Format(4 / 31, "##,##0.00"), movimento)
        Assert.True(foto)
    End Sub

    <Fact>
    Public Sub CorrecaoDeVendaMudaOValorDoFuncionario()
        Dim p = Sessao.Entrar()
        Sql("insert into funcionario (nome, apelido, cargo, empresa, estatus) values ('VENDEDOR CORRE', 'CORRE', 'VENDEDOR', 1, 'A')")
        Dim cod As Integer = New ClConBanco().RetornaDataSet("select max(cod_fun) from funcionario").Tables(0).Rows(0)(0)
        Produto(9107, "91070001")
        Venda(910701, #9/10/2019#, "91070001", "01", 1, 80, cod)
        Dim valor = ""
        Sessao.AoAbrir("CorreVendas",
            Sub(f)
                Dim c = DirectCast(f, CorreVendas)
                c.dtpData.Value = #9/10/2019#
                ' Column 4 holds the sale's document as text. The value is read before the edit,
                ' when it is still the 80 that was sold.
                valor = CStr(Linha(c.dgv, 4, "910701").Cells("Valor").FormattedValue)
                c.dgv.CurrentCell = Linha(c.dgv, 4, "910701").Cells(0)
                Sessao.Clicar(c.dgv, True)
                ' The decimal comma makes this 65,50, which the assert below expects as 65.5 in
                ' valorpgto.
                c.txtValor.Text = "65,50"
                Depois(f, Sub()
                              ' Yes is the first button of the question, the one Sessao presses.
                              c.btnGravar.PerformClick()
                              ' saved again as it stands, the value is not read a hundred times larger
                              c.btnGravar.PerformClick()
                              f.Close()
                          End Sub)
            End Sub)
        Abrir(p.CorreçãoDeVendaDeFuncionariosToolStripMenuItem)
        Dim v = New ClConBanco().RetornaDataSet("select valor, valorpgto from contasfun where documento = '910701'").Tables(0).Rows(0)
        Assert.Equal(65.5D, CDec(v("valorpgto")))
        Assert.Equal(FormatCurrency(80, 2), valor)
    End Sub

    <Fact>
    Public Sub CancelamentoDeCupomExcluiAVendaEDevolveOEstoque()
        Dim p = Sessao.Entrar()
        Produto(9108, "91080001")
        ' Two sales on the same day. Only 910801 is shown and deleted, and 910802 must stay
        ' untouched.
        Venda(910801, #10/10/2019#, "91080001", "01", 2, 100)
        Venda(910802, #10/10/2019#, "91080001", "01", 1, 50)
        Dim itens = 0, total = ""
        Sessao.AoAbrir("Cupom",
            Sub(f)
                Dim c = DirectCast(f, Cupom)
                c.cmbEmpresa.SelectedIndex = 0
                c.txtDocumento.Text = "910801"
                c.btnMostrar.PerformClick()
                ' Each Venda call writes one cadvenda row, so the sale shown is expected to have 1
                ' item for 100,00.
                itens = c.dgvItens.RowCount
                total = c.lblTot.Text
                Depois(f, Sub()
                              ' Yes is the first button of the question, the one Sessao presses.
                              ' Another number typed after showing: the sale shown is the one deleted.
                              c.txtDocumento.Text = "910802"
                              c.btnExcluir.PerformClick()
                              f.Close()
                          End Sub)
            End Sub)
        Abrir(p.CancelamentoDeCupomDeVendaToolStripMenuItem)
        Assert.Equal(1, itens)
        Assert.Equal("100,00", total)
        Assert.Contains("Venda Excluído com Sucesso", Sessao.Mensagens)
        Dim b = New ClConBanco()
        ' The sale's items are gone, while its cash entry stays with its value set to 0. Rows(0)
        ' relies on that row still existing.
        Assert.Equal(0, b.RetornaDataSet("select * from cadvenda where documento = 910801").Tables(0).Rows.Count)
        Assert.Equal(1, b.RetornaDataSet("select * from cadvenda where documento = 910802").Tables(0).Rows.Count)
        Assert.Equal(0D, CDec(b.RetornaDataSet("select valor from caixa where documento = '910801'").Tables(0).Rows(0)(0)))
        Assert.Equal(11, CInt(b.RetornaDataSet("select qtd01 from prodloja where barras = '91080001'").Tables(0).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub NFeDoCupomRecusaCpfComDigitoErradoEGeraComOCerto()
        Dim p = Sessao.Entrar()
        Produto(9111, "91110001")
        Venda(911101, Date.Today, "91110001", "01", 2, 80)
        Venda(911102, Date.Today, "91110001", "01", 1, 30)
        ' An NF-e needs the unit's state registration, which the first rows leave empty; the unit
        ' has a CNPJ of its own and a COFINS code other than its PIS code; NF-e in production.
        Sql("update filiais set inscest = '111.222.333.444', cnpj = '12.345.678/0001-95', cofins = '99' where cod_fil = 1")
        Sql("update Empresa set modonfe = '1 - Produção'")
        Sql("update produtos set icm = 18 where codbarras = '91110001'")
        Dim chaves As New List(Of String), emitindo = False
        Try
            ' Each case is a document and a CPF separated by ":". The first CPF has the wrong
            ' check digit, the second is the same number with the right one, and the third case
            ' issues the next sale with that CPF.
            For Each caso In {"911101:52998224724", "911101:52998224725", "911102:52998224725"}
                Sessao.AoAbrir("Cupom",
                    Sub(f)
                        Dim c = DirectCast(f, Cupom)
                        c.cmbEmpresa.SelectedIndex = 0
                        c.txtDocumento.Text = caso.Split(":"c)(0)
                        c.btnMostrar.PerformClick()
                        c.txtNome.Text = "CLIENTE DO CUPOM"
                        c.txtNFeEnd.Text = "RUA DO CLIENTE, 10"
                        c.txtNFeBai.Text = "JARDIM & CIA"
                        ' the second sale goes back as a return with ICMS
                        If caso.StartsWith("911102") Then c.cmbNatOper.SelectedIndex = 1 : c.chkICM.Checked = True
                        c.txtNFeMun.Text = "SAO PAULO" : c.txtNFeCMu.Text = "3550308" : c.txtNFeUF.Text = "SP"
                        c.txtNFeCEP.Text = "01001-000"
                        c.mskCliCNPJ.Text = caso.Split(":"c)(1)
                        c.TabControl1.SelectedTab = c.TabPage4
                        ' The handler is registered again for each case. It records whether the
                        ' Emitindo form was visible when it opened.
                        Sessao.AoAbrir("Emitindo", Sub(e) emitindo = e.Visible)
                        Depois(f, Sub()
                                      c.btnGerNFe.PerformClick()
                                      ' A key is kept only when the label shows one that was not
                                      ' collected before. The refused first case therefore adds
                                      ' nothing, and two keys are expected.
                                      If c.lblNFe.Text.StartsWith("NFe") AndAlso Not chaves.Contains(c.lblNFe.Text) Then chaves.Add(c.lblNFe.Text)
                                      f.Close()
                                  End Sub)
                    End Sub)
                Abrir(p.CancelamentoDeCupomDeVendaToolStripMenuItem)
            Next
        Finally
            Sql("update filiais set inscest = '', cnpj = '11.222.333/0001-81', cofins = '49' where cod_fil = 1")
            Sql("update Empresa set modonfe = '2 - Homologação'")
        End Try
        ' the wrong check digit refused, the right one let through; the next sale of the session too
        Assert.Single(Sessao.Mensagens, "Documento Inválido")
        Assert.DoesNotContain("Não será possível gerar esta NFe, pois consta sua existência", Sessao.Mensagens)
        Assert.Equal(2, chaves.Count)
        ' Each key is expected to contain the unit's CNPJ digits and to end with its sale's
        ' document number followed by one more digit.
        Assert.Matches("^NFe35\d{4}12345678000195550010+\d+100911101\d$", chaves(0))
        Assert.Matches("^NFe35\d{4}12345678000195550010+\d+100911102\d$", chaves(1))
        Assert.True(emitindo, "Emitindo shown while the NF-e is emitted")
        Dim xml = IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, chaves(0) & ".xml"))
        Assert.Contains("<CPF>52998224725</CPF>", xml)
        ' The XML uses a dot for decimals: the first sale's product total is 80.00 for 2.0000
        ' units.
        Assert.Contains("<vProd>80.00</vProd>", xml)
        Assert.Contains("<qCom>2.0000</qCom>", xml)
        ' COFINS code 99 is the value set on the unit above, not the unit's PIS code.
        Assert.Matches("<COFINSOutr>\s*<CST>99</CST>", xml)
        ' a district with an ampersand is escaped, so the document stays well formed
        Assert.Equal("JARDIM & CIA", System.Xml.Linq.XDocument.Parse(xml).Descendants.First(Function(x) x.Name.LocalName = "xBairro" AndAlso x.Parent.Name.LocalName = "enderDest").Value)
        ' the return's totals carry the ICMS of its item, 18% of 30,00
        Assert.Matches("<vBC>30.00</vBC>\s*<vICMS>5.40</vICMS>\s*<vICMSDeson>", IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, chaves(1) & ".xml")))
        ' authorised under the unit's CNPJ
        Assert.True(IO.File.Exists(IO.Path.Combine(Sessao.Pasta("NFeXML"), "12345678000195", "Enviado", "Autorizados", "20" & chaves(0).Substring(5, 4), chaves(0) & "-procNFe.xml")))
        ' One fiscal record is expected for each of the two NF-e generated for the customer name
        ' typed in.
        Assert.Equal(2, New ClConBanco().RetornaDataSet("select * from RegFiscal where nome = 'CLIENTE DO CUPOM'").Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub MunicipiosPreencheOsDadosDoCupom()
        Dim p = Sessao.Entrar()
        Sql("insert into CMunicipios (cUF, cMunicipio, Municipio, UF) values ('35', '99991', 'TESTELANDIA DO SUL', 'SP')")
        Dim uf = "", cmu = "", mun = ""
        Sessao.AoAbrir("Cupom",
            Sub(f)
                Dim c = DirectCast(f, Cupom)
                ' The Municipios handler is registered before btnMunicipio opens that form in the
                ' Depois action. It searches by part of the name and confirms.
                Sessao.AoAbrir("Municipios",
                    Sub(m)
                        Dim mu = DirectCast(m, Municipios)
                        mu.txtNome.Text = "TESTELANDIA"
                        mu.btnConfirmar.PerformClick()
                    End Sub)
                c.TabControl1.SelectedTab = c.TabPage1
                Depois(f, Sub()
                              c.btnMunicipio.PerformClick()
                              uf = c.txtNFeUF.Text : cmu = c.txtNFeCMu.Text : mun = c.txtNFeMun.Text
                              f.Close()
                          End Sub)
            End Sub)
        Abrir(p.CancelamentoDeCupomDeVendaToolStripMenuItem)
        Assert.Equal("SP", uf)
        ' The municipality code is the state code followed by the city code: '35' and '99991' give
        ' "3599991".
        Assert.Equal("3599991", cmu)
        Assert.Equal("TESTELANDIA DO SUL", mun)
    End Sub

    <Fact>
    Public Sub VendasCanceladasRemotoListaOsItensDaLoja()
        Dim p = Sessao.Entrar()
        ' The store's POS database (DB_Frente) is reached through the same stand-in: the IP of a unit
        ' other than the first points at it, and the POS wrote a cancelled item there.
        Sql("insert into filiais (nomefantasia, razao, estatus, numip, percente) values ('LOJA REMOTA', 'LOJA REMOTA LTDA', 'A', @p0, 0)", "localhost," & Sessao.Porta())
        Using cn As New SqlConnection("Data Source=127.0.0.1," & Sessao.Porta() & ";Initial Catalog=DB_Frente;user id=sa;pwd=x")
            cn.Open()
            ' One cancelled item of 2 pieces on 11/10/2019, written straight into DB_Frente.
            Dim cmd As New SqlCommand("insert into det_venda (cod_pro, data, estatus, horario, numvenda, qtd, valor) values ('910900010101', @d, '', 1015, 77, 2, 40)", cn)
            cmd.Parameters.AddWithValue("@d", #11/10/2019#)
            cmd.ExecuteNonQuery()
        End Using
        Abrir(p.VerificaçãoDeVendasCaneladasRemotoToolStripMenuItem)
        Dim c = Sessao.Forms.ConsVendaCanceladaRemota
        ' Selects the last company entry ending in the remote unit's name.
        c.cmbEmpresa.SelectedIndex = c.cmbEmpresa.Items.Cast(Of String).ToList.FindLastIndex(Function(i) i.EndsWith("LOJA REMOTA"))
        c.dtpIni.Value = #11/1/2019#
        c.dtpFim.Value = #11/30/2019#
        c.btnPesquisar.PerformClick()
        Assert.Equal("localhost," & Sessao.Porta(), c.lblIP.Text)
        Assert.Equal(1, c.dgv.RowCount)
        Assert.Equal("2", c.lblQtd.Text)
        ' After the remote search, the program's own connection text still names DB_Adm.
        Assert.Contains("DB_Adm", Sessao.Forms.Login.wcxbanco)
    End Sub

End Class
