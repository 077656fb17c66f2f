' Imports one NF-e or NFC-e XML file into the VendaC sale header and the VendaI item table. For
' model 65 it also posts each payment through Caixa_Diario. Verifica_XML_BD loads the file,
' accepts it with or without an nfeProc wrapper, and looks up a stored VendaC row by note number
' (plus series for model 65). It then either marks that row cancelled and stops, overwrites it, or
' appends a new row. After the header is saved, BD_Id_Chave returns a key, and "VDC-" plus that
' key links payments and items to the sale. varIncluir is shared across these stages and decides
' whether payments are posted again and whether stored items are rewritten or rebuilt.
Imports System.Xml
Imports MySql.Data.MySqlClient

Partial Public Class f_NotasFiscais
    Inherits Form

    Sub Verifica_XML_BD(ByVal varArquivoXML As String, Optional ByVal varIncluirDoc As Boolean = True, Optional varCorrigeBaseICMS As Boolean = False)
        ' When the configured system is the NF-e issuer, the jump to Final skips every database
        ' step.
        If varSistemaPadraoBD = "nfe" Then
            MsgBox("Sistema Emissor NF-e, não importa NF-e para o banco de dados.", vbInformation, "Aviso")
            GoTo Final
        End If

        Dim Chave As String
        Dim VALORDESCONTO As String
        Dim VALORNOTA As String
        Dim TOTAL As String
        Dim ICMS As String
        Dim CNPJVenda As String
        Dim CPF_Cliente As String
        ' The path is lowercased so the later InStr checks for "cancel" and "canceld" match
        ' whatever the file name's case; the lowercased path is also the one loaded.
        varArquivoXML = LCase(varArquivoXML)
        LblStatus.Text = varArquivoXML
        Application.DoEvents()

        Dim xmlDoc As XmlDocument
        xmlDoc = New XmlDocument()
        ' Every XPath below uses the nfe prefix bound here, because NF-e elements live in the
        ' portal namespace and unprefixed names would not match them.
        Dim nsMgr = New System.Xml.XmlNamespaceManager(xmlDoc.NameTable)
        nsMgr.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        xmlDoc.Load(varArquivoXML)

        Dim varNodePai1 = ""
        Dim varNode1 = ""

        varNodePai1 = "nfe:nfeProc/"

        varNode1 = "nfe:NFe/nfe:infNFe/nfe:ide"
        Dim node_loja = xmlDoc.SelectSingleNode(varNodePai1 & varNode1, nsMgr)
        ' If ide is not found under the nfeProc wrapper, varNodePai1 is emptied, so every later
        ' path is read from a bare NFe root instead.
        If (node_loja Is Nothing) Then
            varNodePai1 = ""
            node_loja = xmlDoc.SelectSingleNode("nfe:NFe/nfe:infNFe/nfe:ide", nsMgr)
        End If

        Dim node_Nota = node_loja
        ' These read ide children by name, so they do not depend on the element order of the layout.
        Dim varNotaNumer = node_Nota.SelectSingleNode("nfe:nNF", nsMgr).InnerText
        Dim varECF = node_Nota.SelectSingleNode("nfe:serie", nsMgr).InnerText

        node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:mod", nsMgr)
        ' mod decides the branches below: 65 is matched by number and series, and 55 by number
        ' alone.
        Dim varTipoModelo = node_loja.InnerText

        node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:dhEmi", nsMgr)
        ' dhEmi stays as text, e.g. "2019-03-05T08:07:09-03:00", and is split into date and time
        ' further down.
        Dim varData2 = node_loja.InnerText

        node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:ide/nfe:tpNF", nsMgr)
        Dim varTipoNF As String = node_loja.InnerText

        If varTipoNF = "0" Then 'entrada
        End If

        node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe", nsMgr)
        ' Attribute read by name in infNFe, so the attribute order does not matter.
        Dim varChaveNFe = node_loja.Attributes("Id").Value

        LblStatus.Text = varNotaNumer & "  -  " & varArquivoXML
        Application.DoEvents()
        ' The number is zero-padded to six digits, e.g. "123" becomes "000123", the same form this
        ' method writes to N_NFe and N_CupomFiscal.
        varNotaNumer = Format(CDbl(varNotaNumer) * 1, "000000")
        If CDbl(varNotaNumer) * 1 = 11907 Then
            Beep()
        End If

        Dim varSQLC As String
        ' If mod is neither 55 nor 65, varSQLC stays empty.
        varSQLC = ""
        If varTipoModelo = "65" Then
            varSQLC = "Select * from VendaC Where N_CupomFiscal = @NotaNumero and NumeroSerie = @NumeroSerie ;"
        End If
        If varTipoModelo = "55" Then
            varSQLC = "Select * from VendaC Where N_NFe = @NotaNumero;"
        End If

        Dim ADOC_X As New MySqlDataAdapter(varSQLC, ADOCom)
        ' @NumeroSerie is bound for both models; the model 55 query simply does not reference it.
        ADOC_X.SelectCommand.Parameters.AddWithValue("@NotaNumero", varNotaNumer)
        ADOC_X.SelectCommand.Parameters.AddWithValue("@NumeroSerie", varECF)
        Dim dtC As New DataTable
        ' The command builder derives write statements from the SELECT, so ADOC_X.Update can later
        ' store either a changed row or a newly added row of dtC.
        Dim ADOC_Command = New MySqlCommandBuilder(ADOC_X)
        ADOC_X.Fill(dtC)

        ' varIncluir becomes True only when a new VendaC row is appended or the items are rebuilt.
        Dim varIncluir As Boolean = False '/senão importa cupons já emitidos automaticamente

        Dim varRegistro As Integer = 0
        Dim dr As DataRow
        If dtC.Rows.Count > 0 Then
            dr = dtC.Rows(0)

            ' "canceld" is tested first because any path containing it also contains "cancel"; in
            ' the other order such files would get SituacaoNF 02 instead of 04. Items and payments
            ' are left untouched.
            If InStr(varArquivoXML, "canceld") Then
                dr("Situacao") = "2"
                dr("SituacaoNF") = "04"
                ADOC_Command.GetUpdateCommand()
                ADOC_X.Update(dtC)
                Exit Sub
            ElseIf InStr(varArquivoXML, "cancel") Then
                dr("Situacao") = "2"
                dr("SituacaoNF") = "02"
                ADOC_Command.GetUpdateCommand()
                ADOC_X.Update(dtC)
                Exit Sub
            End If

            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vNF", nsMgr)
            Dim varVProd = node_loja.InnerText
            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vST", nsMgr)
            Dim varVST = node_loja.InnerText
            ' For model 65 this walks the rows that share number and series. A row whose
            ' TotalVenda equals vNF, the total stored below, is the same sale. If no row matches
            ' by the last one, a new row is appended.
            Do While True
                If varTipoModelo = "65" Then
                    '-----IMPORTAR MESMO QUE TENHA ECF IGUAL--------------'
                    If Math.Round(CDbl(dr("TotalVenda")), 2) <> Math.Round(CDbl(varVProd.Replace(".", ",")), 2) Then
                        ' Reaching Rows.Count - 1 means the last fetched row has just been
                        ' compared; with 3 rows, indexes 0, 1 and 2 are tried before a row is
                        ' appended.
                        If varRegistro >= dtC.Rows.Count - 1 Then
                            dr = dtC.NewRow
                            dtC.Rows.Add(dr)
                            dr("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
                            dr("Cabin_Loja") = "000001"
                            ' New model 65 rows start with sale type 001; the first item's CFOP
                            ' lookup below can replace it.
                            dr("CodigoTipoVenda") = "001"
                            varIncluir = True

                            Exit Do
                        Else
                            varRegistro += 1
                            dr = dtC.Rows(varRegistro)
                            Continue Do
                        End If
                    Else
                        Exit Do
                    End If
                End If

                If varTipoModelo = "55" Then
                    Dim varDataXX As Date
                    Dim varOpX As String, varValorProd As String, varValorST As String, varVALORNOTA As String, varVALORDESCONTO As String
                    varOpX = "" : varValorProd = "" : varValorST = "" : varVALORNOTA = "" : varVALORDESCONTO = ""
                    ' Only CNPJVenda, VALORNOTA and VALORDESCONTO, as left by XML_DadosNF, are
                    ' used in the comparison below.
                    XML_DadosNF(varArquivoXML, varDataXX, TOTAL, ICMS, Chave, VALORDESCONTO, VALORNOTA, CNPJVenda, varOpX, varValorProd, varValorST, varVALORNOTA, varVALORDESCONTO)

                    CPF_Cliente = Procura_Cliente(CNPJVenda)

                    ' A model 55 match needs the same customer code after Somente_Numero, and a
                    ' TotalVenda that, formatted as currency and passed through Somente_Numero,
                    ' equals VALORNOTA or VALORDESCONTO. Only Rows(0) is compared; other rows with
                    ' the same N_NFe are not tried.
                    If (Somente_Numero(dr("CodigoCliente")) = Somente_Numero(CPF_Cliente)) And
                       ((Somente_Numero(FormatCurrency(dr("TotalVenda"))) = Somente_Numero(VALORNOTA)) Or
                       (Somente_Numero(FormatCurrency(dr("TotalVenda"))) = Somente_Numero(VALORDESCONTO))) Then

                    Else

                        dr = dtC.NewRow
                        dtC.Rows.Add(dr)
                        dr("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
                        dr("Cabin_Loja") = "000001"
                        ' A mismatch appends a new row with sale type 999 instead of overwriting
                        ' the stored one.
                        dr("CodigoTipoVenda") = "999"

                        varIncluir = True
                    End If
                End If
                ' Only model 55 reaches this point; model 65 always leaves through its own Exit Do
                ' or Continue Do.
                Exit Do
            Loop
        Else
            ' With no stored sale, nothing is created unless varIncluirDoc or varCorrigeBaseICMS
            ' is True; with the defaults, a plain call inserts.
            If varIncluirDoc = False And varCorrigeBaseICMS = False Then
                Exit Sub
            End If

            ' A cancelled document that has no stored sale is not inserted at all.
            If InStr(varArquivoXML, "cancel") Then
                GoTo Final
            End If
            dr = dtC.NewRow
            dtC.Rows.Add(dr)
            dr("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text
            dr("Cabin_Loja") = "000001"
            If varTipoModelo = "65" Then
                dr("CodigoTipoVenda") = "001"
            Else
                dr("CodigoTipoVenda") = "999"
            End If
            varIncluir = True
        End If

        ' Static keeps one Random across calls, so keys generated in quick succession do not come
        ' from freshly seeded generators.
        Static Random As New Random
        ' Key from date, time, milliseconds and a random 0–998, e.g. 181122 + 112554 + 007 + 042 =
        ' "181122112554007042".
        Dim Id_ChaveV As String = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(Random.Next(0, 999), "000")
        ' This key is passed to BD_Id_Chave after the update to get the key used by payments and
        ' items.
        dr("Id_Chave") = Id_ChaveV

        dr("CodigoLoja") = varVG_Empresa.CodigoLoja
        dr("Situacao") = "1"
        ' New and reused rows are both set to Situacao 1 and SituacaoNF CT, so reimporting a
        ' stored sale replaces any earlier status on that row.
        dr("SituacaoNF") = "CT"

        ' The recipient may carry a CNPJ or a CPF; if it has neither, CodigoCliente and
        ' NomeCliente keep their previous values, which are unset on a new row.
        node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:CNPJ", nsMgr)
        If node_loja Is Nothing Then
            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:CPF", nsMgr)
        End If
        If Not IsNothing(node_loja) Then
            Dim varCNPJCPF As String = node_loja.InnerText
            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:dest/nfe:xNome", nsMgr)
            Dim varNomeCliente = node_loja.InnerText

            Dim varCPFCliente As String
            varCPFCliente = Procura_Cliente(varCNPJCPF)

            dr("CodigoCliente") = varCPFCliente
            dr("NomeCliente") = varNomeCliente
        End If

        Dim TX As String
        TX = varData2
        TX = LeftPN(TX, 10)
        Dim varDataXML = Format(CDate(TX), "dd/MM/yyyy") & " - " & Mid(varData2, 12, 8)

        TX = LeftPN(varData2, 10)
        '07/02/2018 11:12:11    2018-11-22T11:25:54

        dr("DataOperacao") = Format(CDate(LeftPN(TX, 10)), "yyyy-MM-dd")

        dr("Data") = Format(CDate(LeftPN(TX, 10)), "yyyy-MM-dd")

        dr("DataIND") = Format(CDate(TX), "yyyyMMdd")

        ' Mid takes the eight characters after the "T", e.g. "2019-03-05T08:07:09-03:00" gives
        ' "08:07:09" and drops the offset.
        dr("HoraTXT") = Mid(varData2, 12, 8)

        Dim varDataTESTE As DateTime
        ' This date and time is handed to Caixa_Diario for each model 65 payment.
        varDataTESTE = CDate(dr("Data") & " " & dr("HoraTXT"))

        If varTipoModelo = "55" Then
            dr("N_NFe") = varNotaNumer
            ' A hyphen is added after the "NFe" that starts the Id, e.g. "NFe123…" becomes
            ' "NFe-123…"; a key already containing "-" is kept as it is.
            If InStr(varChaveNFe, "-") = 0 Then
                varChaveNFe = varChaveNFe.Replace("NFe", "NFe-")
            End If
            dr("N_ChaveNFe") = varChaveNFe
        End If

        If varTipoModelo = "65" Then
            dr("N_CupomFiscal") = varNotaNumer
            If InStr(varChaveNFe, "-") = 0 Then
                ' For model 65 the prefix becomes "NFCe-", e.g. "NFe123…" becomes "NFCe-123…".
                varChaveNFe = varChaveNFe.Replace("NFe", "NFCe-")
            End If
            dr("N_ChaveNFCe") = varChaveNFe
            dr("NumeroSerie") = varECF
        End If

        dr("ECF") = varECF
        dr("Desconto") = "0"

        If CDbl(varNotaNumer) * 1 = 1896 Then
            Beep()
        End If

        node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:infAdic/nfe:infCpl", nsMgr)
        If Not IsNothing(node_loja) Then

            Dim varObservacao As String = node_loja.InnerText
            ' The seller code is the three characters after the first "-VD." in infCpl, e.g. "PED
            ' 12-VD.045 OBS" gives "045"; a shorter tail gives a shorter code.
            If InStr(varObservacao, "-VD.") <> 0 Then
                dr("CodigoVendedor") = Mid(varObservacao, InStr(varObservacao, "-VD.") + 4, 3)
            End If
        End If


        node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vNF", nsMgr)
        Dim TX2 = node_loja.InnerText
        ' vNF, vBC, vICMS and vST are each read without a Nothing check, so the file must contain
        ' all four.
        dr("TotalVenda") = CDbl(Replace(TX2, ".", ","))

        node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vBC", nsMgr)
        TX2 = node_loja.InnerText
        dr("BaseCalculoICMS") = CDbl(Replace(TX2, ".", ","))

        node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vICMS", nsMgr)
        TX2 = node_loja.InnerText
        dr("ValorICMS") = CDbl(Replace(TX2, ".", ","))

        node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:total/nfe:ICMSTot/nfe:vST", nsMgr)
        TX2 = node_loja.InnerText
        dr("ValorST") = CDbl(Replace(TX2, ".", ","))

        dr("observacao") = ""

        ADOC_Command.GetUpdateCommand()
        ' Only the row held in dr was changed or added, so only that row is written.
        ADOC_X.Update(dtC)

        ' "VDC-" plus the returned key is the Id_Referencia of the items and the first argument of
        ' each cash entry.
        Dim Id_NovoChave As String = BD_Id_Chave("VendaC", Id_ChaveV)

        If varTipoModelo = "65" Then
            'Codigo da forma de pagamemto
            '01 Dinheiro(não há troco)
            '02 Cheque     03 Cartão(crédito ou débito)   15 Boleto 16 Depósto
            'Não identificada -->14 Crédito loja

            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe", nsMgr)
            ' Every pag child of infNFe is posted. Form and amount are read by name as tPag and
            ' vPag, from its detPag group when there is one.
            For varX = 0 To node_loja.ChildNodes.Count - 1
                ' Children are matched by Name "pag", which equals the local name only when the
                ' file uses a default namespace rather than a prefix.
                If node_loja.ChildNodes(varX).Name = "pag" Then
                    Dim pagNode As XmlNode = node_loja.ChildNodes(varX)
                    If pagNode.SelectSingleNode("nfe:detPag", nsMgr) IsNot Nothing Then
                        pagNode = pagNode.SelectSingleNode("nfe:detPag", nsMgr)
                    End If
                    Dim pagForma As String = pagNode.SelectSingleNode("nfe:tPag", nsMgr).InnerText

                    Dim pagTxtX As String = pagNode.SelectSingleNode("nfe:vPag", nsMgr).InnerText
                    pagTxtX = pagTxtX.Replace(".", ",")

                    Dim XADO_X As New MySqlDataAdapter
                    Dim dtXX As New DataTable

                    ' DocumentoOrigem joins number and series, e.g. "000123" and series "1" give
                    ' "NFCe-000123.1".
                    Dim XdocumentoOrigem = "NFCe-" & varNotaNumer & "." & varECF
                    Dim Xsql = "Select * from pagamentos Where DocumentoOrigem = @DocumentoOrigem;"

                    XADO_X = New MySqlDataAdapter(Xsql, ADOCom)
                    XADO_X.SelectCommand.Parameters.AddWithValue("@DocumentoOrigem", XdocumentoOrigem)

                    dtXX.Clear()
                    XADO_X.Fill(dtXX)

                    ' Only tPag 01 is booked as "Din"; every other form, such as 03, becomes
                    ' "Outros".
                    Dim XtipoDoc As String = "Outros"
                    If pagForma = "01" Then
                        XtipoDoc = "Din"
                    End If

                    ' If entries already exist and the sale was not newly added, posting stops, so
                    ' reimporting a matched sale does not duplicate them. The query is the same
                    ' for every pag, so the check gives the same answer each time.
                    If dtXX.Rows.Count > 0 And Not varIncluir Then
                        Exit For
                    End If

                    If varSistemaVersao <> "cusco" Then
                        ' The series is padded to three digits, e.g. "1" becomes "001", and the
                        ' amount is passed as comma-decimal text.
                        Caixa_Diario("VDC-" & Id_NovoChave, Format(CDbl(varECF) * 1, "000"), "E", XtipoDoc, "", "Imp. Z", pagTxtX, XdocumentoOrigem, "", lblOperacao.Text, varDataTESTE, "")
                    End If
                End If
            Next
            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:pag", nsMgr)
            If Not IsNothing(node_loja) Then
                For nVz = 0 To node_loja.ChildNodes.Count - 1 Step 2
                Next
            End If
        End If

        ' Items are addressed as XPath positions det[1], det[2] and so on; the loop ends at the
        ' first position without xProd.
        Dim varItem As Integer = 1
        Do While True

            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:xProd", nsMgr)
            If (node_loja Is Nothing) Then
                Exit Do
            End If

            LblStatus.Text = node_loja.InnerText
            Application.DoEvents()
            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:cProd", nsMgr)
            Dim varProduto1 = node_loja.InnerText
            Dim varSQL As String
            ' A stored item matches only when sale key, product code and position all agree.
            varSQL = "Select * from VendaI Where Id_Referencia = @Id_Referencia and CodigoProduto = @CodigoProduto and Item = @Item"
            Dim ADOC_Y As New MySqlDataAdapter(varSQL, ADOCom)
            ADOC_Y.SelectCommand.Parameters.AddWithValue("@Id_Referencia", "VDC-" & Id_NovoChave)
            ADOC_Y.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varProduto1)
            ADOC_Y.SelectCommand.Parameters.AddWithValue("@Item", CStr(varItem))
            Dim dtII As New DataTable
            Dim ADOC_Command_Y = New MySqlCommandBuilder(ADOC_Y)
            ADOC_Y.Fill(dtII)
            Dim drI As DataRow
            If dtII.Rows.Count > 0 Then
                drI = dtII.Rows(0)
            Else

                ' An item missing on a matched sale deletes all its items once, then switches to
                ' insert mode and restarts from the first item. varIncluir keeps the delete from
                ' running again.
                If Not varIncluir Then
                    '-exclui todos os itens
                    Comando_SQL("Delete from VendaI Where Id_Referencia = 'VDC-" & Id_NovoChave & "'", False)
                    varIncluir = True
                    varItem = 1
                    Continue Do
                End If


                drI = dtII.NewRow
                dtII.Rows.Add(drI)
                ' Each new item gets its own generated key; Id_ChaveV is overwritten here and no
                ' longer holds the header key.
                Id_ChaveV = Format(Date.Now, "yyMMdd") & Format(TimeOfDay, "HHmmss") & Format(Date.Now.Millisecond, "000") & Format(Random.Next(0, 999), "000")
                drI("Id_Chave") = Id_ChaveV

                drI("Cabin_Loja") = "000001"
                drI("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text

                drI("Id_Referencia") = "VDC-" & Id_NovoChave
                drI("Item") = varItem
                drI("CodigoProduto") = varProduto1
                drI("DescricaoComplemento") = ""
                drI("Tabela") = ""
                drI("PDesconto") = "0"
                drI("Desconto") = "0"
            End If

            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:CFOP", nsMgr)
            drI("CFOP") = node_loja.InnerText

            ' Only the first item's CFOP is looked up; the first operacoes row matching CodigoCFOP
            ' or CodigoCFOPST sets CodigoTipoVenda on the already saved header.
            If varItem = 1 Then
                Dim varSQL_1 As String
                varSQL_1 = "Select * from operacoes Where CodigoCFOP = @CFOP Or CodigoCFOPST = @CFOP ;"
                Dim ADOC_1 As New MySqlDataAdapter(varSQL_1, ADOCom)
                ADOC_1.SelectCommand.Parameters.AddWithValue("@CFOP", drI("CFOP"))
                Dim vDt_1 As New DataTable
                ADOC_1.Fill(vDt_1)
                If vDt_1.Rows.Count > 0 Then
                    Dim varRetorno As Integer = Comando_SQL("Update VendaC set codigotipovenda = '" & vDt_1.Rows(0)("Codigo") & "' Where Id_Chave = '" & Id_NovoChave & "'", False)
                End If
            End If

            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:imposto/nfe:ICMS", nsMgr)
            ' The first child of ICMS is the group element, e.g. ICMS00 or ICMSSN102. Its name
            ' decides whether the CST is taken from the first three or the first four characters
            ' of the text.
            Dim varNmTag = node_loja.ChildNodes(0).Name
            Dim varCodTag As String
            If UCase(LeftPN(varNmTag, 6)) = "ICMSSN" Then
                varCodTag = "SN"
            Else
                varCodTag = "EG"
            End If

            Dim varCST_EG As String
            If varCodTag = "EG" Then
                ' InnerText joins all leaf values in document order, so orig comes first: orig 0
                ' with CST 00 gives "000", and orig 0 with CSOSN 102 gives "0102".
                varCST_EG = LeftPN(node_loja.InnerText, 3)
            Else
                varCST_EG = LeftPN(node_loja.InnerText, 4)
            End If
            drI("CST") = varCST_EG

            If node_loja.InnerText <> "0500" And node_loja.InnerText <> "0900" Then
            End If

            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:qCom", nsMgr)
            drI("Quantidade") = CDbl(Replace(node_loja.InnerText, ".", ","))
            drI("TipoES") = "S"
            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:uCom", nsMgr)
            drI("Unidade") = node_loja.InnerText
            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:vUnCom", nsMgr)
            drI("ValorUnitario") = CDbl(Replace(node_loja.InnerText, ".", ","))
            ' Subtotal is price times quantity, e.g. 4.00 × 2.5 = 10.00. A positive vDesc then
            ' reduces it, e.g. 10.00 − 1.50 = 8.50.
            drI("Subtotal") = CDbl(drI("ValorUnitario") * drI("Quantidade"))

            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:prod/nfe:vDesc", nsMgr)
            If Not IsNothing(node_loja) Then
                Dim valorDescontoItem As Double = Replace(node_loja.InnerText, ".", ",")
                If valorDescontoItem > 0 Then
                    drI("Subtotal") -= valorDescontoItem
                    drI("Desconto") = valorDescontoItem
                End If
            End If

            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:imposto/nfe:IPI/nfe:IPITrib/nfe:vIPI", nsMgr)
            If Not IsNothing(node_loja) Then
                drI("ValorIPI") = CDbl(Replace(node_loja.InnerText, ".", ","))
            End If

            ' Only the ICMS10 group supplies ValorST; ST amounts in other groups are not read.
            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:imposto/nfe:ICMS/nfe:ICMS10/nfe:vICMSST", nsMgr)
            If Not IsNothing(node_loja) Then
                drI("ValorST") = CDbl(Replace(node_loja.InnerText, ".", ","))
            End If

            '-----ICMS00-------------
            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:imposto/nfe:ICMS/nfe:ICMS00", nsMgr)
            ' Base, rate and amount come only from ICMS00 or ICMS90; other groups leave these
            ' columns unset on new rows and unchanged on stored ones.
            If Not IsNothing(node_loja) Then
                'Base de cálculo
                node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:imposto/nfe:ICMS/nfe:ICMS00/nfe:vBC", nsMgr)
                drI("BaseCalculoICMS") = CDbl(Replace(node_loja.InnerText, ".", ","))
                'Tributação
                node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:imposto/nfe:ICMS/nfe:ICMS00/nfe:pICMS", nsMgr)
                drI("Tributacao") = CDbl(Replace(node_loja.InnerText, ".", ","))
                'Valor ICMS
                node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:imposto/nfe:ICMS/nfe:ICMS00/nfe:vICMS", nsMgr)
                drI("ValorICMS") = CDbl(Replace(node_loja.InnerText, ".", ","))
            End If

            '-----ICMS90---------------
            node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:imposto/nfe:ICMS/nfe:ICMS90", nsMgr)
            If Not IsNothing(node_loja) Then
                'Base de cálculo
                node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:imposto/nfe:ICMS/nfe:ICMS90/nfe:vBC", nsMgr)
                drI("BaseCalculoICMS") = CDbl(Replace(node_loja.InnerText, ".", ","))
                'Tributação
                node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:imposto/nfe:ICMS/nfe:ICMS90/nfe:pICMS", nsMgr)
                drI("Tributacao") = CDbl(Replace(node_loja.InnerText, ".", ","))
                'Valor ICMS
                node_loja = xmlDoc.SelectSingleNode(varNodePai1 & "nfe:NFe/nfe:infNFe/nfe:det[" & varItem & "]/nfe:imposto/nfe:ICMS/nfe:ICMS90/nfe:vICMS", nsMgr)
                drI("ValorICMS") = CDbl(Replace(node_loja.InnerText, ".", ","))
            End If

            Try
                ADOC_Command_Y.GetUpdateCommand()
                ' A failed item save only beeps, and the loop goes on to the next item.
                ADOC_Y.Update(dtII)
            Catch ex As Exception
                Beep()
            End Try

            BD_Id_Chave("VendaI", Id_ChaveV)

            ' When several rows matched, the CFOP is written to every VendaI row of this sale with
            ' the same product code, at any position.
            If dtII.Rows.Count > 1 Then
                Dim comando As New MySqlCommand("Update VendaI Set CFOP = @CFOP Where Id_Referencia = @Id_Referencia and CodigoProduto = @CodigoProduto", ADOCom)
                comando.Parameters.AddWithValue("@CFOP", drI("CFOP"))
                comando.Parameters.AddWithValue("@Id_Referencia", "VDC-" & Id_NovoChave)
                comando.Parameters.AddWithValue("@CodigoProduto", varProduto1)
                comando.ExecuteNonQuery()
            End If

            varItem += 1
        Loop

' Final is the common exit for the NF-e issuer check and for cancelled files with no stored sale.
Final:
    End Sub

End Class
