' Builds an NF-e XML document from the order shown on the form when the generate button is
' clicked, then writes it to disk and records it. The handler checks the form fields and the
' customer's CPF or CNPJ. It then concatenates the ide, emit, dest, total, transp, cobr, pag and
' infAdic sections into one string, with one det for each grid row whose cell 3 quantity is
' positive. The item loop adds per-row tax values into the form-level fields wTotPis, wTotCofins
' and wTotTrib and the locals wTotICMS and wTotVenda, and the total section reads them after the
' loop. The document is saved twice and a fiscal record is stored. Only when the environment label
' starts with "1" does the handler then advance note numbering, log an adjustment, link the orders
' and load the next note number.
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Win32

Partial Public Class NFe
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' All work sits inside the wEmpreNFe = "S" test, so any other value makes the click do
    ''' nothing, not even the final CarregaGrid call. The steps run in a fixed order: validate,
    ''' build the whole XML string, write both files, save the fiscal record, and only then touch
    ''' numbering and order links.
    ''' </summary>
    Private Sub btnGerar_Click(sender As System.Object, e As System.EventArgs) Handles btnGerar.Click

        If My.Forms.Login.wEmpreNFe = "S" Then

            ' A current grid row whose cell 11 holds more than three characters stops the handler
            ' before any total is reset or the button is disabled.
            If CStr(dgvItens.CurrentRow.Cells(11).Value).Length > 3 Then Exit Sub

            wvisualizaPDF = 0 'Não dá opção de trocar o modo de abertura dos PDF's
            If My.Forms.Login.wwwSTFin = "N" Then Exit Sub 'Verifica se estamos utilizando impostos diferenciados "ST"
            ' The PIS and COFINS totals are form-level fields that the item loop adds into, so
            ' they must be reset here; without this a second note would carry the first note's
            ' totals.
            wTotPis = CStr(0.0)
            wTotCofins = CStr(0.0)

            wvisualizaPDF = 0
            wdados = 0

            ' The button is disabled before validation, and no statement in this handler enables
            ' it again, so every path below leaves it disabled.
            btnGerar.Enabled = False
            ' txtChavNFe receives the access key after a production emission near the end of this
            ' handler, so a key already present means this order was emitted and a second note is
            ' refused.
            If txtChavNFe.Text.Length > 1 Then
                MessageBox.Show("Não será possível gerar esta NFe, pois consta sua existência", "Atenção")
            ElseIf txtNome.Text.Length > 1 And Trim(txtNFeEnd.Text).Length > 5 And Trim(txtNFeMun.Text).Length > 1 And Trim(txtNFeCEP.Text).Length > 4 And _
               Trim(mskCliCNPJ.Text).Length > 12 And CDbl(txtTotal.Text) > 0.0 And lblRazao.Text.Length > 10 And lblIE.Text.Length > 10 And _
                txtUFTransp.Text.Length > 1 And My.Forms.Login.wEmpreNFe = "S" Then

                ' This point is reached only when the name, address, city, CEP, document, a
                ' positive total, issuer name, issuer IE and carrier UF all meet their minimum
                ' lengths. The test uses And rather than AndAlso, so CDbl(txtTotal.Text) is always
                ' evaluated, and a non-numeric total throws instead of failing the test.
                Dim wcont As Integer = 1
                ' Two validator instances are used because the same masked text may be either a
                ' CPF or a CNPJ. The document passes if either check succeeds, or if the mask is
                ' blank with dots or commas as separators.
                Dim cpf As New valida_CNPJ_CPF
                Dim cnpj As New valida_CNPJ_CPF

                cpf.cpf = mskCliCNPJ.Text
                cnpj.cnpj = mskCliCNPJ.Text
                If cpf.isCpfValido Or mskCliCNPJ.Text = "   .   .   -" Or mskCliCNPJ.Text = "   ,   ,   -" Or cnpj.isCnpjValido Then
                    ' Emitindo is shown here and closed only at the end of the success path, so an
                    ' exception anywhere in between leaves it open.
                    Emitindo.Show()

                    Dim vend As New ClnVendas

                    ' wvImp starts at "0", so if the first row has no NCM match it is written back
                    ' as "0.00".
                    Dim wvImp As String = CStr(0)
                    wTotTrib = CStr(0)
                    Dim wTotVenda As String = CStr(0)
                    Dim wTotICMS As Double = 0
                    wTotVenda = CStr(0.0)
                    Dim wDetalhe As String
                    wDetalhe = ""
                    Dim Wxml As String
                    Wxml = ""

                    ' The XML is assembled with single quotes and converted to double quotes once
                    ' it is complete. Names, addresses, districts and cities are XML-escaped; other
                    ' values are concatenated as text.
                    Wxml = Wxml & "<?xml version='1.0' encoding='UTF-8' ?>" & vbCrLf
                    Wxml = Wxml & "<NFe xmlns='http://www.portalfiscal.inf.br/nfe'>" & vbCrLf
                    ' The key is built from "35", the two-digit year and month, the issuer CNPJ
                    ' without dots, slashes, dashes or spaces, "55001", the note number
                    ' zero-padded to nine digits, "1", and the order number padded to eight
                    ' digits, then passed through digito. For note 123 and order 4567 the padded
                    ' parts are "000000123" and "00004567". A note number over nine characters, or
                    ' an order over eight, makes Substring throw. The same expression is repeated
                    ' for cDV, the file names, NNFe, lblNFe and txtChavNFe, so every copy must
                    ' change together.
                    Wxml = Wxml & "   <infNFe Id = 'NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text) & "' versao='" & My.Forms.Login.wLayoutNFe & "'>" & vbCrLf
                    Wxml = Wxml & "      <ide>" & vbCrLf

                    Wxml = Wxml & "         <cUF>35</cUF>" & vbCrLf
                    ' cNF reuses the order number padded to eight digits, the same value that ends
                    ' the key.
                    Wxml = Wxml & "         <cNF>" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text & "</cNF>" & vbCrLf
                    ' natOp is the trimmed combo text, not escaped. The same exact text drives the
                    ' finNFe, NFref, CFOP and payment choices below, so renaming a combo item
                    ' changes all of them.
                    Wxml = Wxml & "         <natOp>" & Trim(cmbNatOper.Text) & "</natOp>" & vbCrLf
                    Wxml = Wxml & "         <mod>55</mod>" & vbCrLf
                    Wxml = Wxml & "         <serie>1</serie>" & vbCrLf
                    Wxml = Wxml & "         <nNF>" & Trim(txtNumNota.Text) & "</nNF>" & vbCrLf

                    ' Both the emission and exit timestamps use the current local time, and the
                    ' "zzz" specifier appends the local UTC offset, for example -03:00.
                    Wxml = Wxml & "         <dhEmi>" & Date.Now.ToString("yyyy-MM-ddTHH:mm:sszzz") & "</dhEmi>" & vbCrLf
                    Wxml = Wxml & "         <dhSaiEnt>" & Date.Now.ToString("yyyy-MM-ddTHH:mm:sszzz") & "</dhSaiEnt>" & vbCrLf

                    Wxml = Wxml & "         <tpNF>1</tpNF>" & vbCrLf
                    ' The destination indicator depends only on the customer UF text: exactly "SP"
                    ' gives 1, and anything else, including lowercase or blank, gives 2.
                    If txtNFeUF.Text <> "SP" Then
                        Wxml = Wxml & "         <idDest>2</idDest>" & vbCrLf
                    Else
                        Wxml = Wxml & "         <idDest>1</idDest>" & vbCrLf
                    End If

                    Wxml = Wxml & "         <cMunFG>" & lblCodCidade.Text & "</cMunFG>" & vbCrLf
                    Wxml = Wxml & "         <tpImp>1</tpImp>" & vbCrLf
                    Wxml = Wxml & "         <tpEmis>1</tpEmis>" & vbCrLf
                    ' cDV is the character at index 43 of the value digito returns, so digito must
                    ' return at least 44 characters or Substring throws.
                    Wxml = Wxml & "         <cDV>" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text).Substring(43, 1) & "</cDV>" & vbCrLf
                    ' tpAmb is the first character of lblCondNFe. The same label is compared in
                    ' full to "2 - Homologação" to insert placeholder names, and by its first
                    ' character "1" to decide whether numbering is advanced.
                    Wxml = Wxml & "         <tpAmb>" & lblCondNFe.Text.Substring(0, 1) & "</tpAmb>" & vbCrLf

                    ' "Devolução de Mercadorias" gives finNFe 4, either remittance nature gives 3,
                    ' and any other text gives 1. The comparisons are exact, so a change in a
                    ' combo item's text changes the purpose written.
                    If cmbNatOper.Text = "Devolução de Mercadorias" Then
                        Wxml = Wxml & "         <finNFe>4</finNFe>" & vbCrLf
                    ElseIf cmbNatOper.Text = "Remessa para troca em Garantia" Or cmbNatOper.Text = "Simples Remessa" Then
                        Wxml = Wxml & "         <finNFe>3</finNFe>" & vbCrLf
                    Else
                        Wxml = Wxml & "         <finNFe>1</finNFe>" & vbCrLf
                    End If

                    If cmbTipCont.Text.Substring(0, 1) = "1" Then
                        Wxml = Wxml & "         <indFinal>0</indFinal>" & vbCrLf ' <indFinal> 0 - nao consumidor final; 1 - consumidor final
                    Else
                        Wxml = Wxml & "         <indFinal>1</indFinal>" & vbCrLf
                    End If

                    ' indPres, like tpAmb, modFrete, indPag and the contributor type, takes the
                    ' first character of its control's text, so each combo item must start with
                    ' its code digit.
                    Wxml = Wxml & "         <indPres>" & cmbIndPres.Text.Substring(0, 1) & "</indPres>" & vbCrLf
                    Wxml = Wxml & "         <procEmi>0</procEmi>" & vbCrLf ' <!-- Processo de emissão da NFe: 0- emissão de NF-e com aplicativo do contribuinte-->
                    Wxml = Wxml & "         <verProc>3.10.86</verProc>" & vbCrLf

                    ' Up to three referenced keys are written, only for the return and remittance
                    ' natures, and only when the field holds more than 40 characters. Spaces are
                    ' removed, so a key typed in groups is accepted.
                    If cmbNatOper.Text = "Devolução de Mercadorias" Or cmbNatOper.Text = "Remessa para troca em Garantia" Or cmbNatOper.Text = "Simples Remessa" Then
                        If txtNFRef1.Text.Length > 40 Then
                            Wxml = Wxml & "            <NFref>" & vbCrLf
                            Wxml = Wxml & "               <refNFe>" & txtNFRef1.Text.Replace(" ", "") & "</refNFe>" & vbCrLf
                            Wxml = Wxml & "            </NFref>" & vbCrLf
                        End If
                        If txtNFRef2.Text.Length > 40 Then
                            Wxml = Wxml & "            <NFref>" & vbCrLf
                            Wxml = Wxml & "               <refNFe>" & txtNFRef2.Text.Replace(" ", "") & "</refNFe>" & vbCrLf
                            Wxml = Wxml & "            </NFref>" & vbCrLf
                        End If
                        If txtNFRef3.Text.Length > 40 Then
                            Wxml = Wxml & "            <NFref>" & vbCrLf
                            Wxml = Wxml & "               <refNFe>" & txtNFRef3.Text.Replace(" ", "") & "</refNFe>" & vbCrLf
                            Wxml = Wxml & "            </NFref>" & vbCrLf
                        End If

                    End If

                    Wxml = Wxml & "      </ide>" & vbCrLf
                    Wxml = Wxml & "      <emit>" & vbCrLf
                    ' The issuer CNPJ is reduced to digits with the same separator cleanup used
                    ' inside the key, so both always carry the same number.
                    Wxml = Wxml & "         <CNPJ>" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</CNPJ>" & vbCrLf
                    ' SecurityElement.Escape replaces &, <, >, double quote and apostrophe with
                    ' entities, so these values are not changed by the apostrophe-to-quote
                    ' replacement at the end.
                    Wxml = Wxml & "         <xNome>" & Security.SecurityElement.Escape(Trim(lblRazao.Text)) & "</xNome>" & vbCrLf
                    Wxml = Wxml & "         <xFant>" & Security.SecurityElement.Escape(Trim(lblRazao.Text)) & "</xFant>" & vbCrLf
                    Wxml = Wxml & "         <enderEmit>" & vbCrLf
                    Wxml = Wxml & "            <xLgr>" & Security.SecurityElement.Escape(Trim(lblEndereco.Text)) & "</xLgr>" & vbCrLf
                    Wxml = Wxml & "            <nro>.</nro>" & vbCrLf
                    Wxml = Wxml & "            <xCpl>0</xCpl>" & vbCrLf
                    Wxml = Wxml & "            <xBairro>" & Security.SecurityElement.Escape(lblBairro.Text) & "</xBairro>" & vbCrLf
                    Wxml = Wxml & "            <cMun>" & lblCodCidade.Text & "</cMun>" & vbCrLf
                    Wxml = Wxml & "            <xMun>" & Security.SecurityElement.Escape(lblCidade.Text) & "</xMun>" & vbCrLf
                    Wxml = Wxml & "            <UF>SP</UF>" & vbCrLf
                    Wxml = Wxml & "            <CEP>" & lblCEP.Text.Replace(" ", "").Replace("-", "") & "</CEP>" & vbCrLf
                    Wxml = Wxml & "            <cPais>1058</cPais>" & vbCrLf
                    Wxml = Wxml & "            <xPais>Brasil</xPais>" & vbCrLf
                    ' Parentheses, dashes and spaces are stripped from the issuer phone, and the
                    ' element is written only when more than three characters remain.
                    If lblTelefone.Text.Replace(")", "").Replace("(", "").Replace("-", "").Replace(" ", "").Replace("-", "").Length > 3 Then
                        Wxml = Wxml & "            <fone>" & lblTelefone.Text.Replace(")", "").Replace("(", "").Replace("-", "").Replace(" ", "").Replace("-", "") & "</fone>" & vbCrLf
                    End If
                    Wxml = Wxml & "         </enderEmit>" & vbCrLf
                    Wxml = Wxml & "         <IE>" & lblIE.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</IE>" & vbCrLf
                    ' IM and CNAE are written together, and only when the trimmed CNAE label has
                    ' more than three characters. The IM label is not checked on its own.
                    If Trim(lblCNAE.Text).Length > 3 Then
                        Wxml = Wxml & "         <IM>" & lblIM.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</IM>" & vbCrLf
                        Wxml = Wxml & "         <CNAE>" & lblCNAE.Text & "</CNAE>" & vbCrLf
                    End If
                    Wxml = Wxml & "         <CRT>1</CRT>" & vbCrLf
                    Wxml = Wxml & "      </emit>" & vbCrLf

                    ' An empty <dest /> is written when fewer than nine characters remain after
                    ' removing separators, as with a blank mask. Otherwise the full recipient
                    ' block follows.
                    If Trim(mskCliCNPJ.Text).Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "").Length < 9 Then
                        Wxml = Wxml & "      <dest />" & vbCrLf
                    Else
                        Wxml = Wxml & "      <dest>" & vbCrLf
                        ' The trimmed mask length decides between CNPJ and CPF. A CNPJ mask such
                        ' as "00.000.000/0000-00" has 18 characters and a CPF mask such as
                        ' "000.000.000-00" has 14, so the split at 16 separates them.
                        If Len(Trim(mskCliCNPJ.Text)) > 16 Then
                            Wxml = Wxml & "         <CNPJ>" & mskCliCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</CNPJ>" & vbCrLf
                        Else
                            Wxml = Wxml & "         <CPF>" & mskCliCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</CPF>" & vbCrLf
                        End If

                        ' In the test environment the recipient name is replaced by the fixed
                        ' homologation text, and the same substitution is made for each product
                        ' code below.
                        If lblCondNFe.Text = "2 - Homologação" Then
                            Wxml = Wxml & "         <xNome>NF-E EMITIDA EM AMBIENTE DE HOMOLOGACAO - SEM VALOR FISCAL</xNome>" & vbCrLf
                        Else
                            ' Before escaping, runs of two spaces are deleted, "&" becomes "e",
                            ' and apostrophes and double quotes are dropped.
                            Wxml = Wxml & "         <xNome>" & Security.SecurityElement.Escape(Trim(txtNome.Text.Replace("  ", "").Replace("&", "e").Replace("'", "").Replace("""", ""))) & "</xNome>" & vbCrLf
                        End If

                        Wxml = Wxml & "         <enderDest>" & vbCrLf
                        Wxml = Wxml & "            <xLgr>" & Security.SecurityElement.Escape(Trim(txtNFeEnd.Text.Replace("&", "e").Replace("'", "").Replace("""", ""))) & "</xLgr>" & vbCrLf
                        Wxml = Wxml & "            <nro>0</nro>" & vbCrLf
                        Wxml = Wxml & "            <xCpl>0</xCpl>" & vbCrLf
                        Wxml = Wxml & "            <xBairro>" & Security.SecurityElement.Escape(Trim(txtNFeBai.Text.Replace("  ", ""))) & "</xBairro>" & vbCrLf
                        ' The municipality code is copied as typed, while the city name and UF
                        ' have double spaces removed and the city name is escaped.
                        Wxml = Wxml & "            <cMun>" & txtNFeCMu.Text & "</cMun>" & vbCrLf
                        Wxml = Wxml & "            <xMun>" & Security.SecurityElement.Escape(Trim(txtNFeMun.Text.Replace("  ", ""))) & "</xMun>" & vbCrLf
                        Wxml = Wxml & "            <UF>" & Trim(txtNFeUF.Text.Replace("  ", "")) & "</UF>" & vbCrLf
                        Wxml = Wxml & "            <CEP>" & txtNFeCEP.Text.Replace("-", "").Replace(" ", "") & "</CEP>" & vbCrLf
                        Wxml = Wxml & "            <cPais>1058</cPais>" & vbCrLf
                        Wxml = Wxml & "            <xPais>Brasil</xPais>" & vbCrLf
                        If Trim(txtNFeTel.Text).Length > 5 Then
                            Wxml = Wxml & "            <fone>" & Trim(txtNFeTel.Text).Replace(" ", "").Replace("-", "").Replace("(", "").Replace(")", "") & "</fone>" & vbCrLf
                        End If
                        Wxml = Wxml & "         </enderDest>" & vbCrLf

                        ' Type code "1" writes indIEDest 1 followed by the recipient IE. Any other
                        ' first character is copied as indIEDest and no IE element is written.
                        If cmbTipCont.Text.Substring(0, 1) = "1" Then
                            Wxml = Wxml & "         <indIEDest>1</indIEDest>" & vbCrLf
                            Wxml = Wxml & "         <IE>" & Trim(txtNFeIE.Text) & "</IE>" & vbCrLf
                        Else
                            Wxml = Wxml & "         <indIEDest>" & cmbTipCont.Text.Substring(0, 1) & "</indIEDest>" & vbCrLf
                        End If

                        Wxml = Wxml & "      </dest>" & vbCrLf
                    End If
                    wdados = 0
                    ' wdados is a form-level field used as the row index here and again in the
                    ' order-linking loop, so it is reset before each loop.
                    While wdados <= dgvItens.RowCount - 1

                        Dim ncm As New ClnProduto
                        Dim rsncm As SqlDataReader
                        ' Each row's NCM in cell 6 is looked up, and its impost1 percentage gives
                        ' an approximate tax for that row.
                        rsncm = ncm.PesqNCM(CStr(dgvItens.Rows(wdados).Cells(6).Value))
                        If rsncm.Read Then

                            Try
                                ' wvImp is the cell 3 value times impost1/100, for example 4 ×
                                ' 12.5 / 100 = 0.50, and the same product is added to wTotTrib.
                                ' When no NCM row is read, wvImp keeps the previous row's value.
                                wvImp = Format(CDbl(dgvItens.Rows(wdados).Cells(3).Value) * CDbl(rsncm("impost1") / 100), "##,##0.00")
                                wTotTrib = wTotTrib + (dgvItens.Rows(wdados).Cells(3).Value * CDbl(rsncm("impost1") / 100))
                            Catch ex As Exception
                                wvImp = "0.00"
                            End Try
                        End If

                        If CDbl(wvImp) = 0.0 Then wvImp = "0.00"

                        ' Rows whose cell 3 value is zero or negative produce no det and add
                        ' nothing to vProd. nItem comes from the grid index, so such a row leaves
                        ' a gap in the item numbers.
                        If dgvItens.Rows(wdados).Cells(3).Value > 0 Then
                            Wxml = Wxml & "      <det nItem='" & CStr(wdados + 1) & "'>" & vbCrLf
                            Wxml = Wxml & "         <prod>" & vbCrLf

                            If lblCondNFe.Text = "2 - Homologação" Then
                                Wxml = Wxml & "            <cProd>NF-E EMITIDA EM AMBIENTE DE HOMOLOGACAO - SEM VALOR FISCAL</cProd>" & vbCrLf
                            Else
                                ' Outside the test environment the product code is cell 9 when it
                                ' is not empty and cell 1 otherwise, with "&" turned into "e" and
                                ' apostrophes removed.
                                If CStr(dgvItens.Rows(wdados).Cells(9).Value) <> "" Then
                                    Wxml = Wxml & "            <cProd>" & Trim(CStr(dgvItens.Rows(wdados).Cells(9).Value).Replace("&", "e").Replace("'", "")) & "</cProd>" & vbCrLf
                                Else
                                    Wxml = Wxml & "            <cProd>" & Trim(CStr(dgvItens.Rows(wdados).Cells(1).Value).Replace("&", "e").Replace("'", "")) & "</cProd>" & vbCrLf
                                End If
                            End If

                            Wxml = Wxml & "            <cEAN/>" & vbCrLf
                            Wxml = Wxml & "            <xProd>" & CStr(dgvItens.Rows(wdados).Cells(2).Value).Replace("  ", "").Replace("&", "e").Replace("""", "") & "</xProd>" & vbCrLf

                            '            <!--NCM: Codigo NCM. 
                            'Obrigatório informar quando - a operação envolver mercadorias classificadas na NCM. 
                            'Facultativo para serviços. Informar 0 (zero) para itens sem previsão de NCM -->
                            Wxml = Wxml & "            <NCM>" & CStr(dgvItens.Rows(wdados).Cells(6).Value) & "</NCM>" & vbCrLf

                            ' Returns take the first four characters of cell 7, which must hold at
                            ' least four characters. The two remittances give 6949 outside SP and
                            ' 5949 inside, and asset sales give 6551 or 5551. Any other nature
                            ' gives 5102 in SP, and outside SP gives 6102 for type code "1" or
                            ' 6108 otherwise.
                            If cmbNatOper.Text = "Devolução de Mercadorias" Then
                                Wxml = Wxml & "            <CFOP>" & CStr(dgvItens.Rows(wdados).Cells(7).Value).Substring(0, 4) & "</CFOP>" & vbCrLf
                            ElseIf cmbNatOper.Text = "Remessa para troca em Garantia" Or cmbNatOper.Text = "Simples Remessa" Then
                                If txtNFeUF.Text <> "SP" Then
                                    Wxml = Wxml & "            <CFOP>6949</CFOP>" & vbCrLf
                                Else
                                    Wxml = Wxml & "            <CFOP>5949</CFOP>" & vbCrLf
                                End If
                            ElseIf cmbNatOper.Text = "Venda de Ativo Imobilizado" Then
                                If txtNFeUF.Text <> "SP" Then
                                    Wxml = Wxml & "            <CFOP>6551</CFOP>" & vbCrLf
                                Else
                                    Wxml = Wxml & "            <CFOP>5551</CFOP>" & vbCrLf
                                End If
                            Else
                                If txtNFeUF.Text <> "SP" Then
                                    If cmbTipCont.Text.Substring(0, 1) <> "1" Then
                                        Wxml = Wxml & "            <CFOP>6108</CFOP>" & vbCrLf
                                    Else
                                        Wxml = Wxml & "            <CFOP>6102</CFOP>" & vbCrLf
                                    End If
                                Else
                                    Wxml = Wxml & "            <CFOP>5102</CFOP>" & vbCrLf
                                End If
                            End If

                            Wxml = Wxml & "            <uCom>UN</uCom>" & vbCrLf
                            Wxml = Wxml & "            <qCom>" & CStr(dgvItens.Rows(wdados).Cells(3).Value).Replace(",", ".") & "00</qCom>" & vbCrLf
                            ' These conversions expect a culture with a comma decimal separator
                            ' and dot grouping, as pt-BR has. With "####0.00" only the comma
                            ' becomes a dot. With "##,##0.00" the grouping dot is dropped first,
                            ' so 1234.5 formats as "1.234,50" and ends as "1234.50".
                            Wxml = Wxml & "            <vUnCom>" & Format(dgvItens.Rows(wdados).Cells(4).Value, "####0.00").Replace(",", ".") & "</vUnCom>" & vbCrLf
                            Wxml = Wxml & "            <vProd>" & Format(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value, "##,##0.00").Replace(".", "").Replace(",", ".") & "</vProd>" & vbCrLf
                            Wxml = Wxml & "            <cEANTrib/>" & vbCrLf
                            Wxml = Wxml & "            <uTrib>UN</uTrib>" & vbCrLf
                            Wxml = Wxml & "            <qTrib>" & CStr(dgvItens.Rows(wdados).Cells(3).Value).Replace(",", ".") & "00</qTrib>" & vbCrLf
                            Wxml = Wxml & "            <vUnTrib>" & Format(dgvItens.Rows(wdados).Cells(4).Value, "####0.00").Replace(",", ".") & "</vUnTrib>" & vbCrLf

                            Wxml = Wxml & "            <indTot>1</indTot>" & vbCrLf

                            Wxml = Wxml & "         </prod>" & vbCrLf
                            Wxml = Wxml & "         <imposto>" & vbCrLf
                            Wxml = Wxml & "            <ICMS>" & vbCrLf

                            ' ICMSSN900 is used only for a return with the ICMS box checked and a
                            ' positive rate in cell 8. vICMS is price × quantity × rate / 100, for
                            ' example 10.00 × 5 × 18 / 100 = 9.00, and that value is added to
                            ' wTotICMS for the totals.
                            If cmbNatOper.Text = "Devolução de Mercadorias" And chkICM.Checked = True And dgvItens.Rows(wdados).Cells(8).Value > 0 Then
                                Wxml = Wxml & "               <ICMSSN900>" & vbCrLf
                                Wxml = Wxml & "                  <orig>0</orig>" & vbCrLf
                                Wxml = Wxml & "                  <CSOSN>900</CSOSN>" & vbCrLf
                                Wxml = Wxml & "                  <modBC>3</modBC>" & vbCrLf
                                'Informar na constituição da NF-e a tributação integral, inclusive ICMS com alíquota zero ou CSOSN 102, 202 ou 500, 
                                'conforme o caso, quando se referirem a mercadorias enquadradas no regime de substituição tributária 
                                Wxml = Wxml & "                  <vBC>" & Format(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value, "##,##0.00").Replace(".", "").Replace(",", ".") & "</vBC>" & vbCrLf
                                Wxml = Wxml & "                  <pICMS>" & Format(dgvItens.Rows(wdados).Cells(8).Value, "####0.00").Replace(",", ".") & "</pICMS>" & vbCrLf
                                Wxml = Wxml & "                  <vICMS>" & Format(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value * dgvItens.Rows(wdados).Cells(8).Value / 100, "####0.00").Replace(",", ".") & "</vICMS>" & vbCrLf
                                wTotICMS = wTotICMS + CDbl(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value * dgvItens.Rows(wdados).Cells(8).Value / 100)
                                Wxml = Wxml & "               </ICMSSN900>" & vbCrLf
                            Else
                                ' Every other item is written as ICMSSN102, with only orig and the
                                ' CSOSN text taken from lblICMS.
                                Wxml = Wxml & "               <ICMSSN102>" & vbCrLf
                                Wxml = Wxml & "                  <orig>0</orig>" & vbCrLf

                                Wxml = Wxml & "                  <CSOSN>" & lblICMS.Text & "</CSOSN>" & vbCrLf
                                Wxml = Wxml & "               </ICMSSN102>" & vbCrLf
                            End If
                            Wxml = Wxml & "            </ICMS>" & vbCrLf
                            ' The IPI group always carries enquadramento 999 and the CST
                            ' configured on the login form.
                            Wxml = Wxml & "            <IPI>" & vbCrLf
                            Wxml = Wxml & "               <cEnq>999</cEnq>" & vbCrLf
                            Wxml = Wxml & "               <IPINT>" & vbCrLf
                            Wxml = Wxml & "                  <CST>" & Trim(My.Forms.Login.wEmpIPINFe) & "</CST>" & vbCrLf  '06   Entradas Tributada porém com Isenção da Incidencia
                            Wxml = Wxml & "               </IPINT>" & vbCrLf
                            Wxml = Wxml & "            </IPI>" & vbCrLf
                            Wxml = Wxml & "            <PIS>" & vbCrLf

                            ' lblPIS.Text is converted to a number for this comparison, so a
                            ' non-numeric label throws. A CST below 10 gives PISNT with only the
                            ' CST. A CST of 10 or more gives PISOutr with base, rate and value,
                            ' and only that branch adds to wTotPis.
                            If lblPIS.Text < 10.0 Then
                                Wxml = Wxml & "               <PISNT>" & vbCrLf
                                Wxml = Wxml & "                  <CST>" & lblPIS.Text & "</CST> " & vbCrLf
                                Wxml = Wxml & "               </PISNT>" & vbCrLf
                            Else
                                ' With unit price 50.00, quantity 4 and rate 1.65, the base is
                                ' 200.00, pPIS is "1.6500" and vPIS is 3.30.
                                Wxml = Wxml & "               <PISOutr>" & vbCrLf
                                Wxml = Wxml & "                  <CST>" & lblPIS.Text & "</CST> " & vbCrLf
                                Wxml = Wxml & "                  <vBC>" & Format(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value, "##,##0.00").Replace(".", "").Replace(",", ".") & "</vBC> " & vbCrLf
                                'Resolução 5 de 22/07/2015
                                Wxml = Wxml & "                  <pPIS>" & Format(CDbl(lblAliqPIS.Text), "####0.0000").Replace(",", ".") & "</pPIS> " & vbCrLf
                                'Resolução 5 de 22/07/2015
                                Wxml = Wxml & "                  <vPIS>" & Format(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value * (CDbl(lblAliqPIS.Text) / 100.0), "##,##0.00").Replace(".", "").Replace(",", ".") & "</vPIS> " & vbCrLf
                                Wxml = Wxml & "               </PISOutr>" & vbCrLf
                                wTotPis = wTotPis + (dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value * (CDbl(lblAliqPIS.Text) / 100.0))
                            End If

                            Wxml = Wxml & "            </PIS>" & vbCrLf
                            Wxml = Wxml & "            <COFINS>" & vbCrLf
                            ' COFINS follows the PIS rule: below 10 gives COFINSNT, otherwise
                            ' COFINSOutr uses the lblAliqCOFINS rate, and wTotCofins grows only in
                            ' that branch.
                            If lblCOFINS.Text < 10.0 Then
                                Wxml = Wxml & "               <COFINSNT>" & vbCrLf
                                Wxml = Wxml & "                  <CST>" & lblCOFINS.Text & "</CST> " & vbCrLf
                                Wxml = Wxml & "               </COFINSNT>" & vbCrLf
                            Else
                                Wxml = Wxml & "               <COFINSOutr>" & vbCrLf
                                Wxml = Wxml & "                  <CST>" & lblCOFINS.Text & "</CST> " & vbCrLf
                                Wxml = Wxml & "                  <vBC>" & Format(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value, "##,##0.00").Replace(".", "").Replace(",", ".") & "</vBC> " & vbCrLf
                                'Resolução 5 de 22/07/2015
                                Wxml = Wxml & "                  <pCOFINS>" & Format(CDbl(lblAliqCOFINS.Text), "####0.0000").Replace(",", ".") & "</pCOFINS> " & vbCrLf
                                'Resolução 5 de 22/07/2015
                                Wxml = Wxml & "                  <vCOFINS>" & Format(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value * (CDbl(lblAliqCOFINS.Text) / 100.0), "##,##0.00").Replace(".", "").Replace(",", ".") & "</vCOFINS> " & vbCrLf
                                Wxml = Wxml & "               </COFINSOutr>" & vbCrLf
                                wTotCofins = wTotCofins + (dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value * (CDbl(lblAliqCOFINS.Text) / 100.0))
                            End If
                            Wxml = Wxml & "            </COFINS>" & vbCrLf
                            Wxml = Wxml & "         </imposto>" & vbCrLf
                            Wxml = Wxml & "      </det>" & vbCrLf

                            ' wTotVenda is a String, so each addition converts it to a number and
                            ' back to text, and the total section converts it again with CDbl.
                            wTotVenda = wTotVenda + (dgvItens.Rows(wdados).Cells(3).Value * dgvItens.Rows(wdados).Cells(4).Value)

                        End If

                        wdados = wdados + 1
                    End While

                    Wxml = Wxml & "      <total>" & vbCrLf
                    Wxml = Wxml & "         <ICMSTot>" & vbCrLf

                    ' For a return with ICMS checked, the total base is the whole note total from
                    ' txtTotal rather than a sum of the ICMSSN900 rows, while vICMS is the sum
                    ' collected in wTotICMS. Otherwise both are zero.
                    If cmbNatOper.Text = "Devolução de Mercadorias" And chkICM.Checked = True Then
                        Wxml = Wxml & "            <vBC>" & txtTotal.Text.Replace(".", "").Replace(",", ".") & "</vBC>" & vbCrLf
                        Wxml = Wxml & "            <vICMS>" & Format(wTotICMS, "####0.00").Replace(",", ".") & "</vICMS>" & vbCrLf
                    Else
                        Wxml = Wxml & "            <vBC>0.00</vBC>" & vbCrLf
                        Wxml = Wxml & "            <vICMS>0.00</vICMS>" & vbCrLf
                    End If

                    Wxml = Wxml & "            <vICMSDeson>0.00</vICMSDeson>" & vbCrLf
                    '          <!-- Valor total dos impostos , serviço, produtos, frete etc (não se deve incluir impostos de importação, IPI e ICMS pois estes aparecem em separado no total da NF-e) -->

                    Wxml = Wxml & "            <vFCPUFDest>0.00</vFCPUFDest>" & vbCrLf
                    Wxml = Wxml & "            <vICMSUFDest>0.00</vICMSUFDest>" & vbCrLf
                    Wxml = Wxml & "            <vICMSUFRemet>0.00</vICMSUFRemet>" & vbCrLf
                    Wxml = Wxml & "            <vFCP>0.00</vFCP>" & vbCrLf
                    Wxml = Wxml & "            <vBCST>0.00</vBCST>" & vbCrLf
                    Wxml = Wxml & "            <vST>0.00</vST>" & vbCrLf
                    Wxml = Wxml & "            <vFCPST>0.00</vFCPST>" & vbCrLf
                    Wxml = Wxml & "            <vFCPSTRet>0.00</vFCPSTRet>" & vbCrLf

                    ' vProd is the sum of price × quantity over the written rows, while vNF,
                    ' vOrig, vLiq and vPag come from txtTotal. The two agree only when txtTotal
                    ' matches the grid.
                    Wxml = Wxml & "            <vProd>" & Format(CDbl(wTotVenda), "####0.00").Replace(",", ".") & "</vProd>" & vbCrLf
                    Wxml = Wxml & "            <vFrete>0.00</vFrete>" & vbCrLf
                    Wxml = Wxml & "            <vSeg>0.00</vSeg>" & vbCrLf
                    Wxml = Wxml & "            <vDesc>0.00</vDesc>" & vbCrLf
                    Wxml = Wxml & "            <vII>0.00</vII>" & vbCrLf
                    Wxml = Wxml & "            <vIPI>0.00</vIPI>" & vbCrLf
                    Wxml = Wxml & "            <vIPIDevol>0.00</vIPIDevol>" & vbCrLf

                    ' wTotPis and wTotCofins stay at zero when every row used the NT groups.
                    Wxml = Wxml & "            <vPIS>" & Format(CDbl(wTotPis), "####0.00").Replace(".", "").Replace(",", ".") & "</vPIS>" & vbCrLf
                    Wxml = Wxml & "            <vCOFINS>" & Format(CDbl(wTotCofins), "####0.00").Replace(".", "").Replace(",", ".") & "</vCOFINS>" & vbCrLf

                    Wxml = Wxml & "            <vOutro>0.00</vOutro>" & vbCrLf
                    Wxml = Wxml & "            <vNF>" & Format(CDbl(txtTotal.Text), "####0.00").Replace(".", "").Replace(",", ".") & "</vNF>" & vbCrLf
                    Wxml = Wxml & "         </ICMSTot>" & vbCrLf
                    Wxml = Wxml & "      </total>" & vbCrLf
                    Wxml = Wxml & "      <transp>" & vbCrLf
                    ' The freight mode is the first character of the freight combo.
                    Wxml = Wxml & "         <modFrete>" & cmbFrete.Text.Substring(0, 1) & "</modFrete>" & vbCrLf
                    Wxml = Wxml & "         <transporta>" & vbCrLf

                    ' Carrier CNPJ, name, IE, address and city are written only when the carrier
                    ' CNPJ has more than three characters after removing separators. UF is always
                    ' written, which is why the validation at the top requires txtUFTransp.
                    If mskCNPJTransp.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "").Length > 3 Then
                        Wxml = Wxml & "            <CNPJ>" & mskCNPJTransp.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</CNPJ>" & vbCrLf
                        Wxml = Wxml & "            <xNome>" & Security.SecurityElement.Escape(Trim(txtRazaoTransp.Text.Replace("&", "e"))) & "</xNome>" & vbCrLf
                        Wxml = Wxml & "            <IE>" & txtIETransp.Text.Replace(".", "").Replace(" ", "") & "</IE>" & vbCrLf
                        Wxml = Wxml & "            <xEnder>" & Security.SecurityElement.Escape(Trim(txtEndTransp.Text.Replace("&", "e"))) & "</xEnder>" & vbCrLf
                        Wxml = Wxml & "            <xMun>" & Security.SecurityElement.Escape(Trim(txtCidTransp.Text.Replace("&", "e"))) & "</xMun>" & vbCrLf
                    End If

                    Wxml = Wxml & "            <UF>" & Trim(txtUFTransp.Text) & "</UF>" & vbCrLf
                    Wxml = Wxml & "         </transporta>" & vbCrLf

                    ' The volume block appears only for a positive weight. Net and gross weight
                    ' are both the same entered value.
                    If IsNumeric(txtPeso.Text) AndAlso CDbl(txtPeso.Text) > 0 Then
                        Wxml = Wxml & "         <vol>" & vbCrLf
                        Wxml = Wxml & "            <qVol>" & txtVolumes.Text & "</qVol>" & vbCrLf
                        Wxml = Wxml & "            <esp>VOLUME</esp>" & vbCrLf
                        ' Both weights use three decimals with a dot, so 12,5 typed under pt-BR is
                        ' written as 12.500.
                        Wxml = Wxml & "            <pesoL>" & Format(CDbl(txtPeso.Text), "####0.000").Replace(",", ".") & "</pesoL>" & vbCrLf
                        Wxml = Wxml & "            <pesoB>" & Format(CDbl(txtPeso.Text), "####0.000").Replace(",", ".") & "</pesoB>" & vbCrLf
                        Wxml = Wxml & "         </vol>" & vbCrLf
                    End If

                    Wxml = Wxml & "      </transp>" & vbCrLf

                    Wxml = Wxml & "      <cobr>" & vbCrLf
                    Wxml = Wxml & "         <fat>" & vbCrLf
                    ' The bill number is the note number, and both original and net values are the
                    ' full total with a zero discount.
                    Wxml = Wxml & "            <nFat>" & txtNumNota.Text & "</nFat>" & vbCrLf
                    Wxml = Wxml & "            <vOrig>" & Format(CDbl(txtTotal.Text), "####0.00").Replace(",", ".") & "</vOrig>" & vbCrLf
                    Wxml = Wxml & "            <vDesc>0.00</vDesc>" & vbCrLf
                    Wxml = Wxml & "            <vLiq>" & Format(CDbl(txtTotal.Text), "####0.00").Replace(",", ".") & "</vLiq>" & vbCrLf
                    Wxml = Wxml & "         </fat>" & vbCrLf
                    Wxml = Wxml & "      </cobr>" & vbCrLf
                    Wxml = Wxml & "      <pag>" & vbCrLf
                    Wxml = Wxml & "         <detPag>" & vbCrLf
                    ' Return and remittance natures write payment type 90 with zero value and no
                    ' indPag. Other natures write indPag from the combo's first character, type 01
                    ' and the full total.
                    If cmbNatOper.Text = "Devolução de Mercadorias" Or cmbNatOper.Text = "Remessa para troca em Garantia" Or cmbNatOper.Text = "Simples Remessa" Then
                        Wxml = Wxml & "            <tPag>90</tPag>" & vbCrLf
                        Wxml = Wxml & "            <vPag>0.00</vPag>" & vbCrLf
                    Else
                        Wxml = Wxml & "            <indPag>" & cmbIndPag.Text.Substring(0, 1) & "</indPag>" & vbCrLf
                        Wxml = Wxml & "            <tPag>01</tPag>" & vbCrLf
                        Wxml = Wxml & "            <vPag>" & Format(CDbl(txtTotal.Text), "####0.00").Replace(",", ".") & "</vPag>" & vbCrLf
                    End If
                    Wxml = Wxml & "         </detPag>" & vbCrLf
                    Wxml = Wxml & "      </pag>" & vbCrLf

                    ' infAdic is always written. When a CSRT is configured, the technical-responsible
                    ' block follows it.
                    Wxml = Wxml & "      <infAdic>" & vbCrLf
                    ' infCpl joins the observation and the complement, with "&" turned into "e"
                    ' and apostrophes removed so none become double quotes at the final
                    ' replacement.
                    Wxml = Wxml & "         <infCpl>" & Trim(txtNFeObs.Text.Replace("&", "e").Replace("'", "") & " " & Trim(txtComplemento.Text.Replace("&", "e").Replace("'", ""))) & "</infCpl>" & vbCrLf
                    Wxml = Wxml & "      </infAdic>" & vbCrLf
                    ' The responsible-technician block is added only when the login form's CSRT
                    ' value has more than ten characters, and its hash is copied as stored.
                    If My.Forms.Login.wCSRT.Length > 10 Then
                        Wxml = Wxml & "      <infRespTec>" & vbCrLf
                        Wxml = Wxml & "         <CNPJ>12345678000190</CNPJ>" & vbCrLf
                        Wxml = Wxml & "         <xContato>Suporte</xContato>" & vbCrLf
                        Wxml = Wxml & "         <email>suporte@empresa.example</email>" & vbCrLf
                        Wxml = Wxml & "         <fone>11900000000</fone>" & vbCrLf
                        Wxml = Wxml & "         <hashCSRT>" & My.Forms.Login.wCSRT & "</hashCSRT>" & vbCrLf
                        Wxml = Wxml & "      </infRespTec>" & vbCrLf
                    End If

                    Wxml = Wxml & "   </infNFe>" & vbCrLf
                    Wxml = Wxml & "</NFe>" & vbCrLf
                    ' Every apostrophe in the string is replaced, not only the attribute
                    ' delimiters. Values passed through SecurityElement.Escape carry &apos;
                    ' instead and are unaffected.
                    Wxml = Replace(Wxml, "'", Chr(34))
                    ' The first copy goes to the executable folder as NFe plus the key plus
                    ' ".xml", written with StreamWriter's default UTF-8 encoding, which matches
                    ' the declaration.
                    Dim sw As StreamWriter = New StreamWriter(Application.StartupPath & "\NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text) & ".xml")

                    'Se existe rede local, já copia para o caminho final
                    Dim sw1 As StreamWriter

                    ' The second copy goes to wLocalNFe, then the issuer CNPJ digits, then Envio.
                    ' The connectivity check picks the suffix: "-nfe.xml" when it reports a
                    ' connection and "-env-dpec.xml" otherwise. StreamWriter does not create
                    ' folders, so that path must already exist.
                    If vend.ExiteConexaoInternet("http://www.google.com") = True Then
                        sw1 = New StreamWriter(My.Forms.Login.wLocalNFe & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Envio\NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text) & "-nfe.xml")
                    Else
                        sw1 = New StreamWriter(My.Forms.Login.wLocalNFe & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Envio\NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text) & "-env-dpec.xml")
                    End If
                    ' Both files are created only here, once the whole document is built, so a failure
                    ' while building it leaves no empty file open.
                    sw.Write(Wxml)
                    sw.Close()
                    sw1.Write(Wxml)
                    sw1.Close()


                    ' The fiscal record stores the user, "NFe" plus the key, the document with its
                    ' mask, the note number, the total text and the current time, with discount
                    ' "0" and empty CFOP and control.
                    Dim reg As New ClnVendas
                    With reg
                        .Usuario = My.Forms.Login.UsernameTextBox.Text
                        .NNFe = "NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text)
                        .Documento = mskCliCNPJ.Text
                        .NumPedido = txtNumNota.Text
                        .valor = txtTotal.Text
                        .DescontoV = CStr(0)
                        .CFOP = ""
                        .Nome = txtNome.Text
                        .Controle = ""
                        .Data = Date.Now
                    End With
                    ' A failure saving the fiscal record is shown. The XML is already written, so the
                    ' handler continues to numbering and order links and the number is not reused.
                    Try
                        reg.GravarRegFiscal()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Registro fiscal não gravado", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' lblNFe shows the key in every environment, while txtChavNFe, which blocks
                    ' regeneration, is set only in production below.
                    lblNFe.Text = "NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text)

                    ' Store numbering, the adjustment log, the order links and the next number are
                    ' updated only when the environment label starts with "1". A test emission
                    ' leaves txtNumNota as it was.
                    If lblCondNFe.Text.Substring(0, 1) = "1" Then

                        'Atualizar Lojas da Empresa Grava ultimo numero do Pedido
                        Dim mLoj As New ClnVendas
                        ' AtuNumNfeLojas receives the issuer CNPJ label text with its mask.
                        mLoj.AtuNumNfeLojas(lblCNPJ.Text)

                        MessageBox.Show("NFe " & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text) & " Confirmada", "NFe", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        'Gravar Acerto
                        Dim bAcer As New ClnAcerto
                        With bAcer
                            .Usuario = My.Forms.Login.UsernameTextBox.Text
                            .Data = Date.Now
                            .Qtd = 0
                            .Observacao = "NFe " & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtPedido.Text & " Gerada por " & My.Forms.Login.UsernameTextBox.Text
                        End With
                        bAcer.Gravar()

                        ' Setting txtChavNFe makes the check at the top refuse another emission
                        ' for this order while the field keeps this text.
                        Me.txtChavNFe.Text = "NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text)


                        Dim vend1 As New ClnVendas

                        Dim drp1 As SqlDataReader = vend1.VerifiEmp("")
                        wdados = 0
                        ' Every grid row, including those skipped in the XML, is linked through
                        ' its cell 0 value to the key, with the first natOp character as order
                        ' type and the note number as sequence. A failure shows a message and the
                        ' loop moves on to the next row.
                        While wdados <= dgvItens.RowCount - 1
                            Try

                                With vend1
                                    .NNFe = "NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text)
                                    .TipoPedido = cmbNatOper.Text.Substring(0, 1)
                                    .Sequencia = txtNumNota.Text
                                End With
                                vend1.AtunNFePedido(CStr(dgvItens.Rows(wdados).Cells(0).Value))
                            Catch ex As Exception
                                MessageBox.Show("Acesso negado..")
                            End Try
                            wdados = wdados + 1
                        End While

                        'Atualizando Nota Número em Filiais
                        Try
                            Dim vendFil As New ClnVendas

                            Dim drp As SqlDataReader = vendFil.VerifiFiliais(lblCNPJ.Text)
                            If drp.Read Then

                                ' The next note number is the branch's NumNotaE plus one. If no
                                ' row is returned, txtNumNota keeps the number just used.
                                txtNumNota.Text = drp!NumNotaE + 1

                            End If
                        Catch ex As Exception
                            MessageBox.Show("Acesso negado..")
                        End Try
                    End If

                    ' The success path ends by closing Emitindo, clearing and re-enabling the
                    ' order field, zeroing the total and focusing the order field for the next
                    ' entry.
                    Emitindo.Close()

                    txtPedido.Text = CStr(0)
                    txtPedido.Enabled = True
                    txtTotal.Text = CStr(0.0)

                    txtPedido.Focus()
                Else
                    ' An invalid document leaves Emitindo unshown and returns focus to the
                    ' document field, and the button stays disabled.
                    MsgBox("Documento Inválido")
                    mskCliCNPJ.Focus()
                End If
            Else
                MessageBox.Show("O Pedido ou o Terminal não possuem Caracteristicas para Emissão", "NFe não Gerada")
            End If
            ' CarregaGrid runs after success and after each validation failure, but not when one
            ' of the early Exit Sub checks fires.
            CarregaGrid()
        End If
    End Sub

End Class
