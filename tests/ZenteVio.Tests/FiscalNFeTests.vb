Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports ZenteVio.My.MyProject

' Emissão pelo conector PN: a resposta em Saida (ou o erro em Entrada\erros) lida por
' Fiscal_NFe.Verifica_Retorno e os dados do documento autorizado lidos por XML_DadosNF.
Public Class FiscalNFeTests

    Private Const XMLNFCe As String = "<nfeProc xmlns='http://www.portalfiscal.inf.br/nfe' versao='4.00'><NFe><infNFe Id='NFe43261211222333000181650010000001231123456780' versao='4.00'>" &
        "<ide><cUF>43</cUF><cNF>12345678</cNF><natOp>Venda</natOp><mod>65</mod><serie>1</serie><nNF>123</nNF><dhEmi>2026-12-14T10:20:30-03:00</dhEmi><tpNF>1</tpNF></ide>" &
        "<dest><CPF>11144477735</CPF></dest><total><ICMSTot><vBC>10.00</vBC><vICMS>1.70</vICMS><vProd>100.00</vProd><vDesc>9.50</vDesc><vNF>90.50</vNF></ICMSTot></total></infNFe></NFe>" &
        "<protNFe versao='4.00'><infProt><nProt>143260000012345</nProt></infProt></protNFe></nfeProc>"

    ''' <summary>
    ''' Fixes the thread culture to pt-BR so the CDate and CDbl checks in the tests parse the same
    ''' way on any machine. It then creates a fresh temp connector tree with Saida and Entrada\erros
    ''' and points the shared Fiscal_NFe.varVGPastaMigrate at it. Tests that also call
    ''' Inicia_Programa save that field first and restore it in Finally; the first three tests leave
    ''' it pointing at their deleted folder.
    ''' </summary>
    Private Function Pasta() As String
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        ' The "N" format gives 32 hex digits with no hyphens, so each call gets its own folder and
        ' runs never see each other's responses.
        Dim varPasta As String = Path.Combine(Path.GetTempPath(), "Conector-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(varPasta, "Saida"))
        Directory.CreateDirectory(Path.Combine(varPasta, "Entrada", "erros"))
        ' The shared field is stored ending in the separator character, while the returned path
        ' has none and callers extend it with Path.Combine.
        Fiscal_NFe.varVGPastaMigrate = varPasta & Path.DirectorySeparatorChar
        Return varPasta
    End Function

    <Fact>
    Public Sub NFCe_autorizada_e_lida_da_resposta_do_conector()
        ' The document XML sits in the temp root, outside Saida. Only the response for number 123
        ' leads to it, through CaminhoXML.
        Dim varPasta As String = Pasta()
        Try
            Dim varXML As String = Path.Combine(varPasta, "NFCe-000123-1.xml")
            File.WriteAllText(varXML, XMLNFCe)
            ' Outra resposta na Saida não encerra a espera deste documento.
            File.WriteAllText(Path.Combine(varPasta, "Saida", "a.xml"), "<Documento><DocModelo>65</DocModelo><DocNumero>999</DocNumero></Documento>")
            ' This response nests the status as Situacao/SitCodigo; the batch test's responses use
            ' flat DocSitCodigo. varNumero is passed as "000123", and the test expects it to match
            ' DocNumero 123.
            File.WriteAllText(Path.Combine(varPasta, "Saida", "b.xml"), "<Documento><DocModelo>65</DocModelo><DocNumero>123</DocNumero><Situacao><SitCodigo>100</SitCodigo><SitDescricao>Autorizado o uso</SitDescricao></Situacao><CaminhoXML>" & varXML & "</CaminhoXML></Documento>")

            ' Every argument after the limit is passed so Verifica_Retorno can fill it. varPath
            ' goes in as a bare file name and must come back as the full CaminhoXML, and
            ' varArquivo is then handed to XML_DadosNF. The limit is 10 here and 1 in the timeout
            ' test.
            Dim varNumero As String = "000123", varPath As String = "NFCe-000123-1.xml", varCodigo As String = "", varArquivo As String = "", varMensagem As String = ""
            Assert.True(Fiscal_NFe.Verifica_Retorno(varNumero, 10, varPath, "", varCodigo, varArquivo, False, varMensagem, ""))
            Assert.Equal("100", varCodigo)
            Assert.Equal(varXML, varPath)

            ' A resposta leva ao XML do documento pelo CaminhoXML.
            Dim varData As String = "", varNF As String = "", varSerie As String = "", varChave As String = "", varProd As String = "", varTotal As String = ""
            Dim varDest As String = "", varBase As String = "", varICMS As String = "", varES As String = "", varCNF As String = "", varProt As String = ""
            ' XML_DadosNF fills all twelve outputs from the document file that Verifica_Retorno
            ' reported.
            Fiscal_NFe.XML_DadosNF(varArquivo, varData, varNF, varSerie, varChave, varProd, varTotal, varDest, varBase, varICMS, varES, varCNF, varProt)
            ' dhEmi 2026-12-14T10:20:30-03:00 is expected back as the wall-clock time 10:20:30,
            ' without any shift for the -03:00 offset.
            Assert.Equal(New Date(2026, 12, 14, 10, 20, 30), CDate(varData))
            ' nNF 123 comes back zero-padded to six digits as "000123", matching the number format
            ' the emission uses.
            Assert.Equal("000123", varNF)
            Assert.Equal("1", varSerie)
            ' The key is the infNFe Id with its leading "NFe" removed.
            Assert.Equal("43261211222333000181650010000001231123456780", varChave)
            Assert.Equal(100.0, CDbl(varProd))
            Assert.Equal(90.5, CDbl(varTotal))
            Assert.Equal("11144477735", varDest)
            Assert.Equal(1.7, CDbl(varICMS))
            ' tpNF 1 in the document is expected to come back as "S".
            Assert.Equal("S", varES)
            Assert.Equal("12345678", varCNF)
            Assert.Equal("143260000012345", varProt)
        Finally
            ' Recursive delete in Finally removes the temp tree even when an assert fails.
            Directory.Delete(varPasta, True)
        End Try
    End Sub

    <Fact>
    Public Sub Erro_do_conector_para_o_pedido_encerra_com_117()
        Dim varPasta As String = Pasta()
        Try
            ' The error file carries the request's own file name, so it is found through varPath
            ' and not through a Saida response.
            File.WriteAllText(Path.Combine(varPasta, "Entrada", "erros", "Cons-NFCe-000042-1.xml"), "Nenhum documento localizado na base de dados")
            Dim varNumero As String = "42", varPath As String = "Cons-NFCe-000042-1.xml", varCodigo As String = "", varArquivo As String = "", varMensagem As String = ""
            ' The connector's raw text "Nenhum documento localizado na base de dados" must turn
            ' into code 117 and a fixed message, with a False result.
            Assert.False(Fiscal_NFe.Verifica_Retorno(varNumero, 10, varPath, "", varCodigo, varArquivo, False, varMensagem, ""))
            Assert.Equal("117", varCodigo)
            Assert.Equal("Documento não localizado na base de dados da Sefaz.", varMensagem)
            ' O erro é renomeado para não ser lido de novo.
            Assert.Empty(Directory.GetFiles(Path.Combine(varPasta, "Entrada", "erros"), "*.xml"))
        Finally
            Directory.Delete(varPasta, True)
        End Try
    End Sub

    <Fact>
    Public Sub Sem_resposta_o_pedido_sai_da_Entrada_no_tempo_limite()
        Dim varPasta As String = Pasta()
        Try
            ' A request is left in Entrada and nothing is ever written to Saida or erros, so only
            ' the limit can end the wait.
            File.WriteAllText(Path.Combine(varPasta, "Entrada", "NFe-000777.xml"), "<Envio/>")
            Dim varNumero As String = "000777", varPath As String = "NFe-000777.xml", varCodigo As String = "", varArquivo As String = "", varMensagem As String = ""
            ' With a limit of 1 the call returns False and leaves varCodigo empty. It must also
            ' remove the pending request from Entrada.
            Assert.False(Fiscal_NFe.Verifica_Retorno(varNumero, 1, varPath, "", varCodigo, varArquivo, False, varMensagem, ""))
            Assert.Equal("", varCodigo)
            Assert.False(File.Exists(Path.Combine(varPasta, "Entrada", "NFe-000777.xml")))
        Finally
            Directory.Delete(varPasta, True)
        End Try
    End Sub

    ' Numa sessão em testes, a consulta de uma NF-e pelo número não passa a sessão para produção: a
    ' consulta por período que vem depois ainda pede o ambiente de testes.
    <Fact>
    Public Sub Consulta_da_NFe_pelo_numero_mantem_a_sessao_em_testes()
        Inicia_Programa()
        ' Saved before Pasta overwrites it, so later tests in the same process get back the
        ' connector path that Inicia_Programa set.
        Dim varConector As String = Fiscal_NFe.varVGPastaMigrate
        Dim varPasta As String = Pasta()
        ' The session mode lives in the text of f_Sobre.LblModo. It is forced to "Testes" and put
        ' back in Finally.
        Dim varModo As String = Forms.f_Sobre.LblModo.Text
        Forms.f_Sobre.LblModo.Text = "Testes"
        Try
            ' Only the number is given; the call must not change LblModo.
            Fiscal_NFe.Gera_Consulta_NFeNum("123", "", "", "")
            Assert.Equal("Testes", Forms.f_Sobre.LblModo.Text)
            Fiscal_NFe.Gera_Consulta_DataHora(New Date(2026, 12, 1, 10, 0, 0), 30, "NFe")
            ' Single throws unless exactly one Consulta-*.xml exists, so the number query must not
            ' write a file with that prefix. tpAmb 2 is the value the period query writes for the
            ' test environment.
            Assert.Contains("<tpAmb>2</tpAmb>", File.ReadAllText(Directory.GetFiles(Path.Combine(varPasta, "Entrada"), "Consulta-*.xml").Single))
        Finally
            Forms.f_Sobre.LblModo.Text = varModo
            Fiscal_NFe.varVGPastaMigrate = varConector
            Directory.Delete(varPasta, True)
        End Try
    End Sub

    ' A fração da consulta por período que passa da meia-noite termina no dia seguinte, depois do início.
    <Fact>
    Public Sub Consulta_por_periodo_que_passa_da_meia_noite_termina_no_dia_seguinte()
        Inicia_Programa()
        Dim varConector As String = Fiscal_NFe.varVGPastaMigrate
        Dim varPasta As String = Pasta()
        Try
            ' The window of 60 runs from 23:30 on 1 December to 00:30 on 2 December, so the end
            ' crosses the date boundary while staying after the start.
            Fiscal_NFe.Gera_Consulta_DataHora(New Date(2026, 12, 1, 23, 30, 0), 60, "NFe")
            Dim varPedido As String = File.ReadAllText(Directory.GetFiles(Path.Combine(varPasta, "Entrada"), "Consulta-*.xml").Single)
            Assert.Contains("<DataEmissaoInicial>2026-12-01T23:30:00</DataEmissaoInicial>", varPedido)
            Assert.Contains("<DataEmissaoFinal>2026-12-02T00:30:00</DataEmissaoFinal>", varPedido)
        Finally
            Fiscal_NFe.varVGPastaMigrate = varConector
            Directory.Delete(varPasta, True)
        End Try
    End Sub

    ' NF-e em lote (Operações realizadas): duas vendas gravadas recebem NF-e em sequência, respondidas
    ' como o conector responde (documento em Arquivos\XML, CaminhoXML completo); cada uma guarda número,
    ' chave e protocolo, o DANFE (NFe-ImpressaoDireta 1) sai ao lado do XML e o lote termina com "OK".
    <Fact>
    Public Sub NFe_em_lote_numera_em_sequencia_gera_o_DANFE_e_termina()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        ' Loads the fonts needed to produce the DANFE PDFs.
        Af_Fontes.Fontes_PDF()
        Forms.f_Principal.lblUsuarioCod.Text = "001"
        ' The connector tree is built under the working directory. It holds the request folder,
        ' the Saida responses and the XML and PDF output folders that the timer handler below
        ' fills.
        Dim varConector As String = Path.Combine(Environment.CurrentDirectory, "C:", "VeltaTia", "Conector")
        For Each varSub As String In {"Entrada/erros", "Saida", "Arquivos/XML", "Arquivos/PDF"}
            Directory.CreateDirectory(Path.Combine(varConector, varSub))
        Next
        ' The "where not exists" guard makes the customer insert safe to repeat across runs. The
        ' product insert below uses the same guard.
        Consulta("insert into clientes (Codigo, Nome, CPF, Endereco, Numero, Bairro, CEP, Municipio, UF) select '500030', 'CLIENTE LOTE 5', '11.444.777/0001-61', 'RUA DO LOTE', '30', 'CENTRO', '01001-000', 'SAO PAULO', 'SP' from dual where not exists (select 1 from clientes where Codigo = '500030')")
        Consulta("insert into produtos (CodigoProduto, Descricao, Unidade, PrecoVenda, TipoItem, NCM_SH, EstQuantidade_000001) select '500030', 'PRODUTO LOTE 5', 'UN', 30, '00', '6109.10.00', 100 from dual where not exists (select 1 from produtos where CodigoProduto = '500030')")
        For Each varId As String In {"5FN30A", "5FN30B"}
            ' Both sales and their items are deleted and re-inserted on every run. Items link to a
            ' sale through Id_Referencia "VDC-" plus its Id_Chave, and each sale totals 30 with
            ' one item of 30.
            Consulta("delete from vendai where Id_Referencia = @p0", "VDC-" & varId)
            Consulta("delete from vendac where Id_Chave = @p0", varId)
            Consulta("insert into vendac (Id_Chave, CodigoLoja, CodigoCliente, NomeCliente, CodigoTipoVenda, Data, DataIND, HoraTXT, PDV, Situacao, TotalVenda, Desconto) values (@p0, @p1, '500030', 'CLIENTE LOTE 5', '001', curdate(), @p2, '10:00:00', '001', '1', 30, 0)", varId, varVG_Empresa.CodigoLoja, Format(Date.Today, "yyyyMMdd"))
            Consulta("insert into vendai (Id_Chave, Id_Referencia, Item, CodigoProduto, Descricao, Unidade, Quantidade, ValorUnitario, Subtotal, Desconto, TipoES) values (@p0, @p1, 1, '500030', 'PRODUTO LOTE 5', 'UN', 1, 30, 30, 0, 'S')", varId, "VDC-" & varId)
        Next
        ' Reads the current NFe-ImpressaoDireta value without writing, then sets it to 1 for the
        ' batch. Finally writes the saved value back.
        Dim varImpressao As String = BancoDados.Config_VeltaTia("NFe-ImpressaoDireta", "0", False, False, "*", "")
        BancoDados.Config_VeltaTia("NFe-ImpressaoDireta", "1", False, True, "*", "")
        Dim varNumeros As New List(Of String)
        Try
            Using r As New Respostas(DialogResult.Yes)
                ' A tela de venda que o lote usa, aberta e ativada como o menu a deixa (sem gerenciador de janelas não há Activated).
                Forms.f_Vendas_Add = Nothing
                Forms.f_Vendas_Add.Show()
                ' The Activated handler is invoked by reflection because no window manager raises
                ' Activated in the test run.
                Forms.f_Vendas_Add.GetType.GetMethod("f_Vendas_Add_Activated", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(Forms.f_Vendas_Add, {Forms.f_Vendas_Add, EventArgs.Empty})
                Dim varTela As f_Vendas_ConsE = Forms.f_Vendas_ConsE
                varTela.Show()
                For Each varId As String In {"5FN30A", "5FN30B"}
                    varTela.grdLote.Rows(varTela.grdLote.Rows.Add()).Cells("LoteId").Value = varId
                Next
                Dim varInicio As Date = Date.Now
                ' A Forms.Timer ticks only while the message loop turns. The handler can answer
                ' requests only while the batch click keeps pumping messages.
                Using varRelogio As New System.Windows.Forms.Timer With {.Interval = 100}
                    AddHandler varRelogio.Tick, Sub()
                                                    For Each varPedido As String In Directory.GetFiles(Path.Combine(varConector, "Entrada"), "NFe-*.xml")
                                                        ' A request named "NFe-000124.xml" yields "000124",
                                                        ' the number the program assigned to that invoice.
                                                        Dim varNum As String = Path.GetFileNameWithoutExtension(varPedido).Split("-"c)(1)
                                                        Dim varEnvio As String = File.ReadAllText(varPedido)
                                                        ' Deleting the request after reading it means each
                                                        ' invoice is answered exactly once, even when later
                                                        ' ticks scan the folder again.
                                                        File.Delete(varPedido)
                                                        varNumeros.Add(varNum)
                                                        ' Formatting the number as nine digits gives
                                                        ' "000000124" for 124, so the key has a fixed length
                                                        ' for any number.
                                                        Dim varChave As String = "3526121122233300018155001" & Format(CDbl(varNum), "000000000") & "1300000303"
                                                        ' The authorized document copies the request from
                                                        ' <ide> up to </Envio>, so the data read back are
                                                        ' the ones the program sent. The protocol is "13526"
                                                        ' followed by the number.
                                                        File.WriteAllText(Path.Combine(varConector, "Arquivos", "XML", "NFe-" & varNum & "-1.xml"), "<nfeProc xmlns='http://www.portalfiscal.inf.br/nfe' versao='4.00'><NFe><infNFe versao='4.00' Id='NFe" & varChave & "'>" &
                                                            varEnvio.Substring(varEnvio.IndexOf("<ide>"), varEnvio.LastIndexOf("</Envio>") - varEnvio.IndexOf("<ide>")) & "</infNFe></NFe><protNFe><infProt><nProt>13526" & varNum & "</nProt></infProt></protNFe></nfeProc>")
                                                        ' The PDF is written under Arquivos\PDF with a
                                                        ' lower-case name. The final checks expect a .pdf
                                                        ' beside the XML in Arquivos\XML.
                                                        File.WriteAllBytes(Path.Combine(varConector, "Arquivos", "PDF", "nfe-" & varNum & "-1.pdf"), {37, 80, 68, 70})
                                                        ' The response gives an absolute CaminhoXML, the way
                                                        ' the connector answers, with the flat DocSitCodigo
                                                        ' 100.
                                                        File.WriteAllText(Path.Combine(varConector, "Saida", "NFe-" & varNum & ".xml"), "<Documento><DocModelo>55</DocModelo><DocNumero>" & varNum & "</DocNumero><DocSitCodigo>100</DocSitCodigo><DocSitDescricao>Autorizado o uso</DocSitDescricao><CaminhoXML>C:\VeltaTia\Conector\Arquivos\XML\NFe-" & varNum & "-1.xml</CaminhoXML></Documento>")
                                                    Next
                                                    ' Um lote que não recebe o resultado não termina: o teste o encerra (e falha).
                                                    If (Date.Now - varInicio).TotalSeconds > 150 Then varTela.LblLoteStatus.Text = "sem resultado"
                                                End Sub
                    varRelogio.Start()
                    ' The private click handler runs the whole batch and returns only after the
                    ' status label changes.
                    varTela.GetType.GetMethod("cmdImprimirLote_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varTela, {varTela, EventArgs.Empty})
                End Using
                Assert.Equal("Concluído", varTela.LblLoteStatus.Text)
                Assert.Equal({"OK", "OK"}, varTela.grdLote.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells("LoteSituacao").Value)).ToArray)
                Assert.Equal(2, varNumeros.Count)
                ' Consecutive numbering: the second invoice must be exactly one above the first.
                Assert.Equal(CDbl(varNumeros(0)) + 1, CDbl(varNumeros(1)))
                For i As Integer = 0 To 1
                    Dim varVenda As DataRow = Consulta("select * from vendac where Id_Chave = @p0", {"5FN30A", "5FN30B"}(i)).Rows(0)
                    ' Each sale stores the number as the connector file carried it, the key with
                    ' an "NFe-" prefix and the protocol from infProt.
                    Assert.Equal(varNumeros(i), varVenda("N_NFe").ToString)
                    Assert.Equal("NFe-3526121122233300018155001" & Format(CDbl(varNumeros(i)), "000000000") & "1300000303", varVenda("N_ChaveNFe").ToString)
                    Assert.Equal("13526" & varNumeros(i), varVenda("NProtocoloSEFAZ").ToString)
                    Assert.True(File.Exists(Path.Combine(varConector, "Arquivos", "XML", "NFe-" & varNumeros(i) & "-1.pdf")))
                Next
                varTela.Close()
            End Using
        Finally
            ' Restores the print setting whether or not the batch succeeded.
            BancoDados.Config_VeltaTia("NFe-ImpressaoDireta", varImpressao, False, True, "*", "")
        End Try
    End Sub

    ' Cupom NFC-e com a tela de pagamentos sem troco (lblTroco vazio, como fica enquanto falta pagar):
    ' o cupom sai com os pagamentos do XML.
    <Fact>
    Public Sub NFCe_html_sem_troco_na_tela_de_pagamentos_traz_os_pagamentos_do_XML()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        Dim varXML As String = Path.Combine(Path.GetTempPath(), "NFCe-" & Guid.NewGuid().ToString("N") & ".xml")
        ' The pag block is inserted right after </total>. tPag 01 with 90.50 must print as
        ' "Dinheiro" with the pt-BR amount 90,50.
        File.WriteAllText(varXML, XMLNFCe.Replace("</total>", "</total><pag><tPag>01</tPag><vPag>90.50</vPag></pag>"))
        ' Empty labels reproduce the payments screen before payment is complete; the receipt must
        ' then fall back to the XML payments.
        Forms.f_Pagamentos.lblTroco.Text = ""
        Forms.f_Pagamentos.lblDisponivel.Text = ""
        Try
            Fiscal_NFe.Imprime_NFCe_HTML(varXML, False)
            ' The receipt is written to a fixed path under App_Path and read back with the system
            ' default encoding.
            Assert.Contains("<tr><td align='left'>Dinheiro</td><td align='right'>90,50</td></tr>", File.ReadAllText(Path.Combine(AFuncoes.App_Path, "Relatorios", "Fiscal", "Rel-NFCe.html"), System.Text.Encoding.Default))
        Finally
            File.Delete(varXML)
        End Try
    End Sub

    ' DANFE pelo XML (Excel) de uma NF-e a comprador estrangeiro: o destinatário tem idEstrangeiro, sem CNPJ nem CPF.
    <Fact>
    Public Sub DANFE_pelo_XML_de_comprador_estrangeiro()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        Af_Fontes.Fontes_PDF()
        Dim varXML As String = Path.Combine(Path.GetTempPath(), "NFe-" & Guid.NewGuid().ToString("N") & ".xml")
        File.WriteAllText(varXML, "<nfeProc xmlns='http://www.portalfiscal.inf.br/nfe' versao='4.00'><NFe><infNFe Id='NFe43261211222333000181550010000001591123456780' versao='4.00'>" &
            "<ide><cUF>43</cUF><cNF>12345678</cNF><natOp>Venda</natOp><mod>55</mod><serie>1</serie><nNF>159</nNF><dhEmi>2026-12-14T10:20:30-03:00</dhEmi><tpNF>1</tpNF></ide>" &
            "<emit><CNPJ>11222333000181</CNPJ><xNome>EMPRESA EMITENTE LTDA</xNome><enderEmit><xLgr>RUA UM</xLgr><nro>10</nro></enderEmit><IE>111111111111</IE></emit>" &
            "<dest><idEstrangeiro>AR123456</idEstrangeiro><xNome>COMPRADOR ESTRANGEIRO</xNome><enderDest><xLgr>CALLE UNO</xLgr><nro>5</nro><xMun>EXTERIOR</xMun></enderDest></dest>" &
            "<det nItem='1'><prod><cProd>159</cProd><xProd>PRODUTO EXPORTADO</xProd><NCM>94017900</NCM><CFOP>7102</CFOP><uCom>UN</uCom><qCom>1.0000</qCom><vUnCom>50.00</vUnCom><vProd>50.00</vProd></prod><imposto><ICMS><ICMS40><orig>0</orig><CST>41</CST></ICMS40></ICMS></imposto></det>" &
            "<total><ICMSTot><vBC>0.00</vBC><vICMS>0.00</vICMS><vBCST>0.00</vBCST><vST>0.00</vST><vProd>50.00</vProd><vFrete>0.00</vFrete><vSeg>0.00</vSeg><vDesc>0.00</vDesc><vIPI>0.00</vIPI><vOutro>0.00</vOutro><vNF>50.00</vNF></ICMSTot></total></infNFe></NFe></nfeProc>")
        ' Makes sure a "c:" path exists before the PDF is written there.
        Directory.CreateDirectory("c:")
        ' Removes any earlier PDF so the text check reads only the file this call produces.
        If File.Exists("c:\DocEmitidos.PDF") Then File.Delete("c:\DocEmitidos.PDF")
        Try
            ' The True argument makes Imprime_XML_NFe write c:\DocEmitidos.PDF, which is then read
            ' back as text.
            Fiscal_NFe.Imprime_XML_NFe(varXML, True)
            Assert.Contains("COMPRADOR ESTRANGEIRO", Textos_PDF("c:\DocEmitidos.PDF"))
        Finally
            File.Delete(varXML)
        End Try
    End Sub

End Class
