Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports ZenteVio.My.MyProject

' Documentos fiscais, SPED e utilitários: controle dos documentos (f_NotasFiscais), SPED (f_SPED),
' lote de NFS-e (f_NFSeLote), terminal, sobre/atualização, envio de dados, servidor e a ferramenta 2014.
' As linhas gravadas por estes testes usam códigos e números começados por 5.
Public Class FiscalJobsTests

    Private Sub Entra()
        ' Under pt-BR, CDbl reads "25,50" as 25.5, and the SPED values asserted below are written
        ' with a comma, as in "50,00". Every test in the class calls Entra first, so each one runs
        ' under this culture.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        Af_Fontes.Fontes_PDF()
        ' The user code and name on the main form are filled in before any screen opens, so every
        ' screen opened later finds a logged-in user.
        Forms.f_Principal.lblUsuarioCod.Text = "001"
        Forms.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
    End Sub

    ' Chama um tratador (ou rotina) privado da tela, como o evento faria.
    Private Sub Evento(ByVal varTela As Object, ByVal varNome As String, Optional ByVal varArgs() As Object = Nothing)
        ' The name must match exactly one instance method, public or private. GetMethod throws
        ' AmbiguousMatchException on overloads, and returns Nothing for an unknown name, which
        ' then fails on GetParameters.
        Dim varMetodo As MethodInfo = varTela.GetType.GetMethod(varNome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        ' With no explicit arguments, a (sender, e) handler such as cmdSPED_PVA_Click gets the
        ' form itself and EventArgs.Empty. A parameterless routine such as Processa_VendasG is
        ' invoked with Nothing, which Invoke accepts for methods without parameters.
        If varArgs Is Nothing And varMetodo.GetParameters.Length = 2 Then varArgs = {varTela, EventArgs.Empty}
        ' An exception thrown inside the handler reaches the test wrapped in
        ' TargetInvocationException, so a failing screen routine fails the test at this call.
        varMetodo.Invoke(varTela, varArgs)
    End Sub

    ' Abre a tela como o menu e ativa-a (sob o Xvfb sem gerenciador de janelas o Activated não vem).
    Private Sub Abre(ByVal varTela As Form)
        varTela.Show()
        ' Pending messages are processed, so Load and the first paint run before the screen is
        ' activated.
        System.Windows.Forms.Application.DoEvents()
        ' OnActivated is protected on Form, so it is fetched from the base type. Invoking it
        ' through reflection still dispatches to any override and raises the form's Activated
        ' handlers.
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varTela, {EventArgs.Empty})
    End Sub

    ' NF-e de compra (fornecedor 55.000.000/0001-91 para a empresa), autorizada, com um item.
    Private Const XMLCompra As String = "<nfeProc xmlns='http://www.portalfiscal.inf.br/nfe' versao='4.00'><NFe><infNFe versao='4.00' Id='NFe35210455000000000191550010005000351500000359'>" &
        "<ide><cUF>35</cUF><cNF>50000035</cNF><natOp>Venda</natOp><mod>55</mod><serie>1</serie><nNF>500035</nNF><dhEmi>2021-04-05T08:00:00-03:00</dhEmi><tpNF>1</tpNF><cMunFG>3550308</cMunFG></ide>" &
        "<emit><CNPJ>55000000000191</CNPJ><xNome>FORNECEDOR FISCAL 5</xNome><enderEmit><xLgr>RUA DO FORNECEDOR</xLgr><nro>55</nro><xBairro>CENTRO</xBairro><cMun>3550308</cMun><xMun>SAO PAULO</xMun><UF>SP</UF></enderEmit><IE>111111111111</IE><CRT>3</CRT></emit>" &
        "<dest><CNPJ>11222333000181</CNPJ><xNome>EMPRESA TESTE LTDA</xNome></dest>" &
        "<det nItem='1'><prod><cProd>F5-01</cProd><cEAN>SEM GTIN</cEAN><xProd>MERCADORIA FISCAL 5</xProd><NCM>61091000</NCM><CFOP>5102</CFOP><uCom>UN</uCom><qCom>10.0000</qCom><vUnCom>5.00</vUnCom><vProd>50.00</vProd></prod>" &
        "<imposto><ICMS><ICMS00><orig>0</orig><CST>00</CST><modBC>3</modBC><vBC>50.00</vBC><pICMS>18.00</pICMS><vICMS>9.00</vICMS></ICMS00></ICMS></imposto></det>" &
        "<total><ICMSTot><vBC>50.00</vBC><vICMS>9.00</vICMS><vST>0.00</vST><vProd>50.00</vProd><vDesc>0.00</vDesc><vNF>50.00</vNF></ICMSTot></total></infNFe></NFe>" &
        "<protNFe versao='4.00'><infProt><chNFe>35210455000000000191550010005000351500000359</chNFe><nProt>135210000050035</nProt><cStat>100</cStat></infProt></protNFe></nfeProc>"

    ' NFC-e 500001 autorizada, como o conector a guarda.
    Private Const XMLNFCe As String = "<nfeProc xmlns='http://www.portalfiscal.inf.br/nfe' versao='4.00'><NFe><infNFe versao='4.00' Id='NFe35261211222333000181650010005000011500000018'>" &
        "<ide><cUF>35</cUF><cNF>50000001</cNF><natOp>Venda</natOp><mod>65</mod><serie>1</serie><nNF>500001</nNF><dhEmi>2026-12-14T10:00:00-03:00</dhEmi><tpNF>1</tpNF></ide>" &
        "<total><ICMSTot><vBC>0.00</vBC><vICMS>0.00</vICMS><vProd>25.50</vProd><vDesc>0.00</vDesc><vNF>25.50</vNF></ICMSTot></total></infNFe></NFe>" &
        "<protNFe versao='4.00'><infProt><nProt>135260000050001</nProt></infProt></protNFe></nfeProc>"

    ' NF-e (leiaute com indPag: o número é o 7º filho de ide) autorizada, com dois itens.
    Private Const XMLNFe As String = "<nfeProc xmlns='http://www.portalfiscal.inf.br/nfe' versao='3.10'><NFe><infNFe versao='3.10' Id='NFe35261211222333000181550010005000021500000025'>" &
        "<ide><cUF>35</cUF><cNF>50000002</cNF><natOp>Venda</natOp><indPag>0</indPag><mod>55</mod><serie>1</serie><nNF>500002</nNF><dhEmi>2026-12-10T09:15:00-03:00</dhEmi><tpNF>1</tpNF></ide>" &
        "<dest><CPF>52998224725</CPF><xNome>CONSUMIDOR FISCAL 5</xNome></dest>" &
        "<det nItem='1'><prod><cProd>500101</cProd><xProd>PRODUTO FISCAL 5A</xProd><CFOP>5102</CFOP><uCom>UN</uCom><qCom>3.0000</qCom><vUnCom>33.33</vUnCom><vProd>100.00</vProd><vDesc>10.00</vDesc></prod><imposto><ICMS><ICMSSN102><orig>0</orig><CSOSN>102</CSOSN></ICMSSN102></ICMS></imposto></det>" &
        "<det nItem='2'><prod><cProd>500102</cProd><xProd>PRODUTO FISCAL 5B</xProd><CFOP>5405</CFOP><uCom>UN</uCom><qCom>1.0000</qCom><vUnCom>20.00</vUnCom><vProd>20.00</vProd></prod><imposto><ICMS><ICMS60><orig>0</orig><CST>60</CST></ICMS60></ICMS></imposto></det>" &
        "<total><ICMSTot><vBC>0.00</vBC><vICMS>0.00</vICMS><vProd>120.00</vProd><vDesc>10.00</vDesc><vNF>110.00</vNF></ICMSTot></total></infNFe></NFe>" &
        "<protNFe versao='3.10'><infProt><nProt>135260000050002</nProt></infProt></protNFe></nfeProc>"

    ''' <summary>
    ''' Each call makes a new folder under the system temp path, named with a 32-hex-digit GUID, so
    ''' runs never share files. The caller must delete it.
    ''' </summary>
    Private Function Pasta() As String
        Dim varPasta As String = Path.Combine(Path.GetTempPath(), "Fiscal5-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(varPasta)
        Return varPasta
    End Function

    ' Job 33: lista os documentos do dia, importa o XML de uma NF-e para vendac, resume por retorno
    ' e grava o e-mail do contador.
    <Fact>
    Public Sub Notas_fiscais_lista_importa_XML_resume_e_configura()
        Entra()
        Dim varHoje As String = Format(Date.Today, "yyyyMMdd")
        ' Items go first because the subquery finds them through their vendac header; deleting the
        ' header first would leave those items unreachable by this query.
        Consulta("delete from vendai where Id_Referencia in (select concat('VDC-', Id_Chave) from vendac where N_NFe = @p0)", "500002")
        ' Clearing leftovers from earlier runs keeps the later First lookups and the single-row
        ' count for 500002 unambiguous.
        Consulta("delete from vendac where N_CupomFiscal = @p0 or N_NFe = @p1", "500001", "500002")
        ' The sale is dated today in both DataIND (yyyyMMdd) and Data (curdate()), so the
        ' today-to-today listing shows it. It starts with SituacaoNF 'NT' and an empty return
        ' code, which the SEFAZ query must then fill.
        Consulta("insert into vendac (Id_Chave, CodigoLoja, N_CupomFiscal, NumeroSerie, PDV, DataIND, HoraTXT, Data, Situacao, SituacaoNF, CodigoRetornoSefaz, TotalVenda, CodigoTipoVenda) values (@p0, @p1, '500001', '1', '001', @p2, '10:00:00', curdate(), '1', 'NT', '', 25.5, '001')", "5FJ33A", varVG_Empresa.CodigoLoja, varHoje)
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_NotasFiscais = Forms.f_NotasFiscais
            Abre(varTela)
            varTela.cmdDataIni.Value = Date.Today
            ' Checking the pickers turns the date filter on; the values alone would not limit the
            ' listing.
            varTela.cmdDataIni.Checked = True
            varTela.cmdDataFim.Value = Date.Today
            varTela.cmdDataFim.Checked = True
            Evento(varTela, "Processa_VendasG")
            ' First throws if the listing lacks the inserted sale, which fails the test at this
            ' point.
            Dim varLinha As DataGridViewRow = varTela.grdDet.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("CupomFiscal").Value) = "500001")
            ' FormattedValue is the culture-formatted text, and CDbl under pt-BR parses it back to
            ' 25.5.
            Assert.Equal(25.5, CDbl(varLinha.Cells("TotalVenda").FormattedValue))

            ' Situação na SEFAZ: o pedido de consulta vai para a Entrada do conector (no Mono, C: fica na
            ' pasta de trabalho) e a resposta, dada aqui no lugar do conector, atualiza a venda.
            Dim varConector As String = Path.Combine(Environment.CurrentDirectory, "C:", "VeltaTia", "Conector")
            ' The request, error and reply folders, plus PNXML, are created before the click, so
            ' both the screen and the timer below find them.
            Directory.CreateDirectory(Path.Combine(varConector, "Entrada", "erros"))
            Directory.CreateDirectory(Path.Combine(varConector, "Saida"))
            Directory.CreateDirectory(Path.Combine(Environment.CurrentDirectory, "C:", "PNXML"))
            Dim varPasta As String = Pasta()
            Dim varNFCe As String = Path.Combine(varPasta, "NFCe-500001.xml")
            File.WriteAllText(varNFCe, XMLNFCe)
            ' The current NFe-PatchSave is read (fourth argument False) and kept, so the Finally
            ' can write it back (fourth argument True).
            Dim varPatchSave As String = BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
            ' NFe-PatchSave now points at the folder holding NFCe-500001.xml, the file the reply's
            ' CaminhoXML names.
            BancoDados.Config_VeltaTia("NFe-PatchSave", varPasta, False, True, "*", "")
            Dim varPedidos As New List(Of String)
            ' System.Windows.Forms.Timer raises Tick on this thread through the message loop. The
            ' reply can therefore only be written while cmdAtualizaSefaz_Click is itself
            ' processing messages during its wait.
            Using varRelogio As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler varRelogio.Tick, Sub()
                                                ' Each request is deleted as soon as it is recorded,
                                                ' so a later tick never answers it twice. Every
                                                ' request found gets the same authorized reply, code
                                                ' 100.
                                                For Each varPedido As String In Directory.GetFiles(Path.Combine(varConector, "Entrada"), "*.xml")
                                                    varPedidos.Add(Path.GetFileName(varPedido))
                                                    File.Delete(varPedido)
                                                    File.WriteAllText(Path.Combine(varConector, "Saida", "Retorno-500001.xml"), "<Documento><DocModelo>65</DocModelo><DocNumero>500001</DocNumero><Situacao><SitCodigo>100</SitCodigo><SitDescricao>Autorizado o uso</SitDescricao></Situacao><CaminhoXML>" & varNFCe & "</CaminhoXML></Documento>")
                                                Next
                                            End Sub
                varRelogio.Start()
                Try
                    varTela.grdDet.CurrentCell = varLinha.Cells("CupomFiscal")
                    ' The grid's current cell decides which sale the SEFAZ query is about.
                    Evento(varTela, "cmdAtualizaSefaz_Click")
                Finally
                    ' The Finally puts the old folder back even when the click throws, so later
                    ' tests see the configuration unchanged.
                    BancoDados.Config_VeltaTia("NFe-PatchSave", varPatchSave, False, True, "*", "")
                End Try
            End Using
            ' Exactly one name in the list means the click sent one query, and the timer caught it
            ' before any other file appeared.
            Assert.Equal({"Cons-NFCe-500001-1.xml"}, varPedidos)
            Dim varSefaz As DataRow = Consulta("select * from vendac where Id_Chave = @p0", "5FJ33A").Rows(0)
            Assert.Equal("100", varSefaz("CodigoRetornoSefaz"))
            ' Return code 100 turned SituacaoNF from 'NT' into "00". The key is the 44 digits of
            ' the Id attribute in XMLNFCe, without its NFe prefix and with "NFCe-" in front.
            Assert.Equal("00", varSefaz("SituacaoNF"))
            Assert.Equal("NFCe-35261211222333000181650010005000011500000018", varSefaz("N_ChaveNFCe"))
            Assert.StartsWith("Processo realizado.", varTela.LblStatus.Text)
            Directory.Delete(varPasta, True)
            varLinha = varTela.grdDet.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("CupomFiscal").Value) = "500001")

            ' Resumo por código de retorno: o documento autorizado entra na linha 100.
            Evento(varTela, "cmdResumo_Click")
            ' The summary groups documents by return code; the row for 100 holds the sale that was
            ' just authorized.
            Dim varResumo As DataGridViewRow = varTela.grdResDoc.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("ResCodSituacao").Value) = "100")
            Assert.Equal("Autorizada", varResumo.Cells("ResSituacao").Value)
            ' The check uses >= rather than equality, which leaves room for other code-100
            ' documents of the period already in the database.
            Assert.True(CDbl(varResumo.Cells("ResValor").Value) >= 25.5)

            ' Importação dos XMLs guardados (sem pasta configurada: <Conector>\Arquivos\XML).
            varPasta = Pasta()
            Directory.CreateDirectory(Path.Combine(varPasta, "Arquivos", "XML"))
            File.WriteAllText(Path.Combine(varPasta, "Arquivos", "XML", "NFe-500002.xml"), XMLNFe)
            ' The folder is given with a trailing backslash, so the code can append the
            ' Arquivos\XML subfolder to it directly.
            Fiscal_NFe.varVGPastaMigrate = varPasta & "\"
            BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, True, "*", "")
            Evento(varTela, "cmdImportarSPED_Click")
            BancoDados.Config_VeltaTia("NFe-PatchSave", varPatchSave, False, True, "*", "")
            Dim varVenda As DataTable = Consulta("select * from vendac where N_NFe = @p0", "500002")
            Assert.Equal(1, varVenda.Rows.Count)
            ' TotalVenda takes vNF from the XML: 120.00 of products minus 10.00 of discount gives
            ' 110.00.
            Assert.Equal(110.0, CDbl(varVenda.Rows(0)("TotalVenda")))
            Assert.Equal("NFe-35261211222333000181550010005000021500000025", varVenda.Rows(0)("N_ChaveNFe"))
            ' Data is the date part of dhEmi; the time and the -03:00 offset are dropped.
            Assert.Equal(Date.Parse("2026-12-10"), CDate(varVenda.Rows(0)("Data")))
            ' Items are linked to their header by Id_Referencia "VDC-" plus the header's Id_Chave,
            ' the same link the deletes at the top rely on.
            Dim varItens As DataTable = Consulta("select * from vendai where Id_Referencia = @p0 order by Item", "VDC-" & varVenda.Rows(0)("Id_Chave").ToString)
            Assert.Equal(2, varItens.Rows.Count)
            Assert.Equal("5102", varItens.Rows(0)("CFOP"))
            Assert.Equal(90.0, CDbl(varItens.Rows(0)("Subtotal")))   ' vProd 100 menos vDesc 10
            ' The unit value is recomputed from the discounted subtotal, not copied from vUnCom
            ' 33.33: 90.00 / qCom 3 = 30.00.
            Assert.Equal(30.0, CDbl(varItens.Rows(0)("ValorUnitario")))
            Assert.Contains("Processamento dos XML's ok.", r.Textos)
            Directory.Delete(varPasta, True)

            ' E-mail do contador: inválido é recusado, válido fica na configuração.
            Evento(varTela, "cmdConfig_Click")
            ' The text has no "@", so Gravar must refuse it and leave the stored address as it
            ' was.
            varTela.txtEmailEC.Text = "contador5-sem-arroba"
            Evento(varTela, "cmdGravar_Click")
            Assert.Contains("E-mail do escritório contábil inválido.", r.Textos)
            varTela.txtEmailEC.Text = "contador5@escritorio.example"
            Evento(varTela, "cmdGravar_Click")
            ' Reading the key back with the fourth argument False shows that the valid address was
            ' written to the configuration.
            Assert.Equal("contador5@escritorio.example", BancoDados.Config_VeltaTia("Email-Contador", "", False, False, "*", ""))
            varTela.Close()
        End Using
    End Sub

    ' Documentos fiscais: a linha de uma NF-e mostra reimpressão, e-mail e contabilidade, e a reimpressão acha a
    ' cópia que a venda guardou (<NFe-PatchSave>\yyyy-MM\NFe\NFe-número-1.PDF).
    ' A impressão geral lista os documentos da grade.
    <Fact>
    Public Sub Notas_fiscais_mostram_os_botoes_e_reimprimem_a_copia_guardada()
        Entra()
        ' Insert-if-missing through "from dual where not exists" lets the test run again without
        ' duplicating the client.
        Consulta("insert into clientes (Codigo, Nome, CPF, E_mail) select '500040', 'CLIENTE COPIA 5', '529.982.247-25', 'copia5@cliente.example' from dual where not exists (select 1 from clientes where Codigo = '500040')")
        Consulta("delete from vendac where Id_Chave = @p0", "5FJ40A")
        ' The NF-e 500040 is stored authorized (SituacaoNF '00', return 100) for today, and it
        ' belongs to the client above, who has an e-mail address.
        Consulta("insert into vendac (Id_Chave, CodigoLoja, CodigoCliente, N_NFe, PDV, DataIND, HoraTXT, Data, Situacao, SituacaoNF, CodigoRetornoSefaz, TotalVenda, CodigoTipoVenda) values ('5FJ40A', @p0, '500040', '500040', '001', @p1, '11:00:00', curdate(), '1', '00', '100', 40, '001')", varVG_Empresa.CodigoLoja, Format(Date.Today, "yyyyMMdd"))
        Dim varPasta As String = Pasta()
        Directory.CreateDirectory(Path.Combine(varPasta, Format(Date.Today, "yyyy-MM"), "NFe"))
        ' Only the file's existence at this path matters here; the test checks that the copy is
        ' found, not what it contains.
        File.WriteAllBytes(Path.Combine(varPasta, Format(Date.Today, "yyyy-MM"), "NFe", "NFe-500040-1.PDF"), {37, 80, 68, 70})
        Dim varPatchSave As String = BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        BancoDados.Config_VeltaTia("NFe-PatchSave", varPasta, False, True, "*", "")
        Try
            Using r As New Respostas(DialogResult.Yes)
                Dim varTela As f_NotasFiscais = Forms.f_NotasFiscais
                Abre(varTela)
                varTela.cboTipoNF.SelectedIndex = 1
                varTela.cmdDataIni.Value = Date.Today
                varTela.cmdDataFim.Value = Date.Today
                Evento(varTela, "Processa_VendasG")
                ' Selecting a cell in the NF-e row is what the visibility of the row's buttons is
                ' checked against.
                varTela.grdDet.CurrentCell = varTela.grdDet.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("NFe").Value) = "500040").Cells("NFe")
                ' And on Booleans evaluates all three operands, so the assertion needs all three
                ' buttons visible.
                Assert.True(varTela.cmdImprimir.Visible And varTela.cmdEmail.Visible And varTela.cmdContabilidade.Visible)
                Evento(varTela, "cmdImprimir_Click")
                Assert.DoesNotContain("Cópia do documento não encontrada.", r.Textos)
                ' A impressão geral lista no PDF os documentos mostrados na grade.
                Dim varPDF As String = App_Path() & "/Relatorios/Fiscal/PDF-NotasFiscais.PDF"
                ' The old PDF is removed first, so a report left by an earlier run cannot satisfy
                ' the check. File.Delete does nothing when the file is missing.
                File.Delete(varPDF)
                Evento(varTela, "cmdImprimirG_Click")
                ' Textos_Tj returns the text read from the generated PDF, which must include the
                ' NF-e number shown in the grid.
                Assert.Contains("500040", Textos_Tj(varPDF))
                varTela.Close()
            End Using
        Finally
            BancoDados.Config_VeltaTia("NFe-PatchSave", varPatchSave, False, True, "*", "")
            ' The temp folder, with the fake copy in it, is removed whether or not the assertions
            ' pass.
            Directory.Delete(varPasta, True)
        End Try
    End Sub

    ' Contingências: a lista habilita "Transmitir", que consulta e reenvia cada NFC-e marcada ao conector
    ' (respondido aqui: consulta sem documento, envio autorizado) e grava a autorização na venda.
    <Fact>
    Public Sub Contingencias_transmitidas_ao_conector()
        Entra()
        Consulta("delete from vendai where Id_Referencia = @p0", "VDC-5FJ41A")
        Consulta("delete from vendac where Id_Chave = @p0", "5FJ41A")
        ' The sale is in contingency: N_ChaveNFCe holds a marker instead of a key, SituacaoNF is
        ' 'CT' and the return code is 'NT'. The header total of 20 matches the single item
        ' inserted next.
        Consulta("insert into vendac (Id_Chave, CodigoLoja, N_CupomFiscal, NumeroSerie, N_ChaveNFCe, PDV, DataIND, HoraTXT, Data, Situacao, SituacaoNF, CodigoRetornoSefaz, TotalVenda, Desconto, CodigoTipoVenda) values ('5FJ41A', @p0, '500041', '1', 'Contigencia', '001', @p1, '12:00:00', curdate(), '1', 'CT', 'NT', 20, 0, '001')", varVG_Empresa.CodigoLoja, Format(Date.Today, "yyyyMMdd"))
        ' One item, 2 × 10.00 = 20.00, gives the transmission a product to send.
        Consulta("insert into vendai (Id_Chave, Id_Referencia, Item, CodigoProduto, Descricao, Unidade, Quantidade, ValorUnitario, Subtotal, Desconto, TipoES) values ('5FJ41A', 'VDC-5FJ41A', 1, '500041', 'PRODUTO CONTINGENCIA 5', 'UN', 2, 10, 20, 0, 'S')")
        Dim varConector As String = Path.Combine(Environment.CurrentDirectory, "C:", "VeltaTia", "Conector")
        ' Directory.CreateDirectory also creates the intermediate folders, so "Entrada/erros"
        ' brings Entrada with it.
        For Each varSub As String In {"Entrada/erros", "Saida", "Arquivos/XML"}
            Directory.CreateDirectory(Path.Combine(varConector, varSub))
        Next
        ' This 44-digit key goes into the authorized XML the timer writes, and the sale must end
        ' up with it, prefixed by "NFCe-".
        Dim varChave As String = "35261211222333000181650010005000411500000412"
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_NotasFiscais = Forms.f_NotasFiscais
            Abre(varTela)
            ' Transmitting stays disabled until the contingency list has been loaded once.
            Assert.False(varTela.cmdNotasLote50.Enabled)
            varTela.cmdContDataINI.Value = Date.Today
            varTela.cmdContDataFIM.Value = Date.Today
            Evento(varTela, "cmdAtualizaGeral_Click")
            Assert.True(varTela.cmdNotasLote50.Enabled)
            Dim varLinha As DataGridViewRow = varTela.grdContig.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("N_CupomFiscal").Value) = "500041")
            ' Only rows marked in Seleciona are transmitted.
            varLinha.Cells("Seleciona").Value = True
            Using varRelogio As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler varRelogio.Tick, Sub()
                                                ' The *500041* pattern makes the timer answer only
                                                ' this document's requests, not other files in
                                                ' Entrada.
                                                For Each varPedido As String In Directory.GetFiles(Path.Combine(varConector, "Entrada"), "*500041*.xml")
                                                    Dim varEnvio As String = File.ReadAllText(varPedido)
                                                    File.Delete(varPedido)
                                                    ' A query request is answered with a file of the
                                                    ' same name in Entrada\erros, saying no document was
                                                    ' found. The screen then goes on to send the
                                                    ' document itself.
                                                    If Path.GetFileName(varPedido).StartsWith("Cons-") Then
                                                        File.WriteAllText(Path.Combine(varConector, "Entrada", "erros", Path.GetFileName(varPedido)), "Nenhum documento localizado na base de dados")
                                                    Else
                                                        ' The stored XML copies the request text from
                                                        ' "<ide>" up to the last "</Envio>" into infNFe, so
                                                        ' it holds exactly what the screen sent. A request
                                                        ' missing either marker makes Substring throw inside
                                                        ' the Tick handler.
                                                        File.WriteAllText(Path.Combine(varConector, "Arquivos", "XML", "NFCe-500041-1.xml"), "<nfeProc xmlns='http://www.portalfiscal.inf.br/nfe' versao='4.00'><NFe><infNFe versao='4.00' Id='NFe" & varChave & "'>" &
                                                            varEnvio.Substring(varEnvio.IndexOf("<ide>"), varEnvio.LastIndexOf("</Envio>") - varEnvio.IndexOf("<ide>")) & "</infNFe></NFe></nfeProc>")
                                                        ' The reply is code 100, and its CaminhoXML points
                                                        ' at the XML just written under the connector's
                                                        ' Arquivos\XML folder.
                                                        File.WriteAllText(Path.Combine(varConector, "Saida", "NFCe-500041-1.xml"), "<Documento><DocModelo>65</DocModelo><DocNumero>500041</DocNumero><DocSitCodigo>100</DocSitCodigo><DocSitDescricao>Autorizado o uso</DocSitDescricao><CaminhoXML>C:\VeltaTia\Conector\Arquivos\XML\NFCe-500041-1.xml</CaminhoXML></Documento>")
                                                    End If
                                                Next
                                            End Sub
                varRelogio.Start()
                Evento(varTela, "cmdNotasLote50_Click")
            End Using
            ' Both the grid's Retorno cell and the stored sale must show the authorization the
            ' reply carried.
            Assert.Equal("100", varLinha.Cells("Retorno").Value)
            Dim varVenda As DataRow = Consulta("select * from vendac where Id_Chave = @p0", "5FJ41A").Rows(0)
            Assert.Equal("100", varVenda("CodigoRetornoSefaz").ToString)
            Assert.Equal("NFCe-" & varChave, varVenda("N_ChaveNFCe").ToString)
            varTela.Close()
        End Using
    End Sub

    ' Job 34: SPED Fiscal (PVA) e EFD-Contribuições de um mês só com as vendas deste arquivo.
    <Fact>
    Public Sub SPED_fiscal_e_contribuicoes_do_mes()
        Entra()
        Consulta("delete from vendai where Id_Referencia = @p0", "VDC-5FJ34A")
        Consulta("delete from vendac where Id_Chave = @p0", "5FJ34A")
        ' The sale is a March 2021 NFC-e of 50.00 with a full key, so the C100 checked below can
        ' be matched field by field.
        Consulta("insert into vendac (Id_Chave, CodigoLoja, N_CupomFiscal, NumeroSerie, PDV, DataIND, HoraTXT, Data, DataOperacao, Situacao, SituacaoNF, CodigoRetornoSefaz, TotalVenda, CodigoTipoVenda, N_ChaveNFCe, cabup_data) values ('5FJ34A', @p0, '500034', '1', '001', '20210310', '10:00:00', '2021-03-10', '2021-03-10', '1', '00', '100', 50, '001', 'NFCe-35210311222333000181650010005000341500000340', '20210310')", varVG_Empresa.CodigoLoja)
        ' Um produto tributa PIS/Cofins (CST 01), o outro não (CST 05).
        For Each varProd In {"500134;01", "500135;05"}
            Consulta("insert into produtos (CodigoProduto, Descricao, Unidade, CST_PISs) select @p0, 'PRODUTO FISCAL 5P', 'UN', @p1 from dual where not exists (select 1 from produtos where CodigoProduto = @p0)", varProd.Split(";"c)(0), varProd.Split(";"c)(1))
        Next
        ' Item 1 is 2 × 20.00 = 40.00 and item 2 is 1 × 10.00 = 10.00. Together they give the
        ' header's 50.00.
        Consulta("insert into vendai (Id_Chave, Id_Referencia, Item, CodigoProduto, Descricao, Quantidade, ValorUnitario, Subtotal, CFOP, CST, Unidade, TipoES, cabup_data) values ('5FJ34I', 'VDC-5FJ34A', 1, '500134', 'PRODUTO FISCAL 5A', 2, 20, 40, '5102', '000', 'UN', 'S', '20210310')")
        Consulta("insert into vendai (Id_Chave, Id_Referencia, Item, CodigoProduto, Descricao, Quantidade, ValorUnitario, Subtotal, CFOP, CST, Unidade, TipoES, cabup_data) values ('5FJ34J', 'VDC-5FJ34A', 2, '500135', 'PRODUTO FISCAL 5B', 1, 10, 10, '5405', '060', 'UN', 'S', '20210310')")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_SPED = Forms.f_SPED
            Abre(varTela)
            ' Any day selects the whole month, and the 0000 record shows the period as the first
            ' to the last day of March.
            varTela.cmdMesAno.Value = New Date(2021, 3, 15)
            ' As pastas fixas (C:\color, C:\) ficam, sob o Mono, na pasta de trabalho.
            Dim varC As String = Path.Combine(Environment.CurrentDirectory, "C:")
            Directory.CreateDirectory(Path.Combine(varC, "color"))
            Evento(varTela, "cmdSPED_PVA_Click")
            ' The file name carries the month and year as MMyyyy; its folder is the one created
            ' just above.
            Dim varPVA() As String = File.ReadAllLines(Path.Combine(varC, "color", "SPED-PVA-001-032021.TXT"))
            Assert.StartsWith("|0000|011|0|01032021|31032021|EMPRESA TESTE LTDA|11222333000181|", varPVA(0))
            ' The C100 shows model 65, number 500034, the key without its prefix, the date as
            ' ddMMyyyy and the total as 50,00.
            Assert.Contains(varPVA, Function(x) x.StartsWith("|C100|1|0||65|00|1|500034|35210311222333000181650010005000341500000340|10032021||50,00|"))
            ' O bloco 0 fecha com o 0990 (abertura, 0100 e o próprio 0990).
            Assert.Contains("|0990|5|", varPVA)
            Assert.Contains("|E116|000|0|10042021|0285|||||032021|", varPVA)
            ' The 9900 record that counts 9900 records must equal the number of 9900 lines in the
            ' file, itself included.
            Assert.Contains("|9900|9900|" & varPVA.Count(Function(x) x.StartsWith("|9900|")) & "|", varPVA)
            ' The closing 9999 must count every line of the file, the 9999 line included.
            Assert.Equal("|9999|" & varPVA.Length & "|", varPVA(varPVA.Length - 1))

            Evento(varTela, "cmdSPED_PIS_Click")
            Assert.Contains("Cálculo de PIS/Cofins atualizados.", r.Textos)
            ' The EFD-Contribuições file is written to the "C:" folder itself, not to color.
            Dim varPC() As String = File.ReadAllLines(Path.Combine(varC, "SPED-PC-001.TXT"))
            ' Fora do lucro real: PIS 0,65% e Cofins 3% sobre os 40,00 do item que tributa; o de CST 05 fica sem.
            Assert.Contains(varPC, Function(x) x.StartsWith("|C100|1|0||65|00|1|500034|") And x.EndsWith("|0,26|1,20|||"))
            Assert.Contains(varPC, Function(x) x.StartsWith("|C175|5102|40,00|"))
            ' O 0140 traz o município da empresa, o mesmo do 0000.
            Assert.Contains("|0140|1|EMPRESA TESTE LTDA|11222333000181|RS||3550308|||", varPC)
            ' The recalculation also writes the PIS back to the sale, 0.26, which the confirmation
            ' message announced.
            Assert.Equal(0.26, CDbl(Consulta("select ValorPIS from vendac where Id_Chave = @p0", "5FJ34A").Rows(0)(0)))
            ' Block M must close with a line count of 8.
            Assert.Contains("|M990|8|", varPC)
            Assert.Contains("|9900|9900|" & varPC.Count(Function(x) x.StartsWith("|9900|")) & "|", varPC)
            Assert.Equal("|9999|" & varPC.Length & "|", varPC(varPC.Length - 1))
            varTela.Close()
        End Using
    End Sub

    ' EFD-Contribuições com uma NF-e de entrada (devolução, operação 003) e uma de saída no mês, ambas
    ' com item de CST de PIS 01: no C170 da entrada o CST de PIS e o de Cofins vêm os dois convertidos
    ' para a entrada (50), mesmo com a saída por último no mês; no da saída ficam 01.
    <Fact>
    Public Sub SPED_contribuicoes_converte_os_CST_da_NFe_de_entrada()
        Entra()
        Consulta("insert into clientes (Codigo, Nome, CPF) select @p0, 'PARTICIPANTE FISCAL 5', '529.982.247-25' from dual where not exists (select 1 from clientes where Codigo = @p0)", "500031")
        Consulta("insert into produtos (CodigoProduto, Descricao, Unidade, CST_PISs) select @p0, 'PRODUTO FISCAL 5C', 'UN', '01' from dual where not exists (select 1 from produtos where CodigoProduto = @p0)", "500131")
        ' Each entry is "key;sale type;date;NF-e number;CFOP": the first is operation 003 with
        ' CFOP 1202, the second is operation 001 with CFOP 5102 on the next day.
        For Each varNota In {"5FJ31E;003;2021-05-03;500311;1202", "5FJ31S;001;2021-05-04;500312;5102"}
            Dim varC() As String = varNota.Split(";"c)
            ' Items are deleted before the header, so a rerun starts with neither note present.
            Consulta("delete from vendai where Id_Referencia = @p0; delete from vendac where Id_Chave = @p1", "VDC-" & varC(0), varC(0))
            ' The date parameter @p3 fills both Data and DataOperacao, and the sale type in
            ' CodigoTipoVenda is what marks the first note as a return.
            Consulta("insert into vendac (Id_Chave, CodigoLoja, CodigoCliente, N_NFe, Data, DataOperacao, Situacao, SituacaoNF, TotalVenda, CodigoTipoVenda, cabup_data) values (@p0, @p1, '500031', @p2, @p3, @p3, '1', '00', 30, @p4, '20210503')", varC(0), varVG_Empresa.CodigoLoja, varC(3), varC(2), varC(1))
            Consulta("insert into vendai (Id_Chave, Id_Referencia, Item, CodigoProduto, Descricao, Quantidade, ValorUnitario, Subtotal, CFOP, CST, Unidade, TipoES, cabup_data) values (@p0, @p1, 1, '500131', 'PRODUTO FISCAL 5C', 1, 30, 30, @p2, '000', 'UN', 'S', '20210503')", varC(0) & "I", "VDC-" & varC(0), varC(4))
        Next
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_SPED = Forms.f_SPED
            Abre(varTela)
            varTela.cmdMesAno.Value = New Date(2021, 5, 15)
            Evento(varTela, "cmdSPED_PIS_Click")
            Dim varPC() As String = File.ReadAllLines(Path.Combine(Environment.CurrentDirectory, "C:", "SPED-PC-001.TXT"))
            ' Cada C170 segue o C100 da sua nota; os campos 25 e 31 são o CST de PIS e o de Cofins.
            Dim varCST As New Dictionary(Of String, String)
            Dim varNumero As String = ""
            For Each varLinha As String In varPC
                ' Splitting "|C100|1|0||65|00|1|500034|" on "|" gives an empty element 0 and
                ' "C100" at 1, so the note number is at 8. It names every C170 that follows, until
                ' the next C100.
                If varLinha.StartsWith("|C100|") Then varNumero = varLinha.Split("|"c)(8)
                ' Index 25 is the 25th field, since the leading empty element shifts indexes by
                ' one. With one item per note, each number gets exactly one entry.
                If varLinha.StartsWith("|C170|") Then varCST(varNumero) = varLinha.Split("|"c)(25) & "/" & varLinha.Split("|"c)(31)
            Next
            ' The entry note's item was stored with CST 01, so 50 in both places means the file
            ' converts it for the entry.
            Assert.Equal("50/50", varCST("500311"))
            Assert.Equal("01/01", varCST("500312"))
            varTela.Close()
        End Using
    End Sub

    ' Aviso de NCM do SPED: o item de compra com crédito de PIS/Cofins cujo NCM não tributa PIS/Cofins
    ' é apontado; o de NCM que tributa, não.
    <Fact>
    Public Sub SPED_aponta_credito_de_PIS_em_NCM_que_nao_tributa()
        Entra()
        ' Items are deleted before the header, so a rerun starts from an empty purchase.
        Consulta("delete from fiscali where Id_Referencia = @p0", "NFC-5FJ34E")
        Consulta("delete from fiscalc where Id_Chave = @p0", "5FJ34E")
        ' NCM 55555550 is marked as not taxed by PIS/Cofins ('N'), and 55555551 as taxed ('S').
        ' Each product below points at one of them.
        Consulta("insert into produtos_ncm (Codigo, Descricao, TributaPC) select @p0, 'NCM FISCAL 5N', 'N' from dual where not exists (select 1 from produtos_ncm where Codigo = @p0)", "55555550")
        Consulta("insert into produtos_ncm (Codigo, Descricao, TributaPC) select @p0, 'NCM FISCAL 5S', 'S' from dual where not exists (select 1 from produtos_ncm where Codigo = @p0)", "55555551")
        Consulta("insert into produtos (CodigoProduto, Descricao, Unidade, NCM_SH) select @p0, 'PRODUTO FISCAL 5N', 'UN', '55555550' from dual where not exists (select 1 from produtos where CodigoProduto = @p0)", "500150")
        Consulta("insert into produtos (CodigoProduto, Descricao, Unidade, NCM_SH) select @p0, 'PRODUTO FISCAL 5S', 'UN', '55555551' from dual where not exists (select 1 from produtos where CodigoProduto = @p0)", "500151")
        ' The purchase falls in February 2021 and totals 200.00: two items of 100.00.
        Consulta("insert into fiscalc (Id_Chave, CodigoParticipante, DataEntrada, DataEmissao, NumeroNFe, ChaveNFe, TotalNotaFiscal, TipoPgto, ValorDesconto, ValorProdutos, ValorDespesas, ValorST, BaseCalculoICMS, ValorICMS, ValorIPI) values ('5FJ34E', '500036', '2021-02-10', '2021-02-09', '500036', '', 200, '0', 0, 200, 0, 0, 0, 0, 0)")
        For Each varItem In {"1;500150", "2;500151"}
            ' Both items carry CST_PIS 01 with 1.65 of PIS and 7.6 of Cofins, so both take credit.
            ' Only the NCM separates them; the keys come out as 5FJ34F1 and 5FJ34F2.
            Consulta("insert into fiscali (Id_Chave, Id_Referencia, Item, CodigoProduto, Quantidade, Unidade, Subtotal, ValorDesconto, CST_ICMS, CFOP, Base_ICMS_Normal, PICMS_Normal, ICMS_Normal, ValorIPI, CST_PIS, ValorPIS, ValorCofins, ValorTotalFinal) values (@p0, 'NFC-5FJ34E', @p1, @p2, 1, 'UN', 100, 0, '000', '5102', 0, 0, 0, 0, '01', 1.65, 7.6, 100)", "5FJ34F" & varItem.Split(";"c)(0), varItem.Split(";"c)(0), varItem.Split(";"c)(1))
        Next
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_SPED = Forms.f_SPED
            Abre(varTela)
            varTela.cmdMesAno.Value = New Date(2021, 2, 15)
            ' The warning list is emptied first, so only warnings from this check are examined.
            varTela.lstErros.Items.Clear()
            Evento(varTela, "cmdVerificaNCM_Click")
            Dim varAvisos As List(Of String) = varTela.lstErros.Items.Cast(Of Object).Select(Function(x) x.ToString).ToList
            Assert.Contains("- CST de PIS divergente do NCM no produto : 500150", varAvisos)
            Assert.DoesNotContain("- CST de PIS divergente do NCM no produto : 500151", varAvisos)
            Assert.Equal("Ok, verificação concluída.", varTela.LblStatus.Text)
            varTela.Close()
        End Using
    End Sub

    ' Job 17: lote de RPS das mensalidades marcadas para NFS-e; o pedido fica na Entrada do conector.
    <Fact>
    Public Sub NFSe_lote_gera_RPS_na_entrada_do_conector()
        Entra()
        ' Sales made from an account carry an Id_Referencia starting with "NFs-" and ending with
        ' the account key. The pattern catches those from earlier runs, and their items go before
        ' the headers.
        Consulta("delete from vendai where Id_Referencia in (select concat('VDC-', Id_Chave) from vendac where Id_Referencia like @p0)", "NFs-%5FJ17C")
        Consulta("delete from vendac where Id_Referencia like @p0", "NFs-%5FJ17C")
        Consulta("delete from contas_rp where Id_Chave = @p0", "5FJ17C")
        Consulta("insert into clientes (Codigo, Nome, CPF, Endereco, Numero, Bairro, CEP, Municipio, UF) select @p0, 'TOMADOR SERVICO 5', '529.982.247-25', 'RUA DO SERVICO', '17', 'CENTRO', '96400-000', 'Bagé', 'RS' from dual where not exists (select 1 from clientes where Codigo = @p0)", "500017")
        ' The account is marked GerarNFSe '1' with an empty TipoDocumento, and its due date is the
        ' day the search below filters on.
        Consulta("insert into contas_rp (Id_Chave, CodigoParticipante, ValorParcela, Vencimento, GerarNFSe, TipoRP, Situacao, TipoDocumento) values ('5FJ17C', '500017', 150, '2031-05-05', '1', 'R', '00', '')")
        Dim varPasta As String = Pasta()
        Directory.CreateDirectory(Path.Combine(varPasta, "Entrada"))
        Directory.CreateDirectory(Path.Combine(Environment.CurrentDirectory, "C:", "PNXML"))
        Dim varPatchSave As String = BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        Try
            Using r As New Respostas(DialogResult.Yes)
                Dim varTela As f_NFSeLote = Forms.f_NFSeLote
                Abre(varTela)
                varTela.cmdDataIni.Value = New Date(2031, 5, 5)
                varTela.cmdDataIni.Checked = True
                varTela.cmdDataFim.Value = New Date(2031, 5, 5)
                varTela.cmdDataFim.Checked = True
                Evento(varTela, "cmdPesquisa_Click")
                ' One row means only this account is due on that day.
                Assert.Equal(1, varTela.grdLote.Rows.Count)
                varTela.grdLote.Rows(0).Cells("Seleciona").Value = True

                ' Sem pasta para guardar os XMLs o lote não é gerado.
                BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, True, "*", "")
                varTela.txtServico.Text = "SERVICO MENSAL 5"
                Evento(varTela, "cmdNotasLote_Click")
                Assert.Contains("Seu sistema não está configurado para guardar os XMLs. (path)", r.Textos)

                BancoDados.Config_VeltaTia("NFe-PatchSave", varPasta, False, True, "*", "")
                Fiscal_NFe.varVGPastaMigrate = varPasta & "\"
                ' ISSQN 2 means 2% of 150.00, which is the 3.00 expected in ValorIss.
                varTela.txtISSQN.Text = "2"
                Evento(varTela, "cmdNotasLote_Click")
                Dim varConta As DataTable = Consulta("select * from contas_rp where Id_Chave = @p0", "5FJ17C")
                Assert.Equal("RPS-Pendente", varConta.Rows(0)("TipoDocumento"))
                ' NumeroDocumento holds the RPS number, which names the request file
                ' NFSe-<number>.xml in the Entrada folder.
                Dim varRPS As String = varConta.Rows(0)("NumeroDocumento").ToString
                Dim varEnvio As New Xml.XmlDocument
                varEnvio.Load(Path.Combine(varPasta, "Entrada", "NFSe-" & varRPS & ".xml"))
                Assert.Equal("150.00", varEnvio.SelectSingleNode("/Envio/InfRps/Servico/Valores/ValorServicos").InnerText)
                Assert.Equal("3.00", varEnvio.SelectSingleNode("/Envio/InfRps/Servico/Valores/ValorIss").InnerText)
                ' The tomador's CPF, stored as 529.982.247-25, goes into the request as digits
                ' only.
                Assert.Equal("52998224725", varEnvio.SelectSingleNode("/Envio/InfRps/Tomador/IdentificacaoTomador/CpfCnpj/Cpf").InnerText)
                ' A venda do serviço fica registrada com o número do RPS, à espera da NFS-e.
                Dim varVenda As DataTable = Consulta("select * from vendac where Id_Referencia like @p0", "NFs-%5FJ17C")
                Assert.Equal(1, varVenda.Rows.Count)
                Assert.Equal(varRPS, varVenda.Rows(0)("N_RPS"))
                Assert.Equal(150.0, CDbl(varVenda.Rows(0)("TotalVenda")))
                Assert.Equal("RPS-Pendente", varTela.grdLote.Rows(0).Cells("Situacao").Value)

                ' Um RPS pendente não gera outra NFS-e.
                Evento(varTela, "cmdNotasLote_Click")
                Assert.Contains("RPS-Pendente não deve gerar nova NFS-e, atualize o status ou cancele-a primeiramente.", r.Textos)

                ' "Atualizar todas" consulta a situação: a resposta, dada aqui no lugar do conector, recusa e depois
                ' autoriza; a descrição e o número da NFS-e chegam à tela e à conta.
                Directory.CreateDirectory(Path.Combine(varPasta, "Saida"))
                ' The lambda captures the variable, not its value, so the reassignment further
                ' down changes the reply that later ticks write.
                Dim varSituacao As String = "<DocSitCodigo>217</DocSitCodigo><DocSitDescricao>Rejeicao 5</DocSitDescricao>"
                Using varRelogio As New System.Windows.Forms.Timer With {.Interval = 100}
                    AddHandler varRelogio.Tick, Sub()
                                                    For Each varPedido As String In Directory.GetFiles(Path.Combine(varPasta, "Entrada"), "Consulta-*.xml")
                                                        File.Delete(varPedido)
                                                        ' The NFS-e number in the reply is the RPS number
                                                        ' plus 7000, so RPS 12 would come back as NFS-e
                                                        ' 7012.
                                                        File.WriteAllText(Path.Combine(varPasta, "Saida", "Retorno-" & varRPS & ".xml"), "<Documento><DocModelo>NFSe</DocModelo><DocNumero>" & varRPS & "</DocNumero>" & varSituacao & "<NFSe><NFSeNumero>" & (CInt(varRPS) + 7000) & "</NFSeNumero></NFSe></Documento>")
                                                    Next
                                                End Sub
                    varRelogio.Start()
                    Evento(varTela, "cmdAtualizaGeral_Click")
                    Assert.Contains("Retorno NFS-e : 217 Rejeicao 5", r.Textos)
                    varSituacao = "<DocSitCodigo>100</DocSitCodigo><DocSitDescricao>Autorizada</DocSitDescricao>"
                    ' Any reply left from the first pass is removed, so the second update reads
                    ' the authorization and not the old rejection.
                    File.Delete(Path.Combine(varPasta, "Saida", "Retorno-" & varRPS & ".xml"))
                    Evento(varTela, "cmdAtualizaGeral_Click")
                End Using
                varConta = Consulta("select * from contas_rp where Id_Chave = @p0", "5FJ17C")
                Assert.Equal("NFS-e", varConta.Rows(0)("TipoDocumento"))
                ' After authorization, the account's document number is the NFS-e number (RPS +
                ' 7000), no longer the RPS.
                Assert.Equal(CStr(CInt(varRPS) + 7000), varConta.Rows(0)("NumeroDocumento"))
                Assert.Equal("NFS-e", varTela.grdLote.Rows(0).Cells("Situacao").Value)
                ' O cancelamento é só de RPS: uma NFS-e autorizada fica como está.
                Evento(varTela, "cmdCancelar_Click")
                Assert.Contains(r.Textos, Function(x) x.EndsWith("Não cancela NFS-e."))
                Assert.Equal("NFS-e", Consulta("select TipoDocumento from contas_rp where Id_Chave = @p0", "5FJ17C").Rows(0)(0))
                varTela.Close()
            End Using
        Finally
            BancoDados.Config_VeltaTia("NFe-PatchSave", varPatchSave, False, True, "*", "")
            Directory.Delete(varPasta, True)
        End Try
    End Sub

    ' Job 37: "Meu computador" mostra as identificações, o número do terminal e a licença que o código
    ' calcula sem o servidor do fabricante; "Limpar" apaga os registros repetidos deste computador.
    <Fact>
    Public Sub Terminal_mostra_identificacao_numero_e_licenca()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_Terminal = Forms.f_Terminal
            Abre(varTela)
            ' The machine key label must not be empty once the screen is shown.
            Assert.NotEqual("", varTela.LblChave.Text)
            Assert.Equal(varTela.LblASCII.Text, varVG_Terminal)
            Assert.Matches("^[0-9]{3}$", varTela.LblTerminal.Text)
            ' The terminal row is looked up by this computer's WinCrypto and the company's CNPJ.
            ' Its N_Terminal formatted "000", for example 5 as "005", must match the label.
            Dim varTerminal As DataTable = Consulta("select * from terminais where WinCrypto = @p0 and CNPJ = @p1", varTela.LblWindowsCry.Text, varVG_Empresa.CNPJ)
            Assert.Equal(varTela.LblTerminal.Text, Format(CDbl(varTerminal.Rows(0)("N_Terminal")), "000"))
            ' Sem o servidor do fabricante a licença fica como o código a calcula.
            Assert.Contains(varTela.LblTipoLib.Text, {"Completo", "Sem conexão."})

            ' A second row with the same WinCrypto but another CNPJ and terminal 537 is what
            ' "Limpar" must recognise as a repeat.
            Consulta("insert into terminais (CNPJ, N_Terminal, WinCrypto) values ('55.555.555/0001-55', '537', @p0)", varTela.LblWindowsCry.Text)
            Evento(varTela, "cmdLimpar_Click")
            Assert.Equal(0, Consulta("select * from terminais where N_Terminal = '537'").Rows.Count)
            ' After cleaning, exactly one row remains for this computer: the one the screen shows.
            Assert.Equal(1, Consulta("select * from terminais where WinCrypto = @p0", varTela.LblWindowsCry.Text).Rows.Count)
            ' The last message reports a count of at least 1, since the 537 row was there to
            ' delete.
            Assert.Matches("^[1-9][0-9]* registros apagados.$", r.Textos.Last)
            varTela.Hide()
        End Using
    End Sub

    ' Job 38: "Sobre" mostra a edição e a versão; "Atualizações" faz a verificação da abertura, que
    ' termina sem o servidor do fabricante.
    <Fact>
    Public Sub Sobre_e_atualizacoes_sem_o_servidor_do_fabricante()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Dim varMenu As f_MenuVeltaTia = Forms.f_MenuVeltaTia
            Evento(varMenu, "cmdSobre_Click")
            ' The About screen is opened by the menu handler itself, which is why it is checked
            ' through Forms.f_Sobre.
            Assert.True(Forms.f_Sobre.Visible)
            Assert.Equal("Gestor Gold", Forms.f_Sobre.LblVersaoNome.Text)
            Evento(Forms.f_Sobre, "cmdSair_Click")

            Evento(varMenu, "cmdAtualizacao_Click")
            Dim varTela As f_Atualizacoes = Forms.f_Atualizacoes
            ' Before any check, the status shows the same build text as the About screen.
            Assert.Equal("Versão atual : " & Forms.f_Sobre.LblVersaoBuild.Text, varTela.LblStatus.Text)
            Evento(varTela, "cmdAtualizar_Click")
            Assert.Equal("Verificação concluída. Versão atual : 1.2.06.g", varTela.LblStatus.Text)
            ' The button is enabled again after the check, so the user can repeat it.
            Assert.True(varTela.cmdAtualizar.Enabled)
            varTela.Close()
        End Using
    End Sub

    ' Job 41: a configuração do servidor mostra o [Gestor] do Veltatia.ini ao lado do programa.
    <Fact>
    Public Sub Configuracao_do_servidor_le_o_Gestor_do_ini()
        Entra()
        ' A new instance is used instead of the shared Forms one, and it is disposed at the end.
        Dim varTela As New f_ConfigServidor
        varTela.Show()
        Evento(varTela, "cmdConfigProd_Click")
        ' The expected values are read from the ini beside the program, with the same section and
        ' keys, and fall back to the given defaults when a key is absent.
        Assert.Equal(cConfig_Ini.ConfigGet(Path.Combine(AFuncoes.App_Path, "Veltatia.ini"), "Gestor", "IPServidor", "localhost"), varTela.txtIPServidor.Text)
        Assert.Equal(cConfig_Ini.ConfigGet(Path.Combine(AFuncoes.App_Path, "Veltatia.ini"), "Gestor", "BDCliente", "veltatia"), varTela.txtBD.Text)
        ' Loading the production configuration also switches to the third tab, index 2.
        Assert.Equal(2, varTela.tabS.SelectedIndex)
        varTela.Dispose()
    End Sub

    ' Job 39: o envio de dados pede confirmação, e sem ela nada é feito (o envio confirmado está em
    ' ToolsTests).
    <Fact>
    Public Sub Envio_de_dados_pede_confirmacao()
        Entra()
        Dim varTela As f_MenuVeltaTia = Forms.f_MenuVeltaTia
        ' Answering No to every question means the confirmation is refused.
        Using r As New Respostas(DialogResult.No)
            Evento(varTela, "cmdEnviarBD_Click")
            ' Single throws unless exactly one message was shown: the confirmation question, with
            ' nothing after it.
            Assert.StartsWith("Envio de dados para análise", r.Textos.Single)
            ' The button stays enabled, since no send started.
            Assert.True(varTela.cmdEnviarBD.Enabled)
        End Using
    End Sub

    ' Job 42: a ferramenta 2014 abre (pela palavra 2014 na busca) com as unidades dos produtos e as
    ' tributações e grupos fiscais para a conversão.
    <Fact>
    Public Sub Ferramenta_2014_abre_com_unidades_e_grupos_fiscais()
        Entra()
        ' Unit "U5" occurs in this product only, so finding it in the list shows the units are
        ' read from the products.
        Consulta("insert into produtos (CodigoProduto, Descricao, Unidade) select @p0, 'PRODUTO FISCAL 5U', 'U5' from dual where not exists (select 1 from produtos where CodigoProduto = @p0)", "500142")
        Consulta("insert into grupo_fiscal (Codigo, Descricao) select @p0, 'GRUPO FISCAL 5' from dual where not exists (select 1 from grupo_fiscal where Codigo = @p0)", "542")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_2014 = Forms.f_2014
            Abre(varTela)
            Assert.Contains("U5", varTela.cboUnidOrigem.Items.Cast(Of Object).Select(Function(x) x.ToString))
            Evento(varTela, "cmdProdutos_Click")
            Assert.Equal(1, varTela.tab1.SelectedIndex)
            ' Fiscal groups are listed as "code - description".
            Assert.Contains("542 - GRUPO FISCAL 5", varTela.cboGrupoFiscal.Items.Cast(Of Object).Select(Function(x) x.ToString))
            varTela.Close()
        End Using
    End Sub


    ' SPED Fiscal pelo cSPED (botão "Gerar SPED.TXT"): a NF-e de compra de um fornecedor entra no C100
    ' como entrada de terceiros, com o fornecedor no 0150, e o 9999 conta as linhas do arquivo.
    <Fact>
    Public Sub SPED_pelo_cSPED_le_a_NFe_de_compra()
        Entra()
        Dim varPasta As String = Pasta()
        Try
            Dim varXMLs As String = Path.Combine(varPasta, "XMLs")
            Directory.CreateDirectory(varXMLs)
            File.WriteAllText(Path.Combine(varXMLs, "compra-5.xml"), XMLCompra)
            ' Nota de entrada do mesmo fornecedor (tpNF 0) com item de CST 10: o ICMS próprio dela sai da apuração.
            File.WriteAllText(Path.Combine(varXMLs, "entrada-5.xml"), XMLCompra.Replace("0005000351500000359", "0005000361500000364").Replace("<nNF>500035", "<nNF>500036").Replace("<tpNF>1", "<tpNF>0").Replace("ICMS00>", "ICMS10>").Replace("<CST>00", "<CST>10"))
            Dim varSPED As New cSPED
            ' The reference date falls in April 2021, the month of the purchase's dhEmi.
            varSPED.vDataReferencia = New Date(2021, 4, 10)
            varSPED.vEmitente.CNPJ = varVG_Empresa.CNPJ
            varSPED.vEmitente.RazaoSocial = varVG_Empresa.Nome
            varSPED.vEmitente.InscricaoEstadual = varVG_Empresa.InscricaoEstadual
            ' The folder is passed with a trailing separator, and a True result means the XMLs
            ' were read.
            Assert.True(varSPED.Le_XML_Path(varXMLs & Path.DirectorySeparatorChar))
            Dim varArquivo As String = Path.Combine(varPasta, "SPED.TXT")
            varSPED.GeraSPED(varArquivo)
            Dim varLinhas() As String = File.ReadAllLines(varArquivo)
            Assert.Contains("|0150|55000000000191|FORNECEDOR FISCAL 5|1058|55000000000191|||3550308||RUA DO FORNECEDOR|55||CENTRO|", varLinhas)
            ' The C100 shows the supplier's CNPJ as participant, number 500035, the key, both
            ' dates as ddMMyyyy and the total as 50,00.
            Assert.Contains(varLinhas, Function(x) x.StartsWith("|C100|0|1|55000000000191|55|00|1|500035|35210455000000000191550010005000351500000359|05042021|05042021|50,00|"))
            ' A saída do fornecedor (5102) é entrada aqui (1102), e o ICMS destacado vira crédito.
            Assert.Contains(varLinhas, Function(x) x.StartsWith("|C170|1|") And x.Contains("|000|1102|"))
            ' The ICMS credit is 9,00 = 18% of 50,00, from the purchase alone. The CST 10 entry
            ' adds nothing, otherwise it would be 18,00.
            Assert.Contains(varLinhas, Function(x) x.StartsWith("|E110|0,00|0|0|0|9,00|"))
            Assert.Equal("|9999|" & varLinhas.Length & "|", varLinhas(varLinhas.Length - 1))

            ' Inventário em XLSX a partir do CSV do inventário (o formato que a tela grava).
            Dim varCSV As String = Path.Combine(varPasta, "Inventario.CSV")
            ' One CSV line, fields separated by ";", with the product description in the third
            ' field.
            File.WriteAllText(varCSV, "500101;7890000500101;PRODUTO FISCAL 5A;UN;61091000;00;000;18;4;12,5;" & vbCrLf)
            varSPED.Gera_InventarioXLSX(varCSV)
            Dim varPlanilha As New cExcel
            varPlanilha.Open(Path.Combine(varPasta, "Inventario.xlsx"))
            ' The spreadsheet is written beside the CSV under the same base name. Cell (1, 3)
            ' holds the description, the third CSV field.
            Assert.Equal("PRODUTO FISCAL 5A", varPlanilha.CellGetValue(1, 3))
        Finally
            Directory.Delete(varPasta, True)
        End Try
    End Sub

    ' Conferência do e-CAC (CSV anual e CSV de NF-e): duas NF-e do mês com o mesmo número e séries diferentes,
    ' cada uma com o seu valor, são as duas validadas; a de outra série não é apagada como diferença de valor.
    <Fact>
    Public Sub SPED_ecac_valida_NFe_de_mesmo_numero_em_cada_serie()
        Entra()
        Dim varTela As f_SPED2 = Forms.f_SPED2
        varTela.cmdMesAno.Value = New Date(2026, 11, 15)
        varTela.LblDataFinalSistema.Text = "30/11/2026"
        ' The e-CAC file is looked for by month folder (yyyyMM) under the working directory's "C:"
        ' folder.
        Dim varCSV As String = Path.Combine(Environment.CurrentDirectory, "C:", "Ecac", "202611", "002.csv")
        Directory.CreateDirectory(Path.GetDirectoryName(varCSV))
        ' O CSV anual (modelo no 11º campo) e o de NF-e (modelo no 12º), com as mesmas duas notas.
        For Each varLeiaute In {"ValidaEcacCSV_Anual_55;05/11/2026;x;x;x;x;x;x;x;x;x;55;{0};500052;{1};x;x;x;x;x;x;C;", "ValidaEcacCSV_55;05/11/2026;x;x;x;x;x;x;x;x;x;x;55;{0};500052;0;{1};0;0;0;0;0;0;"}
            ' The text before the first ";" names the routine to call. The rest is the line
            ' template, with {0} for the series and {1} for the value.
            Dim varMetodo As String = varLeiaute.Split(";"c)(0), varLinha As String = varLeiaute.Substring(varMetodo.Length + 1)
            ' Below a header line, the two notes are series 1 with 10,00 and series 2 with 20,00.
            File.WriteAllLines(varCSV, {"cabecalho", String.Format(varLinha, "1", "10,00"), String.Format(varLinha, "2", "20,00")})
            varTela.LblArquivoEcac.Text = varCSV
            ' Both sales are recreated for each layout, so the second routine starts from the same
            ' unvalidated rows, Situacao '9'.
            Consulta("delete from vendac where N_NFe = '500052'")
            For Each varSerie In {"1", "2"}
                ' Each sale carries its series in ECF and a total of series × 10, matching the
                ' value of its CSV line.
                Consulta("insert into vendac (Id_Chave, CodigoLoja, N_NFe, ECF, Data, Situacao, SituacaoNF, TotalVenda, ValorICMS) values (@p0, @p1, '500052', @p2, '2026-11-05', '9', '99', @p3, 0)", "5FJ52" & varSerie, varVG_Empresa.CodigoLoja, varSerie, CInt(varSerie) * 10)
            Next
            ' An explicit empty array is passed, so Evento does not supply sender and e; the
            ' routine takes no parameters.
            Evento(varTela, varMetodo, {})
            ' Both rows must end with Situacao "1". Since both values are the same, the order in
            ' which the rows come back does not matter.
            Assert.Equal({"1", "1"}, Consulta("select Situacao from vendac where N_NFe = '500052'").Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString).ToArray)
        Next
        varTela.Close()
    End Sub

End Class
