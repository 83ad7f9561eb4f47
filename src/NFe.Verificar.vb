' Builds an NF-e XML document as one long string from the form's fields and its item grid, then
' writes it to a file for validation. The Verificar click handler first checks company flags, the
' required field lengths and the client's CPF or CNPJ. It then appends the blocks in order:
' identification, emitter, recipient, one det per grid row, totals, transport, billing, payment,
' additional info and the optional technical-responsible block. The item loop adds to wTotICMS,
' wTotPis, wTotCofins and wDadosNota, and the totals block reads those sums, so the loop must run
' before it. The access key comes from digito and is rebuilt in four places: the Id attribute,
' cDV, the file name and the status label.
Imports System.IO

Partial Public Class NFe
    Inherits Form

    ''' <summary>
    ''' Produces no return value and shows no message on the early exits. The XML is written only
    ''' when every gate passes. The accumulators it touches (wTotPis, wTotCofins, wTotTrib, wdados)
    ''' are form-level fields that other code in the class can read after the click.
    ''' </summary>
    Private Sub btnVerificar_Click(sender As Object, e As EventArgs) Handles btnVerificar.Click
        ' Nothing at all happens unless the company flag is exactly "S". A different value, or the
        ' financial flag below being "N", ends the click silently.
        If Login.wEmpreNFe = "S" Then
            If Login.wwwSTFin = "N" Then
                Exit Sub
            End If
            wvisualizaPDF = 3

            ' The PIS and COFINS totals are form fields, so they are zeroed on every click.
            ' Otherwise a second click would add this note's item taxes on top of the previous
            ' note's totals.
            wTotPis = 0.0
            wTotCofins = 0.0

            wvisualizaPDF = 0
            ' wdados is also the row index of the item loop further down, where it is reset again
            ' before use.
            wdados = 0

            ' These are the minimum lengths for the note to be built: name over 1 character,
            ' address over 5, city over 1, CEP over 4, client document over 12 (mask characters
            ' included), emitter name over 10 and IE over 10. txtTotal.Text is compared with 0
            ' through VB's implicit numeric conversion. And does not short-circuit, so every test
            ' runs. If any test fails, the handler ends with no message.
            If txtNome.Text.Length > 1 And Trim(txtNFeEnd.Text).Length > 5 And Trim(txtNFeMun.Text).Length > 1 And Trim(txtNFeCEP.Text).Length > 4 And Trim(mskCliCNPJ.Text).Length > 12 And txtTotal.Text > 0 And lblRazao.Text.Length > 10 And lblIE.Text.Length > 10 Then
                Dim wCertDig As Integer
                wCertDig = 1
                'Chamando a valida_CNPJ_CPF para validá-lo
                Dim validadorCPF As valida_CNPJ_CPF = New valida_CNPJ_CPF()
                ' The same masked text goes to two validator instances, one read as a CPF and one
                ' as a CNPJ, so either kind of document can pass the next check.
                Dim validadorCnpj As valida_CNPJ_CPF = New valida_CNPJ_CPF()
                validadorCPF.cpf = mskCliCNPJ.Text
                validadorCnpj.cnpj = mskCliCNPJ.Text

                'Verificando se o cliente tem CPF valido
                If validadorCPF.isCpfValido = True Or mskCliCNPJ.Text = "   .   .   -" Or mskCliCNPJ.Text = "   ,   ,   -" Or validadorCnpj.isCnpjValido = True Then
                    Dim wClnVendas As New ClnVendas
                    ' This is a String that holds the per-item tax estimate formatted for display.
                    ' It is later compared with 0 through implicit numeric conversion.
                    Dim wTotTrib2 As String = 0
                    wTotTrib = 0
                    ' This String serves as a numeric accumulator through implicit conversion. It
                    ' sums quantity times unit price of the items actually written and becomes the
                    ' vProd total.
                    Dim wDadosNota As String = 0
                    wDadosNota = 0.0

                    Dim wProdNfe, wNomArq As String
                    ' This is the sum of the ICMS value of items written as ICMSSN900. It reaches
                    ' the XML only when the note is a return with chkICM checked.
                    Dim wTotICMS As Double = 0
                    wNomArq = ""
                    wProdNfe = ""


                    ' Attributes in the template are delimited with single quotes. Just before
                    ' saving, every apostrophe in the string becomes a double quote, which is why
                    ' free-text values either drop apostrophes or pass through
                    ' SecurityElement.Escape, which encodes them as &apos;.
                    wProdNfe = wProdNfe & "<?xml version='1.0' encoding='UTF-8' ?>" & vbNewLine
                    wProdNfe = wProdNfe & "<NFe xmlns='http://www.portalfiscal.inf.br/nfe'>" & vbNewLine

                    ' The key base is "35", two-digit year, two-digit month, the emitter CNPJ
                    ' stripped of punctuation, the fixed "55001", the note number left-padded to
                    ' 9, "1", and the order number left-padded to 8. For example, note "123" gives
                    ' "000000123" and order "4567" gives "00004567". With a 14-digit CNPJ that is
                    ' 43 characters. A note longer than 9 or an order longer than 8 characters
                    ' gives Substring a negative length and raises ArgumentOutOfRangeException.
                    wProdNfe = wProdNfe & "   <infNFe Id = 'NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text) & "' versao='" & Login.wLayoutNFe & "'>" & vbNewLine
                    wProdNfe = wProdNfe & "      <ide>" & vbNewLine
                    wProdNfe = wProdNfe & "         <cUF>35</cUF>" & vbNewLine
                    ' cNF repeats the 8-digit padded order number, which is the same value as the
                    ' last eight characters of the key base.
                    wProdNfe = wProdNfe & "         <cNF>" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text & "</cNF>" & vbNewLine
                    wProdNfe = wProdNfe & "         <natOp>" & Trim(cmbNatOper.Text) & "</natOp>" & vbNewLine
                    wProdNfe = wProdNfe & "         <mod>55</mod>" & vbNewLine
                    wProdNfe = wProdNfe & "         <serie>1</serie>" & vbNewLine
                    wProdNfe = wProdNfe & "         <nNF>" & Trim(txtNumNota.Text) & "</nNF>" & vbNewLine
                    ' Emission and exit times both take the current moment with its UTC offset
                    ' from "zzz", for example 2024-05-10T14:30:00-03:00.
                    wProdNfe = wProdNfe & "         <dhEmi>" & Date.Now.ToString("yyyy-MM-ddTHH:mm:sszzz") & "</dhEmi>" & vbNewLine
                    wProdNfe = wProdNfe & "         <dhSaiEnt>" & Date.Now.ToString("yyyy-MM-ddTHH:mm:sszzz") & "</dhSaiEnt>" & vbNewLine
                    wProdNfe = wProdNfe & "         <tpNF>1</tpNF>" & vbNewLine
                    ' The comparison is an exact text match, so any UF other than "SP" (including
                    ' lower-case "sp") is written as idDest 2.
                    If txtNFeUF.Text <> "SP" Then
                        wProdNfe = wProdNfe & "         <idDest>2</idDest>" & vbNewLine
                    Else
                        wProdNfe = wProdNfe & "         <idDest>1</idDest>" & vbNewLine
                    End If

                    wProdNfe = wProdNfe & "         <cMunFG>" & lblCodCidade.Text & "</cMunFG>" & vbNewLine
                    wProdNfe = wProdNfe & "         <tpImp>1</tpImp>" & vbNewLine
                    wProdNfe = wProdNfe & "         <tpEmis>1</tpEmis>" & vbNewLine

                    ' The key base is 43 characters, so index 43 is the character digito appends
                    ' after it. That single character becomes cDV.
                    wProdNfe = wProdNfe & "         <cDV>" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text).Substring(43, 1) & "</cDV>" & vbNewLine
                    ' The environment code is the first character of the condition label, for
                    ' example "2 - Homologação" gives 2. The recipient name check further down
                    ' compares the same label in full.
                    wProdNfe = wProdNfe & "         <tpAmb>" & lblCondNFe.Text.Substring(0, 1) & "</tpAmb>" & vbNewLine
                    ' Purpose codes depend on the exact combo text: returns get 4, the two
                    ' shipment natures get 3, and everything else gets 1. Renaming a combo entry
                    ' moves it to 1.
                    If cmbNatOper.Text = "Devolução de Mercadorias" Then
                        wProdNfe = wProdNfe & "         <finNFe>4</finNFe>" & vbNewLine
                    ElseIf cmbNatOper.Text = "Remessa para troca em Garantia" Or cmbNatOper.Text = "Simples Remessa" Then
                        wProdNfe = wProdNfe & "         <finNFe>3</finNFe>" & vbNewLine
                    Else
                        wProdNfe = wProdNfe & "         <finNFe>1</finNFe>" & vbNewLine
                    End If
                    ' Only a first character of "1" in the contributor type gives indFinal 0. The
                    ' same first character also drives indIEDest and the interstate CFOP choice.
                    ' An empty combo text makes Substring(0, 1) throw.
                    If cmbTipCont.Text.Substring(0, 1) = "1" Then
                        wProdNfe = wProdNfe & "         <indFinal>0</indFinal>" & vbNewLine
                    Else
                        wProdNfe = wProdNfe & "         <indFinal>1</indFinal>" & vbNewLine
                    End If

                    ' indPres is the first character of the selected presence option, so the combo
                    ' entries must begin with the code digit.
                    wProdNfe = wProdNfe & "         <indPres>" & cmbIndPres.Text.Substring(0, 1) & "</indPres>" & vbNewLine
                    wProdNfe = wProdNfe & "         <procEmi>0</procEmi>" & vbNewLine
                    wProdNfe = wProdNfe & "         <verProc>3.10.86</verProc>" & vbNewLine
                    ' References to earlier notes are written only for the three non-sale natures.
                    ' Each of the three fields becomes an NFref when its raw length exceeds 40.
                    ' Spaces are removed only after that check, so a 44-digit key typed with
                    ' spaces still qualifies.
                    If cmbNatOper.Text = "Devolução de Mercadorias" Or cmbNatOper.Text = "Remessa para troca em Garantia" Or cmbNatOper.Text = "Simples Remessa" Then
                        If txtNFRef1.Text.Length > 40 Then
                            wProdNfe = wProdNfe & "            <NFref>" & vbNewLine
                            wProdNfe = wProdNfe & "               <refNFe>" & txtNFRef1.Text.Replace(" ", "") & "</refNFe>" & vbNewLine
                            wProdNfe = wProdNfe & "            </NFref>" & vbNewLine
                        End If
                        If txtNFRef2.Text.Length > 40 Then
                            wProdNfe = wProdNfe & "            <NFref>" & vbNewLine
                            wProdNfe = wProdNfe & "               <refNFe>" & txtNFRef2.Text.Replace(" ", "") & "</refNFe>" & vbNewLine
                            wProdNfe = wProdNfe & "            </NFref>" & vbNewLine
                        End If
                        If txtNFRef3.Text.Length > 40 Then
                            wProdNfe = wProdNfe & "            <NFref>" & vbNewLine
                            wProdNfe = wProdNfe & "               <refNFe>" & txtNFRef3.Text.Replace(" ", "") & "</refNFe>" & vbNewLine
                            wProdNfe = wProdNfe & "            </NFref>" & vbNewLine
                        End If
                    End If
                    wProdNfe = wProdNfe & "      </ide>" & vbNewLine
                    wProdNfe = wProdNfe & "      <emit>" & vbNewLine
                    ' The same four-character strip is applied to the emitter CNPJ in the key, the
                    ' file path and here, so all three stay consistent.
                    wProdNfe = wProdNfe & "         <CNPJ>" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</CNPJ>" & vbNewLine
                    ' The trade name repeats the company name. Escape turns <, >, &, " and ' into
                    ' XML entities, so those characters cannot break the element.
                    wProdNfe = wProdNfe & "         <xNome>" & Security.SecurityElement.Escape(Trim(lblRazao.Text)) & "</xNome>" & vbNewLine
                    wProdNfe = wProdNfe & "         <xFant>" & Security.SecurityElement.Escape(Trim(lblRazao.Text)) & "</xFant>" & vbNewLine
                    wProdNfe = wProdNfe & "         <enderEmit>" & vbNewLine
                    wProdNfe = wProdNfe & "            <xLgr>" & Security.SecurityElement.Escape(Trim(lblEndereco.Text)) & "</xLgr>" & vbNewLine
                    ' The street number and complement are fixed to "0" for the emitter, and again
                    ' for the recipient below.
                    wProdNfe = wProdNfe & "            <nro>0</nro>" & vbNewLine
                    wProdNfe = wProdNfe & "            <xCpl>0</xCpl>" & vbNewLine
                    wProdNfe = wProdNfe & "            <xBairro>" & Security.SecurityElement.Escape(lblBairro.Text) & "</xBairro>" & vbNewLine
                    wProdNfe = wProdNfe & "            <cMun>" & lblCodCidade.Text & "</cMun>" & vbNewLine
                    wProdNfe = wProdNfe & "            <xMun>" & Security.SecurityElement.Escape(lblCidade.Text) & "</xMun>" & vbNewLine
                    wProdNfe = wProdNfe & "            <UF>SP</UF>" & vbNewLine
                    wProdNfe = wProdNfe & "            <CEP>" & lblCEP.Text.Replace(" ", "").Replace("-", "") & "</CEP>" & vbNewLine
                    wProdNfe = wProdNfe & "            <cPais>1058</cPais>" & vbNewLine
                    wProdNfe = wProdNfe & "            <xPais>Brasil</xPais>" & vbNewLine
                    ' The phone is stripped of parentheses, dashes and spaces. It is written only
                    ' if more than 3 characters remain, so an empty mask like "(  )    -" is left
                    ' out.
                    If lblTelefone.Text.Replace(")", "").Replace("(", "").Replace("-", "").Replace(" ", "").Replace("-", "").Length > 3 Then
                        wProdNfe = wProdNfe & "            <fone>" & lblTelefone.Text.Replace(")", "").Replace("(", "").Replace("-", "").Replace(" ", "").Replace("-", "") & "</fone>" & vbNewLine
                    End If
                    wProdNfe = wProdNfe & "         </enderEmit>" & vbNewLine
                    wProdNfe = wProdNfe & "         <IE>" & lblIE.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</IE>" & vbNewLine
                    ' Both IM and CNAE depend on the CNAE label being longer than 3 characters
                    ' after trim. The IM label itself is not checked.
                    If Trim(lblCNAE.Text).Length > 3 Then
                        wProdNfe = wProdNfe & "         <IM>" & lblIM.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</IM>" & vbNewLine
                        wProdNfe = wProdNfe & "         <CNAE>" & lblCNAE.Text & "</CNAE>" & vbNewLine
                    End If
                    wProdNfe = wProdNfe & "         <CRT>1</CRT>" & vbNewLine
                    wProdNfe = wProdNfe & "      </emit>" & vbNewLine
                    ' After stripping punctuation, fewer than 9 characters gives an empty dest
                    ' element. Exactly 11 characters is written as CPF and any other length as
                    ' CNPJ. For example, "123.456.789-09" becomes 12345678909, which is 11
                    ' characters, so it goes out as CPF.
                    If Trim(mskCliCNPJ.Text).Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "").Length < 9 Then
                        wProdNfe = wProdNfe & "      <dest />" & vbNewLine
                    Else
                        wProdNfe = wProdNfe & "      <dest>" & vbNewLine
                        If mskCliCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "").Length = 11 Then
                            wProdNfe = wProdNfe & "         <CPF>" & mskCliCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</CPF>" & vbNewLine
                        Else
                            wProdNfe = wProdNfe & "         <CNPJ>" & mskCliCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</CNPJ>" & vbNewLine
                        End If
                        ' In the test environment the recipient name is replaced by the fixed
                        ' notice. The match is on the full label text, so any other wording writes
                        ' the real name.
                        If lblCondNFe.Text = "2 - Homologação" Then
                            wProdNfe = wProdNfe & "         <xNome>NF-E EMITIDA EM AMBIENTE DE HOMOLOGACAO - SEM VALOR FISCAL</xNome>" & vbNewLine
                        Else
                            ' Double spaces are removed, & becomes "e" and apostrophes are dropped
                            ' before escaping. Dropping apostrophes keeps the later quote
                            ' replacement from touching the name.
                            wProdNfe = wProdNfe & "         <xNome>" & Security.SecurityElement.Escape(Trim(txtNome.Text.Replace("  ", "").Replace("&", "e").Replace("'", ""))) & "</xNome>" & vbNewLine
                        End If
                        wProdNfe = wProdNfe & "         <enderDest>" & vbNewLine
                        wProdNfe = wProdNfe & "            <xLgr>" & Security.SecurityElement.Escape(Trim(txtNFeEnd.Text.Replace("&", "e").Replace("'", ""))) & "</xLgr>" & vbNewLine
                        wProdNfe = wProdNfe & "            <nro>0</nro>" & vbNewLine
                        wProdNfe = wProdNfe & "            <xCpl>0</xCpl>" & vbNewLine
                        ' Replace("  ", "") removes runs of two spaces before Trim. Single spaces
                        ' between words are kept.
                        wProdNfe = wProdNfe & "            <xBairro>" & Security.SecurityElement.Escape(Trim(txtNFeBai.Text.Replace("  ", ""))) & "</xBairro>" & vbNewLine
                        wProdNfe = wProdNfe & "            <cMun>" & txtNFeCMu.Text & "</cMun>" & vbNewLine
                        wProdNfe = wProdNfe & "            <xMun>" & Security.SecurityElement.Escape(Trim(txtNFeMun.Text.Replace("  ", ""))) & "</xMun>" & vbNewLine
                        wProdNfe = wProdNfe & "            <UF>" & Trim(txtNFeUF.Text.Replace("  ", "")) & "</UF>" & vbNewLine
                        wProdNfe = wProdNfe & "            <CEP>" & txtNFeCEP.Text.Replace("-", "").Replace(" ", "") & "</CEP>" & vbNewLine
                        wProdNfe = wProdNfe & "            <cPais>1058</cPais>" & vbNewLine
                        wProdNfe = wProdNfe & "            <xPais>Brasil</xPais>" & vbNewLine
                        If Trim(txtNFeTel.Text).Length > 5 Then
                            wProdNfe = wProdNfe & "            <fone>" & Trim(txtNFeTel.Text).Replace(" ", "").Replace("-", "").Replace("(", "").Replace(")", "") & "</fone>" & vbNewLine
                        End If
                        wProdNfe = wProdNfe & "         </enderDest>" & vbNewLine
                        ' Only contributor type "1" writes the recipient IE, exactly as typed.
                        ' Every other type writes its first character as indIEDest and omits IE.
                        If Me.cmbTipCont.Text.Substring(0, 1) = "1" Then
                            wProdNfe = wProdNfe & "         <indIEDest>1</indIEDest>" & vbNewLine
                            wProdNfe = wProdNfe & "         <IE>" & Me.txtNFeIE.Text & "</IE>" & vbNewLine
                        Else
                            wProdNfe = wProdNfe & "         <indIEDest>" & Me.cmbTipCont.Text.Substring(0, 1) & "</indIEDest>" & vbNewLine
                        End If
                        wProdNfe = wProdNfe & "      </dest>" & vbNewLine
                    End If
                    ' Every grid row is visited. Rows with quantity not above zero are skipped,
                    ' but nItem comes from the row index plus one, so item numbers follow grid
                    ' positions and can have gaps.
                    wdados = 0
                    Do While wdados <= dgvItens.RowCount - 1
                        Dim wTraNcm As New ClnProduto
                        Dim wDTrab As SqlClient.SqlDataReader
                        ' The NCM in Cells(6) is looked up. If no record is found, the tax
                        ' estimate is not recalculated for this row.
                        wDTrab = wTraNcm.PesqNCM(CStr(dgvItens.Rows(wdados).Cells(6).Value))
                        If wDTrab.Read Then
                            Try
                                ' The estimate is Cells(3) times impost1 percent, for example 2
                                ' times 15 / 100 = 0.30. The running sum goes into the form-level
                                ' wTotTrib and is not written into this XML.
                                wTotTrib2 = Format(CDbl(dgvItens.Rows(wdados).Cells(3).Value) * CDbl(wDTrab("impost1") / 100), "##,##0.00")
                                wTotTrib = wTotTrib + (dgvItens.Rows(wdados).Cells(3).Value * CDbl(wDTrab("impost1") / 100))
                            Catch ex As Exception
                                ' Any conversion failure shows "0.00" for this row and leaves
                                ' wTotTrib unchanged.
                                wTotTrib2 = "0.00"
                            End Try

                        End If
                        ' The comparison converts the string to a number, so both "0" and "0,00"
                        ' normalize to "0.00".
                        If wTotTrib2 = 0 Then
                            wTotTrib2 = "0.00"
                        End If
                        If dgvItens.Rows(wdados).Cells(3).Value > 0 Then
                            wProdNfe = wProdNfe & "      <det nItem='" & wdados + 1 & "'>" & vbNewLine
                            wProdNfe = wProdNfe & "         <prod>" & vbNewLine
                            ' The product code comes from Cells(9) when it has text, otherwise
                            ' from Cells(1). Either way, & becomes "e" and apostrophes are
                            ' dropped.
                            If Not CStr(dgvItens.Rows(wdados).Cells(9).Value) = "" Then
                                wProdNfe = wProdNfe & "            <cProd>" & Trim(CStr(dgvItens.Rows(wdados).Cells(9).Value).Replace("&", "e").Replace("'", "")) & "</cProd>" & vbNewLine
                            Else
                                wProdNfe = wProdNfe & "            <cProd>" & Trim(CStr(dgvItens.Rows(wdados).Cells(1).Value).Replace("&", "e").Replace("'", "")) & "</cProd>" & vbNewLine
                            End If
                            wProdNfe = wProdNfe & "            <cEAN/>" & vbNewLine
                            wProdNfe = wProdNfe & "            <xProd>" & CStr(dgvItens.Rows(wdados).Cells(2).Value).Replace("  ", "").Replace("&", "e") & "</xProd>" & vbNewLine
                            wProdNfe = wProdNfe & "            <NCM>" & CStr(dgvItens.Rows(wdados).Cells(6).Value) & "</NCM>" & vbNewLine
                            ' For returns, the CFOP is the first four characters of Cells(7),
                            ' which must hold at least four characters. The two shipment natures
                            ' use 6949 or 5949 depending on UF. Fixed assets use 6551 or 5551.
                            ' Other sales outside SP use 6108, or 6102 for contributor type "1",
                            ' and sales inside SP use 5102.
                            If cmbNatOper.Text = "Devolução de Mercadorias" Then
                                wProdNfe = wProdNfe & "            <CFOP>" & CStr(dgvItens.Rows(wdados).Cells(7).Value).Substring(0, 4) & "</CFOP>" & vbNewLine
                            ElseIf cmbNatOper.Text = "Remessa para troca em Garantia" Or cmbNatOper.Text = "Simples Remessa" Then
                                If txtNFeUF.Text <> "SP" Then
                                    wProdNfe = wProdNfe & "            <CFOP>6949</CFOP>" & vbNewLine
                                Else
                                    wProdNfe = wProdNfe & "            <CFOP>5949</CFOP>" & vbNewLine
                                End If
                            Else
                                If cmbNatOper.Text = "Venda de Ativo Imobilizado" Then
                                    If txtNFeUF.Text <> "SP" Then
                                        wProdNfe = wProdNfe & "            <CFOP>6551</CFOP>" & vbNewLine
                                    Else
                                        wProdNfe = wProdNfe & "            <CFOP>5551</CFOP>" & vbNewLine
                                    End If
                                Else
                                    If txtNFeUF.Text <> "SP" Then
                                        If cmbTipCont.Text.Substring(0, 1) <> "1" Then
                                            wProdNfe = wProdNfe & "            <CFOP>6108</CFOP>" & vbNewLine
                                        Else
                                            wProdNfe = wProdNfe & "            <CFOP>6102</CFOP>" & vbNewLine
                                        End If
                                    Else
                                        wProdNfe = wProdNfe & "            <CFOP>5102</CFOP>" & vbNewLine
                                    End If
                                End If
                            End If

                            wProdNfe = wProdNfe & "            <uCom>UN</uCom>" & vbNewLine
                            ' The quantity text has its comma turned into a dot and "00" appended.
                            ' For example, a cell showing "2,00" becomes 2.0000.
                            wProdNfe = wProdNfe & "            <qCom>" & CStr(dgvItens.Rows(wdados).Cells(3).Value).Replace(",", ".") & "00</qCom>" & vbNewLine
                            ' Format follows the current culture. In a comma-decimal culture 12.5
                            ' becomes "12,50", and the Replace turns it into 12.50.
                            wProdNfe = wProdNfe & "            <vUnCom>" & Format(dgvItens.Rows(wdados).Cells(4).Value, "####0.00").Replace(",", ".") & "</vUnCom>" & vbNewLine
                            ' The value is unit price times quantity with group separators. For
                            ' example, 1234.5 formats as "1.234,50", removing dots gives
                            ' "1234,50", and the comma becomes a dot for 1234.50. Swapping the two
                            ' Replace calls would delete the decimal point.
                            wProdNfe = wProdNfe & "            <vProd>" & Format(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value, "##,##0.00").Replace(".", "").Replace(",", ".") & "</vProd>" & vbNewLine

                            wProdNfe = wProdNfe & "            <cEANTrib/>" & vbNewLine
                            wProdNfe = wProdNfe & "            <uTrib>UN</uTrib>" & vbNewLine
                            ' The taxable unit, quantity and unit price repeat the commercial
                            ' ones, so the two sets always match.
                            wProdNfe = wProdNfe & "            <qTrib>" & CStr(dgvItens.Rows(wdados).Cells(3).Value).Replace(",", ".") & "00</qTrib>" & vbNewLine
                            wProdNfe = wProdNfe & "            <vUnTrib>" & Format(dgvItens.Rows(wdados).Cells(4).Value, "####0.00").Replace(",", ".") & "</vUnTrib>" & vbNewLine
                            wProdNfe = wProdNfe & "            <indTot>1</indTot>" & vbNewLine
                            wProdNfe = wProdNfe & "         </prod>" & vbNewLine
                            wProdNfe = wProdNfe & "         <imposto>" & vbNewLine
                            wProdNfe = wProdNfe & "            <ICMS>" & vbNewLine
                            ' ICMSSN900 with base, rate and value is used only for returns with
                            ' chkICM checked and a positive rate in Cells(8). The value is the base
                            ' at that rate. All other items use the CSOSN in lblICMS.
                            If cmbNatOper.Text = "Devolução de Mercadorias" And chkICM.Checked = True And dgvItens.Rows(wdados).Cells(8).Value > 0 Then
                                wProdNfe = wProdNfe & "               <ICMSSN900>" & vbNewLine
                                wProdNfe = wProdNfe & "                  <orig>0</orig>" & vbNewLine
                                wProdNfe = wProdNfe & "                  <CSOSN>900</CSOSN>" & vbNewLine
                                wProdNfe = wProdNfe & "                  <modBC>3</modBC>" & vbNewLine
                                wProdNfe = wProdNfe & "                  <vBC>" & Format(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value, "##,##0.00").Replace(".", "").Replace(",", ".") & "</vBC>" & vbNewLine
                                wProdNfe = wProdNfe & "                  <pICMS>" & Format(dgvItens.Rows(wdados).Cells(8).Value, "####0.00").Replace(",", ".") & "</pICMS>" & vbNewLine
                                ' The value is unit price times quantity times the Cells(8) rate
                                ' over 100. For example, 10.00 × 3 at 12 gives a base of 30.00 and
                                ' ICMS of 3.60, and the same amount is added to wTotICMS.
                                wProdNfe = wProdNfe & "                  <vICMS>" & Format(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value * dgvItens.Rows(wdados).Cells(8).Value / 100, "####0.00").Replace(",", ".") & "</vICMS>" & vbNewLine
                                wTotICMS = wTotICMS + CDbl(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value * dgvItens.Rows(wdados).Cells(8).Value / 100)
                                wProdNfe = wProdNfe & "               </ICMSSN900>" & vbNewLine
                            Else
                                ' The CSOSN comes from lblICMS whatever its value, always inside
                                ' an ICMSSN102 element.
                                wProdNfe = wProdNfe & "               <ICMSSN102>" & vbNewLine
                                wProdNfe = wProdNfe & "                  <orig>0</orig>" & vbNewLine
                                wProdNfe = wProdNfe & "                  <CSOSN>" & lblICMS.Text & "</CSOSN>" & vbNewLine
                                wProdNfe = wProdNfe & "               </ICMSSN102>" & vbNewLine
                            End If
                            wProdNfe = wProdNfe & "            </ICMS>" & vbNewLine
                            wProdNfe = wProdNfe & "            <IPI>" & vbNewLine
                            ' IPI is always written with enquadramento 999 and the CST kept in
                            ' Login.wEmpIPINFe.
                            wProdNfe = wProdNfe & "               <cEnq>999</cEnq>" & vbNewLine
                            wProdNfe = wProdNfe & "               <IPINT>" & vbNewLine
                            wProdNfe = wProdNfe & "                  <CST>" & Trim(Login.wEmpIPINFe) & "</CST>" & vbNewLine
                            wProdNfe = wProdNfe & "               </IPINT>" & vbNewLine
                            wProdNfe = wProdNfe & "            </IPI>" & vbNewLine
                            wProdNfe = wProdNfe & "            <PIS>" & vbNewLine
                            ' The label text is compared with 10 numerically. A CST below 10
                            ' writes only the code. Otherwise the item value, the rate with four
                            ' decimals and the computed amount are written, for example 100.00 at
                            ' 0.65 gives 0.65, and that amount is added to wTotPis.
                            If lblPIS.Text < 10 Then
                                wProdNfe = wProdNfe & "               <PISNT>" & vbNewLine
                                wProdNfe = wProdNfe & "                  <CST>" & lblPIS.Text & "</CST> " & vbNewLine
                                wProdNfe = wProdNfe & "               </PISNT>" & vbNewLine
                            Else
                                wProdNfe = wProdNfe & "               <PISOutr>" & vbNewLine
                                wProdNfe = wProdNfe & "                  <CST>" & lblPIS.Text & "</CST> " & vbNewLine
                                wProdNfe = wProdNfe & "                  <vBC>" & Format(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value, "##,##0.00").Replace(".", "").Replace(",", ".") & "</vBC> " & vbNewLine
                                wProdNfe = wProdNfe & "                  <pPIS>" & Format(CDbl(lblAliqPIS.Text), "####0.0000").Replace(",", ".") & "</pPIS> " & vbNewLine
                                wProdNfe = wProdNfe & "                  <vPIS>" & Format(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value * (lblAliqPIS.Text / 100), "##,##0.00").Replace(".", "").Replace(",", ".") & "</vPIS> " & vbNewLine
                                wProdNfe = wProdNfe & "               </PISOutr>" & vbNewLine
                                wTotPis = wTotPis + dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value * (lblAliqPIS.Text / 100)
                            End If
                            wProdNfe = wProdNfe & "            </PIS>" & vbNewLine
                            wProdNfe = wProdNfe & "            <COFINS>" & vbNewLine
                            ' This mirrors the PIS rule with the COFINS label and rate, for
                            ' example 100.00 at 3 gives 3.00, added to wTotCofins.
                            If lblCOFINS.Text < 10 Then
                                wProdNfe = wProdNfe & "               <COFINSNT>" & vbNewLine
                                wProdNfe = wProdNfe & "                  <CST>" & lblCOFINS.Text & "</CST> " & vbNewLine
                                wProdNfe = wProdNfe & "               </COFINSNT>" & vbNewLine
                            Else
                                wProdNfe = wProdNfe & "               <COFINSOutr>" & vbNewLine
                                wProdNfe = wProdNfe & "                  <CST>" & lblCOFINS.Text & "</CST> " & vbNewLine
                                wProdNfe = wProdNfe & "                  <vBC>" & Format(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value, "##,##0.00").Replace(".", "").Replace(",", ".") & "</vBC> " & vbNewLine
                                wProdNfe = wProdNfe & "                  <pCOFINS>" & Format(CDbl(lblAliqCOFINS.Text), "####0.0000").Replace(",", ".") & "</pCOFINS> " & vbNewLine
                                wProdNfe = wProdNfe & "                  <vCOFINS>" & Format(dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value * (lblAliqCOFINS.Text / 100), "##,##0.00").Replace(".", "").Replace(",", ".") & "</vCOFINS> " & vbNewLine
                                wProdNfe = wProdNfe & "               </COFINSOutr>" & vbNewLine
                                wTotCofins = wTotCofins + dgvItens.Rows(wdados).Cells(4).Value * dgvItens.Rows(wdados).Cells(3).Value * (lblAliqCOFINS.Text / 100)
                            End If
                            wProdNfe = wProdNfe & "            </COFINS>" & vbNewLine
                            wProdNfe = wProdNfe & "         </imposto>" & vbNewLine
                            wProdNfe = wProdNfe & "      </det>" & vbNewLine
                            ' Only items that were written add to the product total, so skipped
                            ' rows do not affect vProd.
                            wDadosNota = wDadosNota + dgvItens.Rows(wdados).Cells(3).Value * dgvItens.Rows(wdados).Cells(4).Value
                        End If
                        wdados = wdados + 1
                    Loop
                    wProdNfe = wProdNfe & "      <total>" & vbNewLine
                    wProdNfe = wProdNfe & "         <ICMSTot>" & vbNewLine
                    ' The ICMS base and value in the totals are filled only for returns with
                    ' chkICM checked. The base is the whole txtTotal and the value is the sum from
                    ' the ICMSSN900 items. Any other note writes zeros.
                    If cmbNatOper.Text = "Devolução de Mercadorias" And chkICM.Checked = True Then
                        wProdNfe = wProdNfe & "            <vBC>" & txtTotal.Text.Replace(".", "").Replace(",", ".") & "</vBC>" & vbNewLine
                        wProdNfe = wProdNfe & "            <vICMS>" & Format(wTotICMS, "####0.00").Replace(",", ".") & "</vICMS>" & vbNewLine
                    Else
                        wProdNfe = wProdNfe & "            <vBC>0.00</vBC>" & vbNewLine
                        wProdNfe = wProdNfe & "            <vICMS>0.00</vICMS>" & vbNewLine
                    End If
                    ' All remaining ICMS, ST, FCP, freight, insurance, discount, II and IPI totals
                    ' are fixed at zero.
                    wProdNfe = wProdNfe & "            <vICMSDeson>0.00</vICMSDeson>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vFCPUFDest>0.00</vFCPUFDest>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vICMSUFDest>0.00</vICMSUFDest>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vICMSUFRemet>0.00</vICMSUFRemet>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vFCP>0.00</vFCP>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vBCST>0.00</vBCST>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vST>0.00</vST>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vFCPST>0.00</vFCPST>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vFCPSTRet>0.00</vFCPSTRet>" & vbNewLine
                    ' The "####0.00" format has no group separator, so only the decimal comma
                    ' needs turning into a dot, for example 1234,50 becomes 1234.50.
                    wProdNfe = wProdNfe & "            <vProd>" & Format(CDbl(wDadosNota), "####0.00").Replace(",", ".") & "</vProd>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vFrete>0.00</vFrete>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vSeg>0.00</vSeg>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vDesc>0.00</vDesc>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vII>0.00</vII>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vIPI>0.00</vIPI>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vIPIDevol>0.00</vIPIDevol>" & vbNewLine
                    ' The output assumes a comma decimal separator. 12.3 formats as "12,30", the
                    ' dot removal finds nothing, and the comma becomes the dot in 12.30.
                    wProdNfe = wProdNfe & "            <vPIS>" & Format(CDbl(wTotPis), "####0.00").Replace(".", "").Replace(",", ".") & "</vPIS>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vCOFINS>" & Format(CDbl(wTotCofins), "####0.00").Replace(".", "").Replace(",", ".") & "</vCOFINS>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vOutro>0.00</vOutro>" & vbNewLine
                    ' The note total is taken from txtTotal, not from the item sums, so it can
                    ' differ from vProd.
                    wProdNfe = wProdNfe & "            <vNF>" & Format(CDbl(txtTotal.Text), "####0.00").Replace(".", "").Replace(",", ".") & "</vNF>" & vbNewLine
                    wProdNfe = wProdNfe & "         </ICMSTot>" & vbNewLine
                    wProdNfe = wProdNfe & "      </total>" & vbNewLine
                    wProdNfe = wProdNfe & "      <transp>" & vbNewLine
                    ' The freight mode is the first character of the freight combo.
                    wProdNfe = wProdNfe & "         <modFrete>" & cmbFrete.Text.Substring(0, 1) & "</modFrete>" & vbNewLine
                    wProdNfe = wProdNfe & "         <transporta>" & vbNewLine
                    ' Transporter identity is written only when more than 3 characters of the CNPJ
                    ' survive the strip. UF SP is always written inside transporta.
                    If mskCNPJTransp.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "").Length > 3 Then
                        wProdNfe = wProdNfe & "            <CNPJ>" & mskCNPJTransp.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</CNPJ>" & vbNewLine
                        wProdNfe = wProdNfe & "            <xNome>" & Security.SecurityElement.Escape(txtRazaoTransp.Text.Replace("&", "e")) & "</xNome>" & vbNewLine
                        wProdNfe = wProdNfe & "            <IE>" & txtIETransp.Text.Replace(".", "").Replace(" ", "") & "</IE>" & vbNewLine
                        wProdNfe = wProdNfe & "            <xEnder>" & Security.SecurityElement.Escape(Trim(txtEndTransp.Text.Replace("&", "e"))) & "</xEnder>" & vbNewLine
                        wProdNfe = wProdNfe & "            <xMun>" & Security.SecurityElement.Escape(Trim(txtCidTransp.Text.Replace("&", "e"))) & "</xMun>" & vbNewLine
                    End If
                    wProdNfe = wProdNfe & "            <UF>SP</UF>" & vbNewLine
                    wProdNfe = wProdNfe & "         </transporta>" & vbNewLine
                    ' The volume is written only when txtPeso holds a positive number. Net
                    ' and gross weight are both taken from it.
                    If IsNumeric(txtPeso.Text) AndAlso txtPeso.Text > 0 Then
                        wProdNfe = wProdNfe & "         <vol>" & vbNewLine
                        ' The volume count is copied as typed. The weights are formatted with
                        ' three decimals and a dot.
                        wProdNfe = wProdNfe & "            <qVol>" & txtVolumes.Text & "</qVol>" & vbNewLine
                        wProdNfe = wProdNfe & "            <esp>VOLUME</esp>" & vbNewLine
                        wProdNfe = wProdNfe & "            <pesoL>" & Format(CDbl(txtPeso.Text), "####0.000").Replace(",", ".") & "</pesoL>" & vbNewLine
                        wProdNfe = wProdNfe & "            <pesoB>" & Format(CDbl(txtPeso.Text), "####0.000").Replace(",", ".") & "</pesoB>" & vbNewLine
                        wProdNfe = wProdNfe & "         </vol>" & vbNewLine
                    End If
                    wProdNfe = wProdNfe & "      </transp>" & vbNewLine
                    wProdNfe = wProdNfe & "      <cobr>" & vbNewLine
                    wProdNfe = wProdNfe & "         <fat>" & vbNewLine
                    ' The invoice number repeats the note number. Original and net values both
                    ' equal txtTotal, with no discount.
                    wProdNfe = wProdNfe & "            <nFat>" & txtNumNota.Text & "</nFat>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vOrig>" & Format(CDbl(txtTotal.Text), "####0.00").Replace(",", ".") & "</vOrig>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vDesc>0.00</vDesc>" & vbNewLine
                    wProdNfe = wProdNfe & "            <vLiq>" & Format(CDbl(txtTotal.Text), "####0.00").Replace(",", ".") & "</vLiq>" & vbNewLine
                    wProdNfe = wProdNfe & "         </fat>" & vbNewLine
                    wProdNfe = wProdNfe & "      </cobr>" & vbNewLine
                    wProdNfe = wProdNfe & "      <pag>" & vbNewLine
                    wProdNfe = wProdNfe & "         <detPag>" & vbNewLine
                    ' The three non-sale natures declare payment type 90 with a zero amount. Sales
                    ' take indPag from the combo's first character, payment type 01 and the full
                    ' total.
                    If cmbNatOper.Text = "Devolução de Mercadorias" Or cmbNatOper.Text = "Remessa para troca em Garantia" Or cmbNatOper.Text = "Simples Remessa" Then
                        wProdNfe = wProdNfe & "            <tPag>90</tPag>" & vbNewLine
                        wProdNfe = wProdNfe & "            <vPag>0.00</vPag>" & vbNewLine
                    Else
                        wProdNfe = wProdNfe & "            <indPag>" & cmbIndPag.Text.Substring(0, 1) & "</indPag>" & vbNewLine
                        wProdNfe = wProdNfe & "            <tPag>01</tPag>" & vbNewLine
                        wProdNfe = wProdNfe & "            <vPag>" & Format(CDbl(txtTotal.Text), "####0.00").Replace(",", ".") & "</vPag>" & vbNewLine
                    End If
                    wProdNfe = wProdNfe & "         </detPag>" & vbNewLine
                    wProdNfe = wProdNfe & "      </pag>" & vbNewLine
                    ' infAdic is always written. When wCSRT is longer than 10 characters,
                    ' infRespTec follows it.
                    wProdNfe = wProdNfe & "      <infAdic>" & vbNewLine
                    ' Observations and complement are joined with a space and trimmed. & becomes
                    ' "e" and apostrophes are dropped, but the text is not passed through Escape.
                    wProdNfe = wProdNfe & "         <infCpl>" & Trim(txtNFeObs.Text.Replace("&", "e").Replace("'", "") & " " & Trim(txtComplemento.Text.Replace("&", "e").Replace("'", ""))) & "</infCpl>" & vbNewLine
                    wProdNfe = wProdNfe & "      </infAdic>" & vbNewLine
                    If Login.wCSRT.Length > 10 Then
                        wProdNfe = wProdNfe & "      <infRespTec>" & vbNewLine
                        wProdNfe = wProdNfe & "         <CNPJ>12345678000195</CNPJ>" & vbNewLine
                        wProdNfe = wProdNfe & "         <xContato>Suporte</xContato>" & vbNewLine
                        wProdNfe = wProdNfe & "         <email>suporte@software.example</email>" & vbNewLine
                        wProdNfe = wProdNfe & "         <fone>11900000000</fone>" & vbNewLine
                        ' The hash is written exactly as held in Login.wCSRT, without trimming.
                        wProdNfe = wProdNfe & "         <hashCSRT>" & Login.wCSRT & "</hashCSRT>" & vbNewLine
                        wProdNfe = wProdNfe & "      </infRespTec>" & vbNewLine
                    End If
                    wProdNfe = wProdNfe & "   </infNFe>" & vbNewLine
                    wProdNfe = wProdNfe & "</NFe>" & vbNewLine
                    ' This turns every single-quoted attribute (xml declaration, xmlns, Id,
                    ' versao, nItem) into double quotes. Any apostrophe still left in the data
                    ' would be turned into a quote as well.
                    wProdNfe = Replace(wProdNfe, "'", """")

                    ' The path is Login.wLocalNFeVali, then the emitter CNPJ digits, then Validar,
                    ' then NFe plus the key and "-nfe.xml". StreamWriter(path) overwrites an
                    ' existing file, writes UTF-8 without a BOM to match the declaration, and
                    ' throws if the folder does not exist.
                    Dim wArq As IO.StreamWriter = New IO.StreamWriter(Login.wLocalNFeVali & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Validar\NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text) & "-nfe.xml")
                    wArq.Write(wProdNfe)
                    ' Close flushes the buffered text to disk. Without it the file could be left
                    ' empty or cut short.
                    wArq.Close()
                    ' The status bar shows the same "NFe" plus key used in the Id and the file
                    ' name, so the user can find the file just written.
                    TSSLValida.Text = "NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtPedido.Text.Length) & txtPedido.Text)
                Else
                    ' This message appears only when the client document check fails. The earlier
                    ' field-length checks end the click without any message.
                    MessageBox.Show("O Pedido ou o Terminal não possuem Caracteristicas para Emissão", "NFe não Gerada")
                End If
            End If
        End If
    End Sub

End Class
