' Imports point-of-sale NFC-e XML files into sales and exports client and product lists for KW.
' Processa_XML parses one file into the form's labels, text boxes and product grid. Grava_Venda
' then reads those controls back to insert a vendac header and vendai items, book the stock output
' and, for store credit, create a receivable through Grava_ContaReceberTV. The controls are the
' only hand-off between the two, so Processa_XML must run right before Grava_Venda for each file,
' and cmdKWVendas_Click calls the pair for every XML in each day folder of the chosen range.
' cmdKWExp_Click writes the export files, and the title-bar handlers let the user drag the window.
Imports System.Xml
Imports System.IO
Imports BarcodeLib
Imports ZenteVio.f_Prod_Cad
Imports System.Security
Imports MySql.Data.MySqlClient
Imports ZenteVio.CustomCode

Partial Public Class f_Balancas_Cad
    Inherits Form

    ''' <summary>
    ''' Inserts one open receivable for the sale: a single installment, due 30 days after today, for
    ''' the amount in lblValorPrazo. Id_Referencia carries the "VDC-" reference built by
    ''' Grava_Venda, which ties the receivable to the sale header.
    ''' </summary>
    Private Function Grava_ContaReceberTV(varIdReferencia As String, varCodigoParticipante As String) As Boolean
        ' Grava dados de Vendas a Prazo
        ' =========================================================
        Dim drAux1 As DataRow
        Dim varIdChave As String
        ' Supplies the random suffix of the key. The key is the date and time digits, then the
        ' unpadded millisecond, then a number from 0 to 998.
        Dim Rd As New Random
        'Montar Id_Chave
        varIdChave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & DateTime.Now.Millisecond & Rd.Next(0, 999)

        ' Carrega dados p/ objetos
        Dim selAux1 As String = "Select * from Contas_RP Where Id_Chave = 'NovoNovoNovo';"
        ' The Where clause filters on a placeholder key, so Fill returns the Contas_RP columns
        ' with no rows. The command builder needs that schema to generate the INSERT.
        Dim daAux1 = New MySqlDataAdapter(selAux1, ADOCom)
        Dim dsAux1 = New DataTable
        Dim bdAux1 = New MySqlCommandBuilder(daAux1)
        daAux1.Fill(dsAux1)

        ' The row is added to the table before its fields are set. Update sends it as an INSERT
        ' because its state is Added.
        drAux1 = dsAux1.NewRow
        dsAux1.Rows.Add(drAux1)

        varIdChave = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & DateTime.Now.Millisecond & Rd.Next(0, 999)

        drAux1("Id_Chave") = varIdChave

        drAux1("Id_Referencia") = varIdReferencia
        drAux1("Empresa") = varVG_Empresa.CodigoLoja
        drAux1("CodigoParticipante") = varCodigoParticipante

        ' The same moment is stored twice: as yyyyMMdd text for index-style filtering and as a
        ' full date value.
        drAux1("DataFaturaIND") = Format(Date.Now, "yyyyMMdd")
        drAux1("DataFaturamento") = Date.Now

        drAux1("TipoOC") = "C"
        drAux1("TipoRP") = "R" ' A Receber

        drAux1("Parcela") = "1"
        drAux1("Vencimento") = Date.Now.AddDays(30)
        drAux1("Situacao") = "00" ' Aberta

        ' lblValorPrazo holds the vPag text with "." turned into ",". CDbl reads it under a
        ' comma-decimal culture, so "35.90" becomes "35,90", which becomes 35.9.
        drAux1("ValorParcela") = CDbl(lblValorPrazo.Text)

        ' GetUpdateCommand makes the builder generate its commands before Update. Only the INSERT
        ' is used here, because the table holds only the new Added row.
        bdAux1.GetUpdateCommand()
        daAux1.Update(dsAux1)

        BD_Id_Chave("Contas_RP", varIdChave)

    End Function
    ''' <summary>
    ''' Parses one NFC-e file into the form. On success, txtNotaFiscal, txtNumeroSerie, cmdDataXML,
    ''' LblChaveNFe, txtCPF, lblValorPrazo, the total labels and one grid row per det item are
    ''' filled. When the file is skipped or cannot be loaded, the method exits with lblTotalFinal
    ''' empty and the grid cleared, and that makes Grava_Venda skip it.
    ''' </summary>
    Private Sub Processa_XML(varArquivoXML As String)
        ' Código para processa XML
        ' Declaração 
        ' =============================================
        ' Estrutura Objetos XML
        ' =============================================
        '   <nfe:nfeProc versao="2.00" xmlns:nfe="http://www.portalfiscal.inf.br/nfe">
        '        <nfe:NFe xmlns="http://www.portalfiscal.inf.br/nfe">
        '        </nfe:NFe>
        '   <nfe:protNFe versao="2.00">
        '    </nfe:nfeProc>

        Dim varCSTICMS As String
        Dim varCSTPIS As String
        Dim varCSTCOFINS As String
        Dim varCampoDado As String
        Dim varAntNS As String

        Dim varNumeroNota As String
        Dim varSerieNota As String
        Dim varDataEmissao As String
        Dim varTipoNota As String
        Dim varChaveNFe As String
        Dim varValorTotal As String

        Dim varItemNota As Integer

        Dim varVG_Ent_CodigoProduto As String
        Dim varSitTributário As String

        ' Cleared before any check, so every early exit below leaves it empty. Grava_Venda treats
        ' an empty total as "nothing to save".
        lblTotalFinal.Text = ""
        ' Desconsidera arquivos de evento de acordo com a SEFAZ
        If InStr(varArquivoXML.ToLower, "evento") <> 0 Then Exit Sub

        ' The grid is emptied for each file. Row indexes in the item loop then match item numbers
        ' minus one.
        grdProd.Rows.Clear()
        Application.DoEvents()

        ' Verifica arquivo.. 
        ' =============================================

        Dim doc As New XmlDocument
        ' The "nfe" prefix is bound to the NF-e namespace. Every XPath below must use it, because
        ' the elements sit in that default namespace and unprefixed paths would not match them.
        Dim mgr As New XmlNamespaceManager(doc.NameTable)
        mgr.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        ' Carrega arquivos XML
        ' =============================================
        Try
            ' A missing or malformed file lands in the Catch block. It shows the status for two
            ' seconds, appends a line to ErrosKW.txt in the application folder, and skips the
            ' file. An empty path, as passed by imgIcon_Click, also ends here.
            doc.Load(varArquivoXML)

        Catch ex As Exception
            LblStatus.Text = varArquivoXML & " - arquivo não processado."
            TempoMilisec(2000, True)
            GravaLogTXT(App_Path() & "\ErrosKW.txt", Date.Now & " - Arquivo invalido 1 : " & varArquivoXML)
            Exit Sub

        End Try

        varAntNS = "nfe:nfeProc/"

        varAntNS = "nfe:nfeProc/"

        Dim node As XmlNode = doc.SelectSingleNode("nfe:nfeProc", mgr)

        ' Files wrapped in nfeProc are read through the "nfe:nfeProc/" prefix. If ide is not found
        ' there, the prefix is dropped and the document root is tried as a bare NFe. Every later
        ' path is built from varAntNS, so both layouts work.
        node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:ide", mgr)

        If node Is Nothing Then
            varAntNS = ""
            node = doc.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", mgr)
        End If

        If node Is Nothing Then
            LblStatus.Text = varArquivoXML & " - 2.. arquivo não processado."
            TempoMilisec(2000, True)
            GravaLogTXT(App_Path() & "\ErrosKW.txt", Date.Now & " - Arquivo invalido 2 : " & varArquivoXML)
            Exit Sub
        End If

        ' nNF must be numeric. It is padded to six digits before display, so "1234" becomes
        ' "001234".
        varNumeroNota = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:nNF", mgr).InnerText
        varSerieNota = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:serie", mgr).InnerText

        ' Acrescenta zeros a esquerda..
        varNumeroNota = Format(varNumeroNota * 1, "000000")
        txtNotaFiscal.Text = varNumeroNota
        txtNumeroSerie.Text = varSerieNota

        node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:emit", mgr)

        ' Data de emissão
        node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:dhEmi", mgr)
        ' dhEmi, which includes the time, is tried first. dEmi is the fallback. If neither exists,
        ' node is Nothing and InnerText raises.
        If node Is Nothing Then
            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:dEmi", mgr)
        End If
        varDataEmissao = node.InnerText
        cmdDataXML.Value = CDate(varDataEmissao)

        ' Tipo da Nota (0) Entrada (1) Saída
        node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:tpNF", mgr)
        varTipoNota = node.InnerText

        If varTipoNota = "0" Then
            ' Receba isso ai (entrada)
        End If

        ' Extrai chave nfe
        Dim nodeNota As XmlNode = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe", mgr)
        ' The infNFe key is taken from the first attribute whose text contains "nfe". With versao
        ' first and Id second, attribute 0 is "4.00", so Id ("NFe3519…") is used. Grava_Venda
        ' later keeps only its digits.
        varChaveNFe = nodeNota.Attributes(0).InnerText
        If InStr(LCase(varChaveNFe), "nfe") = 0 Then
            varChaveNFe = nodeNota.Attributes(1).InnerText
        End If

        LblChaveNFe.Text = varChaveNFe
        Application.DoEvents()
        ' ============================================
        If varNumeroNota * 1 = 1235 Then Beep()
        ' Client and store-credit fields are reset for each file, so values from the previous file
        ' cannot carry over into this sale.
        txtCPF.Text = ""
        lblValorPrazo.Text = "0"
        ' Identifica Cliente (CPF / CNPJ)
        ' ==============================================
        node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:CNPJ", mgr)
        ' dest/CNPJ is preferred and dest/CPF is the fallback. When the note has no dest, txtCPF
        ' stays empty and the sale is saved without a client.
        If node Is Nothing Then node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:CPF", mgr)
        If Not IsNothing(node) Then

            Dim varCPF As String = node.InnerText
            If varCPF <> "" Then txtCPF.Text = varCPF

        End If
        ' Tipo de pagamento (01 Dinheiro) (02 Cartao) (03 Cheque) (05 Credito Loja)
        ' ===============================================================================
        node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:pag/nfe:tPag", mgr)
        lblValorPrazo.Text = "0"
        ' Only the first pag/tPag is read. Code "05", store credit, copies vPag into
        ' lblValorPrazo. Any other code leaves it "0", so no receivable is created.
        If Not IsNothing(node) Then
            If node.InnerText = "05" Then
                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:pag/nfe:vPag", mgr)
                lblValorPrazo.Text = node.InnerText.Replace(".", ",")
            End If
        End If

        ' Total Produtos
        node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vNF", mgr)
        ' vNF, the note total, fills both the products and the final total labels. The "." to ","
        ' swap lets the later CDbl/IsNumeric calls parse it under a comma-decimal culture.
        varValorTotal = node.InnerText
        lblTotalProdutos.Text = varValorTotal.Replace(".", ",")
        lblTotalFinal.Text = varValorTotal.Replace(".", ",")

        ' Total Base Icms -  No Sistema Normal
        node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vBC", mgr)
        varValorTotal = node.InnerText
        lblTotBaseICMSN.Text = varValorTotal.Replace(".", ",")

        ' Total Valor Icms  - No Sistema Normal
        node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vICMS", mgr)
        varValorTotal = node.InnerText
        lblTotICMSN.Text = varValorTotal.Replace(".", ",")
        ' XPath positions start at 1, so det[1] is the first item.
        varItemNota = 1

        Do While True

            ' Verifica se ha itens na nota..
            ' ====================================
            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:prod/nfe:xProd", mgr)

            ' The loop ends at the first det position without prod/xProd. For a note with 3 items,
            ' det[4] returns Nothing and exactly 3 rows are built.
            If node Is Nothing Then
                Exit Do
            End If

            ' Localiza produto pelo CProd
            ' ====================================
            Application.DoEvents()

            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:prod/nfe:cProd", mgr)
            ' cProd must be numeric. It is padded to six digits to match product codes, so "57"
            ' becomes "000057".
            varCampoDado = Format(node.InnerText * 1, "000000")

            ' Monta grid de produtos
            ' =======================================
            grdProd.Rows.Add()
            ' The row just added is at index varItemNota - 1 only because the grid was cleared at
            ' the start. CurrentRow then points at it for all the cell writes below.
            grdProd.CurrentCell = grdProd.Rows(varItemNota - 1).Cells(1)
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = (varCampoDado)
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoFornecedor").Value = varVG_Ent_CodigoProduto
            grdProd.Refresh()

            ' Descrição do Produto
            ' =========================
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue = "" Then

                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:prod/nfe:cEAN", mgr)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = node.InnerText

                If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue = "" Then

                    node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:prod/nfe:xProd", mgr)
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value = node.InnerText
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Style.ForeColor = Color.Firebrick

                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)

                End If
            End If

            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:prod/nfe:CFOP", mgr)
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CFOP").Value = node.InnerText

            ' Extrai NCM (Somente para atualizar cadastro)
            ' ==============================================
            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:prod/nfe:NCM", mgr)
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("NCM_XML").Value = node.InnerText

            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:prod/nfe:qCom", mgr)
            ' Each numeric tag goes through the same steps: "." is swapped for ",", then the text
            ' is multiplied by 1 to force a number. Under a comma-decimal culture, "2.000" becomes
            ' 2.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = node.InnerText.Replace(".", ",") * 1

            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:prod/nfe:vUnCom", mgr)
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = node.InnerText.Replace(".", ",") * 1

            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:prod/nfe:vProd", mgr)
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Total").Value = node.InnerText.Replace(".", ",") * 1

            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:prod/nfe:vDesc", mgr)
            ' vDesc is optional. The discount defaults to "0", so the subtraction below always has
            ' a value.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = "0"
            If Not IsNothing(node) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = node.InnerText.Replace(".", ",") * 1
            End If

            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:prod/nfe:vProd", mgr)
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Total").Value = node.InnerText.Replace(".", ",") * 1

            ' Total is the gross vProd minus the item discount. For example, vProd 100.00 and
            ' vDesc 5.00 give Total 95. The cells' formatted values are reparsed by multiplying by
            ' 1.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Total").Value = (grdProd.Rows(grdProd.CurrentRow.Index).Cells("Total").FormattedValue * 1) _
            - (grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").FormattedValue * 1)

            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:prod/nfe:vOutro", mgr)
            If Not IsNothing(node) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Despesa").Value = node.InnerText.Replace(".", ",") * 1
            End If

            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:prod/nfe:vFrete", mgr)
            If Not IsNothing(node) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Frete").Value = node.InnerText.Replace(".", ",") * 1
            End If

            ' Extrai CST/ICMS
            ' ==================================
            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:ICMS", mgr)
            ' The first child of ICMS is the tax group, such as ICMS00 or ICMSSN102. A name
            ' starting with "ICMSSN" marks the simplified regime, "SN". Anything else is the
            ' normal regime, "EG".
            varCSTICMS = node.ChildNodes(0).Name

            If UCase(LeftPN(varCSTICMS, 6)) = "ICMSSN" Then
                varCSTICMS = "SN"
            Else
                varCSTICMS = "EG"
            End If

            ' Regime de Sistema Normal
            If varCSTICMS = "EG" Then
                ' InnerText joins the group's child texts in order, so its first characters are
                ' orig followed by the code. For example, orig 0 with CST 00 gives "000", and orig
                ' 0 with CSOSN 102 gives "0102". This prefix is stored as CST_ICMS.
                varSitTributário = LeftPN(node.InnerText, 3)
            Else
                varSitTributário = LeftPN(node.InnerText, 4)
            End If

            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_ICMS").Value = varSitTributário

            ' Dropping the leading orig digit leaves the bare code: "000" becomes "00" and "0102"
            ' becomes "102". The code is then used both to choose a branch and to build the group
            ' name in the XPaths below.
            varSitTributário = Mid(varSitTributário, 2, 9)

            ' CST 00 and 20 carry own-ICMS base, rate and value inside ICMS00 or ICMS20. Those
            ' three tags must be present, or InnerText raises.
            If varSitTributário = "00" Or varSitTributário = "20" Then
                ' Base de Icms Normal
                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:ICMS/nfe:ICMS" & varSitTributário & "/nfe:vBC", mgr)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSNormal").Value = node.InnerText.Replace(".", ",") * 1
                ' % Icms Nomal
                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:ICMS/nfe:ICMS" & varSitTributário & "/nfe:pICMS", mgr)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("PercICMSNormal").Value = node.InnerText.Replace(".", ",") * 1

                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:ICMS/nfe:ICMS" & varSitTributário & "/nfe:vICMS", mgr)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSNormal").Value = node.InnerText.Replace(".", ",") * 1
            End If

            ' CST 10 and 70 read the substitution (ST) base, rate and value from ICMS10 or ICMS70.
            If varSitTributário = "10" Or varSitTributário = "70" Then
                ' Base de Icms ST
                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:ICMS/nfe:ICMS" & varSitTributário & "/nfe:vBCST", mgr)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSST").Value = node.InnerText.Replace(".", ",") * 1
                ' % Icms ST
                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:ICMS/nfe:ICMS" & varSitTributário & "/nfe:pICMSST", mgr)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("PercICMSST").Value = node.InnerText.Replace(".", ",") * 1
                ' Valor ICMS ST
                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:ICMS/nfe:ICMS" & varSitTributário & "/nfe:vICMSST", mgr)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSST").Value = node.InnerText.Replace(".", ",") * 1

            End If

            ' CSOSN 201, 202 and 203 carry ST values. 203 is read from the ICMSSN202 group, so for
            ' 203 the path becomes .../ICMSSN202/nfe:vBCST.
            If varSitTributário = "201" Or varSitTributário = "202" Or varSitTributário = "203" Then
                Dim varSitTributário2 As String = varSitTributário
                If varSitTributário2 = "203" Then varSitTributário2 = "202"

                ' Base de Icms ST
                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:ICMS/nfe:ICMSSN" & varSitTributário2 & "/nfe:vBCST", mgr)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMSST").Value = node.InnerText.Replace(".", ",") * 1
                ' % Icms ST
                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:ICMS/nfe:ICMSSN" & varSitTributário2 & "/nfe:pICMSST", mgr)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("PercICMSST").Value = node.InnerText.Replace(".", ",") * 1
                ' Valor ICMS ST
                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:ICMS/nfe:ICMSSN" & varSitTributário2 & "/nfe:vICMSST", mgr)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorICMSST").Value = node.InnerText.Replace(".", ",") * 1

            End If

            ' Aliquota de IPI
            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:IPI", mgr)

            ' IPI is optional. Rate and value are read only from IPITrib, and each one is checked
            ' on its own, so a note with only IPINT leaves both cells empty.
            If Not IsNothing(node) Then

                ' Aliquota de IPI
                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:IPI/nfe:IPITrib/nfe:pIPI", mgr)

                If Not IsNothing(node) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("PercIPI").Value = node.InnerText.Replace(".", ",") * 1
                End If

                ' Valor IPI
                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:IPI/nfe:IPITrib/nfe:vIPI", mgr)

                If Not IsNothing(node) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorIPI").Value = node.InnerText.Replace(".", ",") * 1
                End If

            End If

            ' PIS/COFINS
            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:PIS", mgr)

            If Not IsNothing(node) Then

                ' Sit. Tributária
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_PIS").Value = node.ChildNodes(0)("CST").InnerText

                varCSTPIS = node.ChildNodes(0).Name

                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:PIS/nfe:" & varCSTPIS & "/nfe:vPIS", mgr)
                If Not IsNothing(node) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorPIS").Value = node.InnerText.Replace(".", ",") * 1
                End If

                ' Cofins
                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:COFINS", mgr)

                ' COFINS is read only inside the PIS branch, with the same group-name step as PIS.
                ' An item without PIS therefore also gets no COFINS value.
                varCSTCOFINS = node.ChildNodes(0).Name

                node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:imposto/nfe:COFINS/nfe:" & varCSTCOFINS & "/nfe:vCOFINS", mgr)
                If Not IsNothing(node) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorCofins").Value = node.InnerText.Replace(".", ",") * 1
                End If

            End If

            ' Leaves the cursor on the last row added before the next item is read.
            grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1)

            node = doc.SelectSingleNode(varAntNS & "nfe:NFe/nfe:infNFe/nfe:det[" & varItemNota & "]/nfe:prod/nfe:CFOP", mgr)
            varItemNota = varItemNota + 1

        Loop

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Reads the export folder from the KW-PathD setting, with C:\KW as the default, into
    ''' LblCaminhoKW, where both export routines read it. It then writes clients and products and
    ''' reports the elapsed whole seconds.
    ''' </summary>
    Private Sub cmdKWExp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdKWExp.Click

        LblCaminhoKW.Text = Config_VeltaTia("KW-PathD", "C:\KW", False, False, "*", "")
        Dim varHoraInicio As Date = Date.Now

        Gera_KW_Cli()
        Gera_KW_Prod()

        LblStatus.Text = "Arquivo KW gerado. " & DateDiff(DateInterval.Second, varHoraInicio, Date.Now) & " seg."

    End Sub

    Private Sub cmdKWVendas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdKWVendas.Click

        ' Gives the whole-day span between the two pickers. A span from 0 to 31 is accepted. For
        ' example, a range from the 1st to the 31st of a month is 30 days and passes.
        Dim varDatasinterval As Integer = Int(DateDiff(DateInterval.Day, cmdDataIni.Value, cmdDataFim.Value))

        If varDatasinterval > 31 Or varDatasinterval < 0 Then
            MsgBox("Diferença entre datas deve ser entre 0 e 31 dias.", vbInformation, "Aviso")
            Exit Sub
        End If

        LblCaminhoKW.Text = Config_VeltaTia("KW-PathD", "C:\KW", False, False, "*", "")

        Dim varDirArquivos As String = Config_VeltaTia("KW-PathD", "C:\KW", False, False, "*", "")
        ' Files are looked up under <KW-PathD>\NFCEPROC\<CNPJ digits>\yyyy-MM-dd, one folder per
        ' day.
        varDirArquivos = varDirArquivos + ("\NFCEPROC\" & Somente_Numero(varVG_Empresa.CNPJ) & "\")

        Dim varDir As DirectoryInfo
        Dim varDataProc As Date = cmdDataIni.Value

        ' Pega Data
        For k = 1 To 70

            If Not (System.IO.Directory.Exists(Path_Local(varDirArquivos & Format(varDataProc, "yyyy-MM-dd")))) Then

            Else

                varDir = New DirectoryInfo(Path_Local(varDirArquivos & Format(varDataProc, "yyyy-MM-dd")))

                Dim varContArquivos As Long = 0

                '  Carrega ListBox Arquivos
                For Each f As FileInfo In varDir.GetFiles("*.xml")

                    If InStr(f.FullName, "35000196651010001083121001276003") <> 0 Then Beep()

                    Processa_XML(f.FullName)
                    Grava_Venda()

                    varContArquivos = varContArquivos + 1
                    ' The remaining count uses every file in the folder, not only the *.xml ones.
                    ' For example, with 10 files, the third processed file shows 7.
                    LblStatus.Text = Format(varDataProc, "dd/MM/yyyy") & " - " & varDir.GetFiles.Length - varContArquivos & " - " & f.Name
                    Application.DoEvents()

                Next

            End If

            varDataProc = varDataProc.AddDays(1)

            If varDataProc > cmdDataFim.Value Then Exit For

        Next

        LblStatus.Text = "OK"

    End Sub

    Private Sub imgIcon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles imgIcon.Click

        ' An empty path makes doc.Load fail. Processa_XML logs that and leaves lblTotalFinal
        ' empty, so Grava_Venda returns without saving.
        Processa_XML("")
        Grava_Venda()

    End Sub

    Private Sub cmdSite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSite.Click

        ' Parses two fixed files in turn without saving. The second clears the grid and replaces
        ' what the first displayed.
        Processa_XML("C:\KW\kw1.xml")
        Processa_XML("C:\KW\kw2.xml")

    End Sub

    ''' <summary>
    ''' Grava como venda (VendaC / VendaI, "VDC-" + Id_Chave) a NFC-e do KW carregada por
    ''' Processa_XML, com a saída do estoque de cada item e, no crédito loja (lblValorPrazo), a
    ''' conta a receber do cliente achado pelo CPF/CNPJ. Uma chave já gravada não é gravada de novo.
    ''' </summary>
    Private Sub Grava_Venda()
        ' Nothing is saved unless Processa_XML succeeded: a total, a note number and at least one
        ' grid row are required.
        If lblTotalFinal.Text = "" Or txtNotaFiscal.Text = "" Or grdProd.Rows.Count = 0 Then Exit Sub
        Dim varChave As String = Somente_Numero(LblChaveNFe.Text)

        ' Duplicate guard: vendac is searched for the digits-only access key. If a row already has
        ' it, the file is skipped, so reprocessing a day folder does not save the same sale twice.
        Dim daC As New MySqlDataAdapter("Select Id from vendac Where N_ChaveNFCe = @Chave;", ADOCom)
        daC.SelectCommand.Parameters.AddWithValue("@Chave", varChave)
        Dim dtC As New DataTable
        daC.Fill(dtC)
        If dtC.Rows.Count > 0 Then Exit Sub

        ' Cliente pelos dígitos do CPF/CNPJ do destinatário.
        Dim varCodCliente As String = ""
        Dim varNomeCliente As String = ""
        If Somente_Numero(txtCPF.Text) <> "" Then
            ' CPF is compared after removing ".", ",", "/", "-" and spaces, so a stored
            ' "123.456.789-09" matches the digits from the XML. Only the first match is used. With
            ' no match, the code and name stay empty and no receivable is created.
            Dim daCli As New MySqlDataAdapter("Select Codigo, Nome from clientes Where replace(replace(replace(replace(replace(CPF, '.', ''), ',', ''), '/', ''), '-', ''), ' ', '') = @CPF limit 1;", ADOCom)
            daCli.SelectCommand.Parameters.AddWithValue("@CPF", Somente_Numero(txtCPF.Text))
            Dim dtCli As New DataTable
            daCli.Fill(dtCli)
            If dtCli.Rows.Count > 0 Then
                varCodCliente = dtCli.Rows(0)("Codigo").ToString
                varNomeCliente = dtCli.Rows(0)("Nome").ToString
            End If
        End If

        Dim varT As New Random
        ' Header key: six date digits, then the HHmmss time, then the unpadded millisecond, then a
        ' random number from 0 to 998. At 14:05:09.042 with random 7, the part after the date is
        ' "140509427".
        Dim varID As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Date.Now.Millisecond & varT.Next(0, 999)
        ' The placeholder filter gives an empty vendac table with its columns. The builder then
        ' generates the INSERT that Update runs for the new row.
        Dim da As New MySqlDataAdapter("Select * from vendac Where Id_Chave = 'NovoNovoNovo';", ADOCom)
        Dim ds As New DataTable
        Dim cb As New MySqlCommandBuilder(da)
        da.Fill(ds)
        Dim row As DataRow = ds.NewRow
        ds.Rows.Add(row)
        row("Id_Chave") = varID
        row("Cabin_Loja") = varVG_Empresa.CodigoLoja
        row("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
        row("CodigoLoja") = varVG_Empresa.CodigoLoja
        row("PDV") = "KW"
        row("Situacao") = "1"
        row("N_ChaveNFCe") = varChave
        row("N_CupomFiscal") = txtNotaFiscal.Text
        row("NumeroSerie") = txtNumeroSerie.Text
        row("CodigoCliente") = varCodCliente
        row("NomeCliente") = varNomeCliente
        ' Date fields come from cmdDataXML, the emission date taken from the XML, not from the
        ' time of import.
        row("Data") = Format(cmdDataXML.Value, "yyyy-MM-dd")
        row("DataOperacao") = Format(cmdDataXML.Value, "yyyy-MM-dd")
        row("DataHora") = cmdDataXML.Value
        row("DataIND") = Format(cmdDataXML.Value, "yyyyMMdd")
        row("HoraTXT") = Format(cmdDataXML.Value, "HH:mm:ss")
        ' The tax totals are stored only when their labels parse as numbers, so a missing value
        ' leaves the column unset.
        If IsNumeric(lblTotBaseICMSN.Text) Then row("BaseCalculoICMS") = CDbl(lblTotBaseICMSN.Text)
        If IsNumeric(lblTotICMSN.Text) Then row("ValorICMS") = CDbl(lblTotICMSN.Text)
        row("TotalVenda") = CDbl(lblTotalFinal.Text)
        cb.GetUpdateCommand()
        da.Update(ds)
        ' This result becomes the sale reference. Items and the receivable link to it as "VDC-"
        ' plus the result.
        Dim varIDVenda As String = BD_Id_Chave("VendaC", varID)

        For I As Integer = 0 To grdProd.Rows.Count - 1
            Dim varLinha As DataGridViewRow = grdProd.Rows(I)
            ' Rows without a product code or with a non-numeric quantity are skipped. Item keeps
            ' the grid position (I + 1), so a skipped row leaves a gap in the numbering.
            If varLinha.Cells("CodigoProduto").FormattedValue.ToString = "" Or Not IsNumeric(varLinha.Cells("Quantidade").FormattedValue) Then Continue For
            Dim daI As New MySqlDataAdapter("Select * from vendai Where Id_Chave = 'NovoNovoNovo';", ADOCom)
            Dim dsI As New DataTable
            Dim cbI As New MySqlCommandBuilder(daI)
            daI.Fill(dsI)
            Dim rowI As DataRow = dsI.NewRow
            dsI.Rows.Add(rowI)
            ' The item key pads the millisecond and the random part to three digits each. With
            ' millisecond 42 and random 7, the key ends in "042007".
            Dim varIDI As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(varT.Next(0, 999), "000")
            Dim varQtd As Double = CDbl(varLinha.Cells("Quantidade").FormattedValue)
            rowI("Id_Chave") = varIDI
            rowI("Cabin_Loja") = varVG_Empresa.CodigoLoja
            rowI("Id_Referencia") = "VDC-" & varIDVenda
            rowI("Item") = I + 1
            rowI("TipoES") = "S"
            rowI("CodigoProduto") = varLinha.Cells("CodigoProduto").FormattedValue.ToString
            rowI("Descricao") = varLinha.Cells("Descricao").FormattedValue.ToString
            rowI("Unidade") = varLinha.Cells("Unidade").FormattedValue.ToString
            rowI("Quantidade") = varQtd
            If IsNumeric(varLinha.Cells("ValorUnitario").FormattedValue) Then rowI("ValorUnitario") = CDbl(varLinha.Cells("ValorUnitario").FormattedValue)
            If IsNumeric(varLinha.Cells("Desconto").FormattedValue) Then rowI("Desconto") = CDbl(varLinha.Cells("Desconto").FormattedValue)
            If IsNumeric(varLinha.Cells("Total").FormattedValue) Then rowI("Subtotal") = CDbl(varLinha.Cells("Total").FormattedValue)
            rowI("CFOP") = varLinha.Cells("CFOP").FormattedValue.ToString
            rowI("CST") = varLinha.Cells("CST_ICMS").FormattedValue.ToString
            rowI("CST_PIS") = varLinha.Cells("CST_PIS").FormattedValue.ToString
            If IsNumeric(varLinha.Cells("BaseICMSNormal").FormattedValue) Then rowI("BaseCalculoICMS") = CDbl(varLinha.Cells("BaseICMSNormal").FormattedValue)
            If IsNumeric(varLinha.Cells("ValorICMSNormal").FormattedValue) Then rowI("ValorICMS") = CDbl(varLinha.Cells("ValorICMSNormal").FormattedValue)
            If IsNumeric(varLinha.Cells("ValorPIS").FormattedValue) Then rowI("ValorPIS") = CDbl(varLinha.Cells("ValorPIS").FormattedValue)
            If IsNumeric(varLinha.Cells("ValorCofins").FormattedValue) Then rowI("ValorCofins") = CDbl(varLinha.Cells("ValorCofins").FormattedValue)
            cbI.GetUpdateCommand()
            daI.Update(dsI)
            Dim varIDItem As String = BD_Id_Chave("VendaI", varIDI)
            ' Each saved item books a stock output ("S") for its quantity at the note date,
            ' referenced by "VDI-" plus the item's returned key.
            Produtos_MovEstoque("VDI-" & varIDItem, Format(cmdDataXML.Value, "yyyyMMdd"), varVG_Empresa.CodigoLoja, rowI("CodigoProduto").ToString, varQtd, "S",
                                "Vendas", "Venda KW : " & txtNotaFiscal.Text & " - " & varNomeCliente, 0)
        Next

        ' Crédito loja (tPag 05) vira conta a receber do cliente.
        If IsNumeric(lblValorPrazo.Text) And varCodCliente <> "" Then
            If CDbl(lblValorPrazo.Text) > 0 Then Grava_ContaReceberTV("VDC-" & varIDVenda, varCodCliente)
        End If
    End Sub

    ''' <summary>
    ''' Arquivos para o KW na pasta KW-PathD (LblCaminhoKW): clientes e produtos, cada um num XML
    ''' com uma linha por registro.
    ''' </summary>
    Private Sub Gera_KW_Cli()
        ' Only active clients (Ativo other than '0') are exported, ordered by code.
        Dim da As New MySqlDataAdapter("Select Codigo, Nome, NomeFantasia, CPF, InscricaoEstadual, Endereco, Numero, Complemento, Bairro, Municipio, UF, CEP, Telefone, E_mail from clientes Where Ativo <> '0' Order by Codigo;", ADOCom)
        Dim dt As New DataTable("Clientes")
        da.Fill(dt)
        ' CreateDirectory does nothing if the folder already exists. WriteXml writes one
        ' "Clientes" element per row, named after the DataTable, and overwrites any earlier file.
        Directory.CreateDirectory(Path_Local(LblCaminhoKW.Text))
        dt.WriteXml(Path.Combine(LblCaminhoKW.Text, "Clientes.xml"))
    End Sub

    Private Sub Gera_KW_Prod()
        ' Exports active products ordered by CodigoProduto. Each row becomes a "Produtos" element
        ' in Produtos.xml, in the same folder as Clientes.xml.
        Dim da As New MySqlDataAdapter("Select CodigoProduto, CodigoBarras, Descricao, Unidade, PrecoVenda, NCM_SH, Grupo from produtos Where Ativo <> '0' Order by CodigoProduto;", ADOCom)
        Dim dt As New DataTable("Produtos")
        da.Fill(dt)
        Directory.CreateDirectory(Path_Local(LblCaminhoKW.Text))
        dt.WriteXml(Path.Combine(LblCaminhoKW.Text, "Produtos.xml"))
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "OpacyOff", "D")
    End Sub

    '------------------------------  MOVER FORM
    Private Sub barTitulo_MouseDown(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseDown
        ' Stores the cursor's offset from the form's top-left corner. MouseMove keeps that offset,
        ' so the form follows the pointer without jumping.
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub barTitulo_MouseMove(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseMove
        ' The window moves only between MouseDown and MouseUp on the title bar.
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub barTitulo_MouseUp(sender As Object, e As MouseEventArgs) Handles barTitulo.MouseUp
        drag = False
    End Sub
End Class
