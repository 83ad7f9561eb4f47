' Builds an NF-e XML document as a string from the form's fields and the item grid. It writes the
' document to a file named after an access key that `digito` derives from the issuer CNPJ, date,
' note number and document number. It then records the issue through `ClnVendas`. For the
' environment flagged "1", it also advances the note number, logs the issue through `ClnAcerto`
' and writes a print command file. The handler runs top to bottom, recomputing the key from the
' same inputs at each use, while the item loop walks `dgvItens` with the shared counter `wdados`
' and sums product, PIS and COFINS totals into fields that the total group reads afterwards.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Cupom
    Inherits System.Windows.Forms.Form

    Private Sub btnGerNFe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGerNFe.Click
        wvisualizaPDF = 0
        ' A value of "N" leaves before the totals are reset, the button is disabled or
        ' `CarregaGrid` runs.
        If Login.wwwSTFin = "N" Then Exit Sub
        Dim wRegPedido As SqlDataReader

        Dim i As Integer
        Dim arq As System.IO.StreamWriter
        ' `wTotPis`, `wTotCofins` and `wdados` are class fields shared beyond this method; zeroing
        ' them here keeps sums from an earlier run out of this document.
        wTotPis = 0
        wTotCofins = 0
        wvisualizaPDF = 0
        wdados = 0
        btnGerNFe.Enabled = False
        ' A key already in `txtNFe` means this order was issued, so only the warning is shown. The
        ' `ElseIf` that follows needs name, address, city, postal code, document, a positive
        ' total, company name, IE and `Login.wEmpreNFe = "S"`. VB's `And` evaluates every operand,
        ' so `lblTot.Text` is converted to a number even when an earlier test already failed.
        If Me.txtNFe.Text.Length > 1 Then
            MessageBox.Show("Não será possível gerar esta NFe, pois consta sua existência", "Atenção")
        ElseIf Me.txtNome.Text.Length > 1 And Trim(txtNFeEnd.Text).Length > 5 And _
            Trim(txtNFeMun.Text).Length > 1 And Trim(txtNFeCEP.Text).Length > 4 And _
            Trim(Me.mskCliCNPJ.Text).Length > 10 And lblTot.Text > 0 And _
            lblRazao.Text.Length > 10 And lblIE.Text.Length > 10 And Login.wEmpreNFe = "S" Then
            i = 1
            Dim ValidarCPF As New valida_CNPJ_CPF
            Dim ValidarCNPJ As New valida_CNPJ_CPF
            ValidarCPF.cpf = mskCliCNPJ.Text
            ValidarCNPJ.cnpj = mskCliCNPJ.Text
            ' The same masked text goes to both validators, so either a valid CPF or a valid CNPJ
            ' passes. The blank mask, with dots or with commas, is accepted too and later produces
            ' an empty `dest` element.
            If ValidarCPF.isCpfValido = True Or (mskCliCNPJ.Text = "   .   .   -") Or (mskCliCNPJ.Text = "   ,   ,   -") Or ValidarCNPJ.isCnpjValido = True Then
                ' The progress form stays open until the form is reset after the file and records
                ' are written; the invalid-document branch never shows it.
                Emitindo.Show()
                Dim wGrava As New ClnVendas
                ' `vTotalBaseICMS` and `vTotal` are Strings holding numbers. Each arithmetic
                ' assignment converts to Double and back, so `vTotal` works as the running product
                ' sum that `CDbl` reads in the totals.
                Dim vTotalBaseICMS As String = 0
                wTotTrib = 0
                Dim vTotal As String = 0
                Dim wTotICMS As Double = 0
                Dim xmlantes As String = ""
                Dim xmldepois As String = ""

                ' The key input is 43 characters with a 14-digit CNPJ: "35", two-digit year,
                ' two-digit month, the CNPJ without punctuation, "55001", the note number padded
                ' to nine digits, "1" and `txtDocumento` padded to eight. For example, number
                ' "123" becomes "000000123" and document "4567" becomes "00004567". A value longer
                ' than its width makes `Substring` throw. The file is created empty here and
                ' closed at once.
                arq = New System.IO.StreamWriter(Application.StartupPath & "\NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtDocumento.Text.Length) & txtDocumento.Text) & ".xml")
                arq.Close()


                xmldepois += "<?xml version='1.0' encoding='UTF-8' ?>" & vbCrLf
                xmldepois += "<NFe xmlns='http://www.portalfiscal.inf.br/nfe'>" & vbCrLf
                ' The `Id` attribute repeats the key expression. Each repetition reads `Date.Now`
                ' and the text boxes again, so the file name, `Id`, `cDV`, `NNFe` and `txtNFe`
                ' agree only while those inputs are unchanged.
                xmldepois += "   <infNFe Id = '" & "NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtDocumento.Text.Length) & txtDocumento.Text) & "' versao='" & Login.wLayoutNFe & "'>" & vbCrLf
                xmldepois += "      <ide>" & vbCrLf
                xmldepois += "         <cUF>35</cUF>" & vbCrLf
                ' `cNF` is the same eight-digit padded `txtDocumento` that ends the key input.
                xmldepois += "         <cNF>" & "00000000".Substring(0, 8 - txtDocumento.Text.Length) & txtDocumento.Text & "</cNF>" & vbCrLf
                xmldepois += "         <natOp>" & Trim(cmbNatOper.Text) & "</natOp>" & vbCrLf
                xmldepois += "         <mod>55</mod>" & vbCrLf
                xmldepois += "         <serie>1</serie>" & vbCrLf
                xmldepois += "         <nNF>" & Trim(txtNumNota.Text) & "</nNF>" & vbCrLf
                ' `dhEmi` and `dhSaiEnt` both take the local time with its UTC offset through
                ' "zzz", so the two elements normally carry the same instant.
                xmldepois += "         <dhEmi>" & DateTime.Now.ToString("yyyy-MM-ddTHH:mm:sszzz") & "</dhEmi>" & vbCrLf
                xmldepois += "         <dhSaiEnt>" & DateTime.Now.ToString("yyyy-MM-ddTHH:mm:sszzz") & "</dhSaiEnt>" & vbCrLf
                xmldepois += "         <tpNF>1</tpNF>" & vbCrLf  '0 entrada 1 = saida
                ' Any destination UF other than "SP" marks the operation as interstate. The same
                ' test later chooses between the 6xxx and 5xxx CFOPs.
                If txtNFeUF.Text <> "SP" Then
                    xmldepois += "         <idDest>2</idDest>" & vbCrLf  '1 Operação interna 2 = interestadual
                Else
                    xmldepois += "         <idDest>1</idDest>" & vbCrLf  '1 Operação interna 2 = interestadual
                End If
                ' `txtNFeCMu` also supplies `cMun` for both the issuer and the recipient address.
                xmldepois += "         <cMunFG>" & txtNFeCMu.Text & "</cMunFG>" & vbCrLf
                xmldepois += "         <tpImp>1</tpImp>" & vbCrLf
                '== 1=Normal – emissão normal 5=Contingência FSDA
                xmldepois += "         <tpEmis>1</tpEmis>" & vbCrLf

                ' `cDV` is the character at index 43 of `digito`'s result, the one appended after
                ' the 43-character input.
                xmldepois += "         <cDV>" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtDocumento.Text.Length) & txtDocumento.Text).Substring(43, 1) & "</cDV>" & vbCrLf
                ' `tpAmb` is the first character of `lblCondNFe`. Later, the full label is
                ' compared with "2 - Homologação" to mask names, and numbering and printing run
                ' only when this character is "1".
                xmldepois += "         <tpAmb>" & lblCondNFe.Text.Substring(0, 1) & "</tpAmb>" & vbCrLf '1=Produção 2=Homologacao

                ' Returns give 4, the two remittance natures give 3 and anything else gives 1. The
                ' same nature texts also drive the references, the CFOP, the item ICMS group and
                ' the payment group, and a text not listed falls into the default branch in each
                ' place.
                If cmbNatOper.Text = "Devolução de Mercadorias" Then
                    xmldepois += "         <finNFe>4</finNFe>" & vbCrLf
                ElseIf cmbNatOper.Text = "Remessa para troca em Garantia" Or cmbNatOper.Text = "Simples Remessa" Then
                    xmldepois += "         <finNFe>3</finNFe>" & vbCrLf
                Else
                    xmldepois += "         <finNFe>1</finNFe>" & vbCrLf '1-Normal 2 = Complementar 3 = De Ajuste
                End If
                ' A contributor type starting with "1" gives `indFinal` 0, `indIEDest` 1 with the
                ' IE element, and CFOP 6102 for interstate sales. Any other leading character
                ' gives `indFinal` 1, `indIEDest` equal to that character, and CFOP 6108.
                ' `Substring(0, 1)` throws on empty combo text.
                If cmbTipCont.Text.Substring(0, 1) = "1" Then
                    xmldepois += "         <indFinal>0</indFinal>" & vbCrLf '0=Nao 1=Consumidor final
                Else
                    xmldepois += "         <indFinal>1</indFinal>" & vbCrLf '0=Nao 1=Consumidor final
                End If

                ' `indPres` is the first character of the combo text as it stands, so each combo
                ' entry has to begin with its code.
                xmldepois += "         <indPres>" & cmbIndPres.Text.Substring(0, 1) & "</indPres>" & vbCrLf '0= Não se Aplica. 1=Presencial 2=Internet 3=Teleatendimento 4=NFC-e emissao Domicilio 8=Outros
                xmldepois += "         <procEmi>0</procEmi>" & vbCrLf
                xmldepois += "         <verProc>3.10.86</verProc>" & vbCrLf

                ' References are written only for returns, remittances and notes from an ECF/NFC-e
                ' receipt. Each of the three boxes adds an `NFref` when its raw text, spaces
                ' included, is longer than 40 characters; spaces are removed only in the written
                ' value.
                If cmbNatOper.Text = "Devolução de Mercadorias" Or cmbNatOper.Text = "Remessa para troca em Garantia" Or cmbNatOper.Text = "Simples Remessa" Or cmbNatOper.Text = "Nota Fiscal decorrente de Cupom ECF/NFCe" Then
                    If txtNFRef1.Text.Length > 40 Then
                        xmldepois += "            <NFref>" & vbCrLf
                        xmldepois += "               <refNFe>" & txtNFRef1.Text.Replace(" ", "") & "</refNFe>" & vbCrLf
                        xmldepois += "            </NFref>" & vbCrLf
                    End If
                    If txtNFRef2.Text.Length > 40 Then
                        xmldepois += "            <NFref>" & vbCrLf
                        xmldepois += "               <refNFe>" & txtNFRef2.Text.Replace(" ", "") & "</refNFe>" & vbCrLf
                        xmldepois += "            </NFref>" & vbCrLf
                    End If
                    If txtNFRef3.Text.Length > 40 Then
                        xmldepois += "            <NFref>" & vbCrLf
                        xmldepois += "               <refNFe>" & txtNFRef3.Text.Replace(" ", "") & "</refNFe>" & vbCrLf
                        xmldepois += "            </NFref>" & vbCrLf

                    End If
                End If

                xmldepois += "      </ide>" & vbCrLf
                '==============EMPRESA=========================
                xmldepois += "      <emit>" & vbCrLf
                ' CNPJ and IE are stripped of dots, slashes, hyphens and spaces.
                ' `SecurityElement.Escape` turns <, >, &, quotes and apostrophes into entities,
                ' which also keeps the final apostrophe swap away from these values.
                xmldepois += "         <CNPJ>" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</CNPJ>" & vbCrLf
                xmldepois += "         <xNome>" & Security.SecurityElement.Escape(Trim(lblRazao.Text)) & "</xNome>" & vbCrLf
                xmldepois += "         <xFant>" & Security.SecurityElement.Escape(Trim(lblRazao.Text)) & "</xFant>" & vbCrLf
                xmldepois += "         <enderEmit>" & vbCrLf
                xmldepois += "            <xLgr>" & Security.SecurityElement.Escape(Trim(lblEndereco.Text)) & "</xLgr>" & vbCrLf

                ' House number and complement are fixed to 0 for both issuer and recipient, so the
                ' street text has to carry the whole address.
                xmldepois += "            <nro>0</nro>" & vbCrLf
                xmldepois += "            <xCpl>0</xCpl>" & vbCrLf
                xmldepois += "            <xBairro>" & Security.SecurityElement.Escape(lblBairro.Text) & "</xBairro>" & vbCrLf
                xmldepois += "            <cMun>" & txtNFeCMu.Text & "</cMun>" & vbCrLf
                xmldepois += "            <xMun>" & Security.SecurityElement.Escape(lblCidade.Text) & "</xMun>" & vbCrLf
                ' The issuer UF is fixed to SP, in line with the fixed `cUF` in `ide`.
                xmldepois += "            <UF>SP</UF>" & vbCrLf
                xmldepois += "            <CEP>" & lblCEP.Text.Replace(" ", "").Replace("-", "") & "</CEP>" & vbCrLf
                xmldepois += "            <cPais>1058</cPais>" & vbCrLf
                xmldepois += "            <xPais>Brasil</xPais>" & vbCrLf
                ' The issuer phone is written only when more than three characters remain after
                ' removing parentheses, hyphens and spaces.
                If lblTelefone.Text.Replace(")", "").Replace("(", "").Replace("-", "").Replace(" ", "").Replace("-", "").Length > 3 Then
                    xmldepois += "            <fone>" & lblTelefone.Text.Replace(")", "").Replace("(", "").Replace("-", "").Replace(" ", "").Replace("-", "") & "</fone>" & vbCrLf
                End If
                xmldepois += "         </enderEmit>" & vbCrLf
                xmldepois += "         <IE>" & lblIE.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</IE>" & vbCrLf
                ' `IM` and `CNAE` go out together, and only when `lblCNAE` has more than three
                ' non-blank characters.
                If Trim(lblCNAE.Text).Length > 3 Then
                    xmldepois += "         <IM>" & lblIM.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</IM>" & vbCrLf
                    xmldepois += "         <CNAE>" & lblCNAE.Text & "</CNAE>" & vbCrLf
                End If
                ' `CRT` is fixed at 1, and every item below uses an ICMSSN group with a CSOSN.
                xmldepois += "         <CRT>1</CRT>" & vbCrLf

                xmldepois += "      </emit>" & vbCrLf
                '==============CLIENTE=========================
                If Trim(mskCliCNPJ.Text).Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "").Length < 9 Then
                    xmldepois += "      <dest />" & vbCrLf
                Else
                    xmldepois += "      <dest>" & vbCrLf
                    ' `cmbTipDoc` chooses the tag. The digits were only checked as a valid CPF or
                    ' CNPJ of either kind, not against this choice.
                    If cmbTipDoc.Text = "CNPJ" Then
                        xmldepois += "         <CNPJ>" & mskCliCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</CNPJ>" & vbCrLf
                    Else
                        xmldepois += "         <CPF>" & mskCliCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</CPF>" & vbCrLf
                    End If
                    ' In homologation the recipient name is replaced by the fixed no-fiscal-value
                    ' text, and the product code gets the same text below.
                    If lblCondNFe.Text = "2 - Homologação" Then
                        xmldepois += "         <xNome>NF-E EMITIDA EM AMBIENTE DE HOMOLOGACAO - SEM VALOR FISCAL</xNome>" & vbCrLf
                    Else
                        ' Double spaces and apostrophes are removed and & becomes "e" before
                        ' escaping. Removing apostrophes matters because the final pass turns
                        ' every apostrophe into a double quote.
                        xmldepois += "         <xNome>" & Security.SecurityElement.Escape(Trim(txtNome.Text.Replace("  ", "").Replace("&", "e").Replace("'", ""))) & "</xNome>" & vbCrLf
                    End If
                    xmldepois += "         <enderDest>" & vbCrLf
                    xmldepois += "            <xLgr>" & Security.SecurityElement.Escape(Trim(txtNFeEnd.Text.Replace("&", "e").Replace("'", ""))) & "</xLgr>" & vbCrLf
                    xmldepois += "            <nro>0</nro>" & vbCrLf
                    xmldepois += "            <xCpl>0</xCpl>" & vbCrLf
                    xmldepois += "            <xBairro>" & Security.SecurityElement.Escape(Trim(txtNFeBai.Text.Replace("  ", ""))) & "</xBairro>" & vbCrLf
                    xmldepois += "            <cMun>" & txtNFeCMu.Text & "</cMun>" & vbCrLf
                    xmldepois += "            <xMun>" & Security.SecurityElement.Escape(Trim(txtNFeMun.Text.Replace("  ", ""))) & "</xMun>" & vbCrLf
                    xmldepois += "            <UF>" & Trim(txtNFeUF.Text.Replace("  ", "")) & "</UF>" & vbCrLf
                    ' The CEP keeps only what is left after removing hyphens and spaces; dots are
                    ' not removed here.
                    xmldepois += "            <CEP>" & txtNFeCEP.Text.Replace("-", "").Replace(" ", "") & "</CEP>" & vbCrLf
                    xmldepois += "            <cPais>1058</cPais>" & vbCrLf
                    xmldepois += "            <xPais>Brasil</xPais>" & vbCrLf
                    ' The recipient phone is written only when its trimmed text is longer than
                    ' five characters, with spaces, hyphens and parentheses stripped.
                    If Trim(txtNFeTel.Text).Length > 5 Then
                        xmldepois += "            <fone>" & Trim(txtNFeTel.Text).Replace(" ", "").Replace("-", "").Replace("(", "").Replace(")", "") & "</fone>" & vbCrLf
                    End If
                    xmldepois += "         </enderDest>" & vbCrLf
                    If cmbTipCont.Text.Substring(0, 1) = "1" Then
                        xmldepois += "         <indIEDest>1</indIEDest>" & vbCrLf
                        ' The recipient IE is written only trimmed, with its punctuation kept.
                        xmldepois += "         <IE>" & Trim(txtNFeIE.Text) & "</IE>" & vbCrLf
                    Else
                        xmldepois += "         <indIEDest>" & cmbTipCont.Text.Substring(0, 1) & "</indIEDest>" & vbCrLf
                    End If
                    xmldepois += "      </dest>" & vbCrLf
                End If
                ' The loop visits every grid row through the shared index `wdados`. Rows whose
                ' `Cells(5)` (the `qCom` value) is zero or less are skipped, but `nItem` is always
                ' the row index plus one.
                wdados = 0
                While wdados <= dgvItens.RowCount - 1
                    Dim wreg As New ClnProduto
                    ' `Cells(4)`, written as `NCM`, is looked up through `ClnProduto.PesqNCM`.
                    ' `impost1` from the first record is treated as a percentage of `Cells(5)` and
                    ' summed into `wTotTrib`; for example, 200 with `impost1` 13.45 adds 26.90.
                    Dim Rprod As SqlDataReader = wreg.PesqNCM(dgvItens.Rows(wdados).Cells(4).Value)
                    If Rprod.Read = True Then
                        Try
                            vTotalBaseICMS = Format(CDbl(dgvItens.Rows(wdados).Cells(5).Value) * CDbl(Rprod("impost1") / 100), "##,##0.00")
                            wTotTrib = wTotTrib + (dgvItens.Rows(wdados).Cells(5).Value * CDbl(Rprod("impost1") / 100))
                        Catch ex As Exception
                            vTotalBaseICMS = "0.00"
                        End Try
                    End If
                    If CDbl(vTotalBaseICMS) = 0 Then
                        vTotalBaseICMS = "0.00"
                    End If
                    If dgvItens.Rows(wdados).Cells(5).Value > 0 Then
                        xmldepois += "      <det nItem='" & wdados + 1 & "'>" & vbCrLf
                        xmldepois += "         <prod>" & vbCrLf
                        If lblCondNFe.Text = "2 - Homologação" Then
                            xmldepois += "            <cProd>NF-E EMITIDA EM AMBIENTE DE HOMOLOGACAO - SEM VALOR FISCAL</cProd>" & vbCrLf
                        Else
                            xmldepois += "            <cProd>" & Trim(CStr(dgvItens.Rows(wdados).Cells(0).Value).Replace("&", "e").Replace("'", "")) & "</cProd>" & vbCrLf
                        End If
                        xmldepois += "            <cEAN/>" & vbCrLf
                        ' `xProd` only loses double spaces and has & changed to "e";
                        ' `SecurityElement.Escape` is not applied to it.
                        xmldepois += "            <xProd>" & CStr(dgvItens.Rows(wdados).Cells(1).Value).Replace("  ", "").Replace("&", "e") & "</xProd>" & vbCrLf
                        xmldepois += "            <NCM>" & CStr(dgvItens.Rows(wdados).Cells(4).Value) & "</NCM>" & vbCrLf
                        ' Returns copy the first four characters of `Cells(7)`. Remittances use
                        ' 6949 or 5949, fixed-asset sales 6551 or 5551, and other natures 6108 or
                        ' 6102 outside SP and 5102 inside. For example, an ordinary sale to
                        ' another UF with contributor type "1…" gives 6102.
                        If cmbNatOper.Text = "Devolução de Mercadorias" Then
                            xmldepois += "            <CFOP>" & CStr(dgvItens.Rows(wdados).Cells(7).Value).Substring(0, 4) & "</CFOP>" & vbCrLf
                        ElseIf cmbNatOper.Text = "Remessa para troca em Garantia" Or cmbNatOper.Text = "Simples Remessa" Then
                            If txtNFeUF.Text <> "SP" Then
                                xmldepois += "            <CFOP>6949</CFOP>" & vbCrLf
                            Else
                                xmldepois += "            <CFOP>5949</CFOP>" & vbCrLf
                            End If
                        ElseIf cmbNatOper.Text = "Venda de Ativo Imobilizado" Then
                            If txtNFeUF.Text <> "SP" Then
                                xmldepois += "            <CFOP>6551</CFOP>" & vbCrLf
                            Else
                                xmldepois += "            <CFOP>5551</CFOP>" & vbCrLf
                            End If
                        Else
                            If txtNFeUF.Text <> "SP" Then
                                If cmbTipCont.Text.Substring(0, 1) <> "1" Then
                                    xmldepois += "            <CFOP>6108</CFOP>" & vbCrLf
                                Else
                                    xmldepois += "            <CFOP>6102</CFOP>" & vbCrLf
                                End If
                            Else
                                xmldepois += "            <CFOP>5102</CFOP>" & vbCrLf
                            End If
                        End If
                        xmldepois += "            <uCom>UN</uCom>" & vbCrLf
                        xmldepois += "            <qCom>" & CStr(dgvItens.Rows(wdados).Cells(5).Value).Replace(",", ".") & "00</qCom>" & vbCrLf
                        ' The unit price is formatted to two decimals without grouping, then the
                        ' comma becomes a point. Under a comma-decimal culture, 12.5 formats as
                        ' "12,50" and is written 12.50.
                        xmldepois += "            <vUnCom>" & Format(dgvItens.Rows(wdados).Cells(6).Value, "####0.00").Replace(",", ".") & "</vUnCom>" & vbCrLf
                        ' `vProd` is `Cells(5)` times `Cells(6)`. The grouped format is undone by
                        ' dropping dots and turning the decimal comma into a point, so 1234.5 goes
                        ' "1.234,50" to "1234,50" to "1234.50". The same chain serves the item
                        ' bases and amounts below.
                        xmldepois += "            <vProd>" & Format(dgvItens.Rows(wdados).Cells(5).Value * dgvItens.Rows(wdados).Cells(6).Value, "##,##0.00").Replace(".", "").Replace(",", ".") & "</vProd>" & vbCrLf
                        xmldepois += "            <cEANTrib/>" & vbCrLf
                        xmldepois += "            <uTrib>UN</uTrib>" & vbCrLf
                        xmldepois += "            <qTrib>" & CStr(dgvItens.Rows(wdados).Cells(5).Value).Replace(",", ".") & "00</qTrib>" & vbCrLf
                        xmldepois += "            <vUnTrib>" & Format(dgvItens.Rows(wdados).Cells(6).Value, "####0.00").Replace(",", ".") & "</vUnTrib>" & vbCrLf
                        xmldepois += "            <indTot>1</indTot>" & vbCrLf
                        xmldepois += "         </prod>" & vbCrLf
                        xmldepois += "         <imposto>" & vbCrLf
                        xmldepois += "            <ICMS>" & vbCrLf
                        ' Amount-bearing ICMS is written only for returns with `chkICM` ticked.
                        ' The rate is `Cells(7)`, the value is `Cells(2)` times that rate over
                        ' 100, and each row's value is rounded to two places before it is added to
                        ' `wTotICMS`.
                        If cmbNatOper.Text = "Devolução de Mercadorias" And chkICM.Checked = True Then
                            xmldepois += "               <ICMSSN900>" & vbCrLf
                            xmldepois += "                  <orig>0</orig>" & vbCrLf
                            xmldepois += "                  <CSOSN>900</CSOSN>" & vbCrLf
                            xmldepois += "                  <modBC>3</modBC>" & vbCrLf
                            xmldepois += "                  <vBC>" & Format(dgvItens.Rows(wdados).Cells(5).Value * dgvItens.Rows(wdados).Cells(6).Value, "##,##0.00").Replace(".", "").Replace(",", ".") & "</vBC>" & vbCrLf
                            xmldepois += "                  <pICMS>" & Format(dgvItens.Rows(wdados).Cells(7).Value, "####0.00").Replace(",", ".") & "</pICMS>" & vbCrLf
                            xmldepois += "                  <vICMS>" & Format(dgvItens.Rows(wdados).Cells(2).Value * (dgvItens.Rows(wdados).Cells(7).Value / 100), "####0.00").Replace(",", ".") & "</vICMS>" & vbCrLf
                            wTotICMS = wTotICMS + Math.Round(CDbl(dgvItens.Rows(wdados).Cells(2).Value * (dgvItens.Rows(wdados).Cells(7).Value / 100)), 2)
                            xmldepois += "               </ICMSSN900>" & vbCrLf
                        Else
                            ' In every other case the item carries the CSOSN shown in `lblICMS`,
                            ' with no amounts.
                            xmldepois += "               <ICMSSN102>" & vbCrLf
                            xmldepois += "                  <orig>0</orig>" & vbCrLf
                            xmldepois += "                  <CSOSN>" & lblICMS.Text & "</CSOSN>" & vbCrLf
                            xmldepois += "               </ICMSSN102>" & vbCrLf
                        End If

                        xmldepois += "            </ICMS>" & vbCrLf

                        xmldepois += "            <IPI>" & vbCrLf
                        xmldepois += "               <cEnq>999</cEnq>" & vbCrLf
                        xmldepois += "               <IPINT>" & vbCrLf
                        ' Every item declares IPI through the not-taxed group with the CST from
                        ' `Login.wEmpIPINFe`, and the total `vIPI` stays 0.00.
                        xmldepois += "                  <CST>" & Trim(Login.wEmpIPINFe) & "</CST>" & vbCrLf 'Caso o produto tenha não tenha ipi use "53"
                        xmldepois += "               </IPINT>" & vbCrLf
                        xmldepois += "            </IPI>" & vbCrLf
                        xmldepois += "            <PIS>" & vbCrLf
                        ' `lblPIS.Text` is compared as a number. CST "07" is 7, below 10, and
                        ' gives `PISNT` with only the CST, while "49" gives `PISOutr`. With
                        ' `Cells(5)` 2, `Cells(6)` 50 and rate 1.65, `vBC` is 100.00 and `vPIS` is
                        ' 1.65, and the unrounded product is added to `wTotPis`.
                        If lblPIS.Text < 10 Then
                            xmldepois += "               <PISNT>" & vbCrLf
                            xmldepois += "                  <CST>" & lblPIS.Text & "</CST> " & vbCrLf
                            xmldepois += "               </PISNT>" & vbCrLf
                        Else
                            xmldepois += "               <PISOutr>" & vbCrLf
                            xmldepois += "                  <CST>" & lblPIS.Text & "</CST> " & vbCrLf
                            xmldepois += "                  <vBC>" & Format(dgvItens.Rows(wdados).Cells(5).Value * dgvItens.Rows(wdados).Cells(6).Value, "##,##0.00").Replace(".", "").Replace(",", ".") & "</vBC> " & vbCrLf
                            xmldepois += "                  <pPIS>" & Format(CDbl(lblAliqPIS.Text), "####0.0000").Replace(",", ".") & "</pPIS> " & vbCrLf
                            xmldepois += "                  <vPIS>" & Format(dgvItens.Rows(wdados).Cells(5).Value * dgvItens.Rows(wdados).Cells(6).Value * (lblAliqPIS.Text / 100), "##,##0.00").Replace(".", "").Replace(",", ".") & "</vPIS> " & vbCrLf
                            xmldepois += "               </PISOutr>" & vbCrLf
                            wTotPis = wTotPis + (dgvItens.Rows(wdados).Cells(5).Value * dgvItens.Rows(wdados).Cells(6).Value * (lblAliqPIS.Text / 100))
                        End If
                        xmldepois += "            </PIS>" & vbCrLf
                        xmldepois += "            <COFINS>" & vbCrLf
                        ' COFINS follows the same split and arithmetic with `lblCOFINS` and
                        ' `lblAliqCOFINS`, adding to `wTotCofins`.
                        If lblCOFINS.Text < 10 Then
                            xmldepois += "               <COFINSNT>" & vbCrLf
                            xmldepois += "                  <CST>" & lblCOFINS.Text & "</CST> " & vbCrLf
                            xmldepois += "               </COFINSNT>" & vbCrLf
                        Else
                            xmldepois += "               <COFINSOutr>" & vbCrLf
                            xmldepois += "                  <CST>" & lblCOFINS.Text & "</CST> " & vbCrLf
                            xmldepois += "                  <vBC>" & Format(dgvItens.Rows(wdados).Cells(5).Value * dgvItens.Rows(wdados).Cells(6).Value, "##,##0.00").Replace(".", "").Replace(",", ".") & "</vBC> " & vbCrLf
                            xmldepois += "                  <pCOFINS>" & Format(CDbl(lblAliqCOFINS.Text), "####0.0000").Replace(",", ".") & "</pCOFINS> " & vbCrLf
                            xmldepois += "                  <vCOFINS>" & Format(dgvItens.Rows(wdados).Cells(5).Value * dgvItens.Rows(wdados).Cells(6).Value * (lblAliqCOFINS.Text / 100), "##,##0.00").Replace(".", "").Replace(",", ".") & "</vCOFINS> " & vbCrLf
                            xmldepois += "               </COFINSOutr>" & vbCrLf
                            wTotCofins = wTotCofins + (dgvItens.Rows(wdados).Cells(5).Value * dgvItens.Rows(wdados).Cells(6).Value * (lblAliqCOFINS.Text / 100))
                        End If
                        xmldepois += "            </COFINS>" & vbCrLf
                        xmldepois += "         </imposto>" & vbCrLf
                        xmldepois += "      </det>" & vbCrLf
                        ' Only rows that produced a `det` add to `vTotal`, so the total `vProd` is
                        ' the sum of unrounded item values.
                        vTotal = vTotal + (dgvItens.Rows(wdados).Cells(5).Value * dgvItens.Rows(wdados).Cells(6).Value)
                    End If
                    wdados = wdados + 1

                End While

                xmldepois += "      <total>" & vbCrLf
                xmldepois += "         <ICMSTot>" & vbCrLf
                ' For taxed returns, `vBC` is the whole `lblTot` and `vICMS` is the sum of rounded
                ' item values; otherwise both are 0.00, matching the amount-free ICMSSN102 items.
                If cmbNatOper.Text = "Devolução de Mercadorias" And chkICM.Checked = True Then
                    xmldepois += "            <vBC>" & lblTot.Text.Replace(".", "").Replace(",", ".") & "</vBC>" & vbCrLf
                    xmldepois += "            <vICMS>" & Format(wTotICMS, "####0.00").Replace(",", ".") & "</vICMS>" & vbCrLf
                Else
                    xmldepois += "            <vBC>0.00</vBC>" & vbCrLf
                    xmldepois += "            <vICMS>0.00</vICMS>" & vbCrLf
                End If

                xmldepois += "            <vICMSDeson>0.00</vICMSDeson>" & vbCrLf
                xmldepois += "            <vFCPUFDest>0.00</vFCPUFDest>" & vbCrLf
                xmldepois += "            <vICMSUFDest>0.00</vICMSUFDest>" & vbCrLf
                xmldepois += "            <vICMSUFRemet>0.00</vICMSUFRemet>" & vbCrLf
                xmldepois += "            <vFCP>0.00</vFCP>" & vbCrLf
                xmldepois += "            <vBCST>0.00</vBCST>" & vbCrLf
                xmldepois += "            <vST>0.00</vST>" & vbCrLf
                xmldepois += "            <vFCPST>0.00</vFCPST>" & vbCrLf
                xmldepois += "            <vFCPSTRet>0.00</vFCPSTRet>" & vbCrLf
                ' `vProd` comes from the loop sum, while `vNF`, billing and payment use `lblTot`,
                ' so they agree only when `lblTot` equals the sum of the written items.
                xmldepois += "            <vProd>" & Format(CDbl(vTotal), "####0.00").Replace(",", ".") & "</vProd>" & vbCrLf
                xmldepois += "            <vFrete>0.00</vFrete>" & vbCrLf
                xmldepois += "            <vSeg>0.00</vSeg>" & vbCrLf
                xmldepois += "            <vDesc>0.00</vDesc>" & vbCrLf
                xmldepois += "            <vII>0.00</vII>" & vbCrLf
                xmldepois += "            <vIPI>0.00</vIPI>" & vbCrLf
                xmldepois += "            <vIPIDevol>0.00</vIPIDevol>" & vbCrLf
                ' The PIS and COFINS sums are rounded only here, when formatted to two decimals.
                xmldepois += "            <vPIS>" & Format(CDbl(wTotPis), "####0.00").Replace(".", "").Replace(",", ".") & "</vPIS>" & vbCrLf
                xmldepois += "            <vCOFINS>" & Format(CDbl(wTotCofins), "####0.00").Replace(".", "").Replace(",", ".") & "</vCOFINS>" & vbCrLf
                xmldepois += "            <vOutro>0.00</vOutro>" & vbCrLf
                xmldepois += "            <vNF>" & Format(CDbl(lblTot.Text), "####0.00").Replace(".", "").Replace(",", ".") & "</vNF>" & vbCrLf
                xmldepois += "         </ICMSTot>" & vbCrLf
                xmldepois += "      </total>" & vbCrLf
                xmldepois += "      <transp>" & vbCrLf
                ' `modFrete` is the first character of the freight combo text.
                xmldepois += "         <modFrete>" & cmbFrete.Text.Substring(0, 1) & "</modFrete>" & vbCrLf
                xmldepois += "         <transporta>" & vbCrLf
                ' Carrier details are written only when more than three characters of the carrier
                ' CNPJ remain after stripping. The UF inside `transporta` is SP in both cases, so
                ' even an otherwise empty carrier holds a UF.
                If txtCNPJTransp.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "").Length > 3 Then
                    xmldepois += "            <CNPJ>" & txtCNPJTransp.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "</CNPJ>" & vbCrLf
                    xmldepois += "            <xNome>" & Security.SecurityElement.Escape(Trim(txtNomeTransp.Text)) & "</xNome>" & vbCrLf
                    xmldepois += "            <IE>" & txtIETransp.Text.Replace(".", "").Replace(" ", "") & "</IE>" & vbCrLf
                    xmldepois += "            <xEnder>" & Security.SecurityElement.Escape(Trim(txtEndTransp.Text)) & "</xEnder>" & vbCrLf
                    xmldepois += "            <xMun>" & Security.SecurityElement.Escape(Trim(txtMunTransp.Text)) & "</xMun>" & vbCrLf
                End If
                xmldepois += "            <UF>SP</UF>" & vbCrLf
                xmldepois += "         </transporta>" & vbCrLf
                ' The weight text is converted to a number for the comparison, and text that does
                ' not convert raises `InvalidCastException`. A positive weight adds one `vol` with
                ' the same value as net and gross weight to three decimals; for example, 12.5 is
                ' written 12.500.
                If txtPesoTransp.Text > 0 Then
                    xmldepois += "         <vol>" & vbCrLf
                    xmldepois += "            <qVol>" & txtVolumeTransp.Text & "</qVol>" & vbCrLf
                    xmldepois += "            <esp>VOLUME</esp>" & vbCrLf
                    xmldepois += "            <pesoL>" & Format(CDbl(txtPesoTransp.Text), "####0.000").Replace(",", ".") & "</pesoL>" & vbCrLf
                    xmldepois += "            <pesoB>" & Format(CDbl(txtPesoTransp.Text), "####0.000").Replace(",", ".") & "</pesoB>" & vbCrLf
                    xmldepois += "         </vol>" & vbCrLf
                End If
                xmldepois += "      </transp>" & vbCrLf
                'Os abaixo são de boletos
                xmldepois += "      <cobr>" & vbCrLf
                xmldepois += "         <fat>" & vbCrLf
                ' Billing uses the note number as the invoice number and `lblTot` as both original
                ' and net value, with no discount.
                xmldepois += "            <nFat>" & txtNumNota.Text & "</nFat>" & vbCrLf
                xmldepois += "            <vOrig>" & Format(CDbl(lblTot.Text), "####0.00").Replace(",", ".") & "</vOrig>" & vbCrLf
                xmldepois += "            <vDesc>0.00</vDesc>" & vbCrLf
                xmldepois += "            <vLiq>" & Format(CDbl(lblTot.Text), "####0.00").Replace(",", ".") & "</vLiq>" & vbCrLf
                xmldepois += "         </fat>" & vbCrLf
                xmldepois += "      </cobr>" & vbCrLf
                xmldepois += "      <pag>" & vbCrLf
                xmldepois += "         <detPag>" & vbCrLf
                ' Returns and remittances record payment type 90 with value 0.00. Other natures
                ' take `indPag` from the combo's first character, type 01 and `lblTot` as the paid
                ' value.
                If cmbNatOper.Text = "Devolução de Mercadorias" Or cmbNatOper.Text = "Remessa para troca em Garantia" Or cmbNatOper.Text = "Simples Remessa" Then
                    xmldepois += "            <tPag>90</tPag>" & vbCrLf
                    xmldepois += "            <vPag>0.00</vPag>" & vbCrLf
                Else
                    xmldepois += "            <indPag>" & cmbIndPag.Text.Substring(0, 1) & "</indPag>" & vbCrLf
                    xmldepois += "            <tPag>01</tPag>" & vbCrLf
                    xmldepois += "            <vPag>" & Format(CDbl(lblTot.Text), "####0.00").Replace(",", ".") & "</vPag>" & vbCrLf
                End If
                xmldepois += "         </detPag>" & vbCrLf
                xmldepois += "      </pag>" & vbCrLf

                ' infAdic is always written. With a CSRT hash longer than 10 characters, infRespTec
                ' follows it.
                xmldepois += "      <infAdic>" & vbCrLf
                ' `infCpl` joins the observation and complement texts with a space and trims the
                ' result; & becomes "e" and apostrophes are dropped.
                xmldepois += "         <infCpl>" & Trim(txtNFeObs.Text.Replace("&", "e").Replace("'", "") & " " & Trim(txtComplemento.Text.Replace("&", "e").Replace("'", ""))) & "</infCpl>" & vbCrLf
                xmldepois += "      </infAdic>" & vbCrLf
                If Login.wCSRT.Length > 10 Then
                    'Utilizaremos infRespTec
                    xmldepois += "      <infRespTec>" & vbCrLf
                    xmldepois += "         <CNPJ>11222333000181</CNPJ>" & vbCrLf
                    xmldepois += "         <xContato>Suporte</xContato>" & vbCrLf
                    xmldepois += "         <email>suporte@empresa.example</email>" & vbCrLf
                    xmldepois += "         <fone>11900000000</fone>" & vbCrLf
                    xmldepois += "         <hashCSRT>" & Login.wCSRT & "</hashCSRT>" & vbCrLf
                    xmldepois += "      </infRespTec>" & vbCrLf
                End If
                xmldepois += "   </infNFe>" & vbCrLf
                xmldepois += "</NFe>" & vbCrLf
                ' Every apostrophe becomes a double quote, so the attributes written with
                ' apostrophes (`encoding`, `xmlns`, `Id`, `versao`, `nItem`) end up double-quoted.
                ' That is why the free-text fields above remove or escape apostrophes.
                xmldepois = Replace(xmldepois, "'", Chr(34))

                ' The file is opened again and receives the whole document in one write, after
                ' the XML is complete, so a failure while building it leaves no writer open.
                If wGrava.ExiteConexaoInternet("http://www.google.com") = True Then
                    ' With a connection, the document keeps the plain .xml name and overwrites the
                    ' empty file created earlier. Without one, it is written under the same key
                    ' with "-env-dpec.xml" added, and the empty .xml stays in place.
                    arq = New System.IO.StreamWriter(Application.StartupPath & "\NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtDocumento.Text.Length) & txtDocumento.Text) & ".xml")
                Else
                    arq = New System.IO.StreamWriter(Application.StartupPath & "\NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtDocumento.Text.Length) & txtDocumento.Text) & "-env-dpec.xml")
                End If
                arq.Write(xmldepois)
                arq.Close()

                Dim wCnxn As New ClnVendas
                With wCnxn
                    .Usuario = Login.UsernameTextBox.Text
                    ' `NNFe` stores "NFe" plus the key, the same value given to `lblNFe` and, in
                    ' environment 1, to `txtNFe`.
                    .NNFe = "NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtDocumento.Text.Length) & txtDocumento.Text)
                    .Documento = mskCliCNPJ.Text
                    .NumPedido = txtNumNota.Text
                    .valor = lblTot.Text
                    .DescontoV = 0
                    .CFOP = ""
                    .Nome = txtNome.Text
                    .Controle = ""
                    .Data = Date.Now
                End With
                ' A failure saving the fiscal record is shown. The XML is already written, so
                ' numbering, logging and printing still go ahead and the number is not reused.
                Try
                    wCnxn.GravarRegFiscal()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Registro fiscal não gravado", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' `lblNFe` gets the key in every environment, while `txtNFe`, which blocks a
                ' second run, is set only in the branch below.
                lblNFe.Text = "NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtDocumento.Text.Length) & txtDocumento.Text)

                'Atualizar No. da Nota
                If lblCondNFe.Text.Substring(0, 1) = "1" Then
                    Dim wPac As New ClnVendas
                    ' The number update is keyed by the issuer CNPJ label, and the next number is
                    ' read back from `VerifiFiliais` with the same label.
                    wPac.AtuNumNfeLojas(lblCNPJ.Text)
                    MessageBox.Show("NFe " & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtDocumento.Text.Length) & txtDocumento.Text) & " Confirmada", "NFe", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Dim gTras As New ClnAcerto
                    With gTras
                        .Usuario = Login.UsernameTextBox.Text
                        .Data = Date.Now
                        .Qtd = 0
                        .Observacao = "NFe " & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtDocumento.Text & " Gerada por " & Login.UsernameTextBox.Text
                    End With
                    gTras.Gravar()
                    txtNFe.Text = "NFe" & digito("35" & Format(Date.Now, "yy") & Format(Date.Now, "MM") & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "55001" & "000000000".Substring(0, 9 - txtNumNota.Text.Length) & txtNumNota.Text & "1" & "00000000".Substring(0, 8 - txtDocumento.Text.Length) & txtDocumento.Text)
                    Dim wRegOpcao As New ClnVendas
                    Dim wEmp As SqlDataReader = wRegOpcao.VerifiEmp("")

                    'Atualizar No. da Nota
                    Try


                        Dim wRegPed As New ClnVendas
                        ' `txtNumNota` becomes the stored `NumNotaE` plus one. With no row it
                        ' keeps its value, and any exception only shows the access message without
                        ' undoing earlier steps.
                        Dim wRegPedido1 As SqlDataReader = wRegPed.VerifiFiliais(lblCNPJ.Text)
                        If wRegPedido1.Read = True Then
                            txtNumNota.Text = wRegPedido1("NumNotaE") + 1
                        End If

                    Catch ex As Exception
                        MessageBox.Show("Acesso negado..")
                    End Try


                    MessageBox.Show("O Sistema ira Tentar Abrir o Sistema Caso a Nota tenha sido Autorizada", "Atenção", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' `Sleep` blocks the UI thread for 7000 ms after the message is closed, before
                    ' the print command is written.
                    System.Threading.Thread.Sleep(7000)
                    Dim aquivo1 As System.IO.StreamWriter
                    ' `ENT.Txt` in the `Login.wLocalACBr` folder is overwritten, because append is
                    ' False, with a single command line.
                    aquivo1 = New StreamWriter(Login.wLocalACBr & "\ENT.Txt", False)
                    ' The path is `Login.wLocalNFeXML`\CNPJ
                    ' digits\Enviado\Autorizados\20yyMM\key-procNFe.xml. `txtNFe` is "NFe"
                    ' followed by the key, so characters 5–6 are the key's year and 7–8 its month.
                    aquivo1.WriteLine("NFE.ImprimirDanfe(" & Login.wLocalNFeXML & "\" & lblCNPJ.Text.Replace(".", "").Replace("/", "").Replace("-", "").Replace(" ", "") & "\Enviado\" & "Autorizados\20" & txtNFe.Text.Substring(5, 2) & txtNFe.Text.Substring(7, 2) & "\" & txtNFe.Text & "-procNFe.xml, , , ,1)")
                    aquivo1.Close()

                End If

                Emitindo.Close()
                ' The document box returns to 0 and is enabled, and `lblTot` is set to 0, so the
                ' next order starts from an empty total.
                txtDocumento.Text = 0
                txtDocumento.Enabled = True
                lblTot.Text = 0

                txtDocumento.Focus()

            Else

                ' An invalid document writes no file and shows no progress form; focus returns to
                ' the document mask.
                MsgBox("Documento Inválido")
                mskCliCNPJ.Focus()
            End If
        Else
            ' This message covers every failed field check, including `Login.wEmpreNFe` not being
            ' "S".
            MessageBox.Show("O Pedido ou o Terminal não possuem Caracteristicas para Emissão", "NFe não Gerada")
        End If
        ' `CarregaGrid` runs after all three outcomes of the checks; the early exit on
        ' `Login.wwwSTFin` skips it.
        CarregaGrid()
    End Sub
End Class
