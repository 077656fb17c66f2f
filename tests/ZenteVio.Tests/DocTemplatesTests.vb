Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports PdfSharp.Pdf.Content.Objects

' Modelos que o programa lê ao lado do executável (docs\ e RelatoriosXML\): cada tarefa pela
' rotina do próprio programa, sobre o modelo que vai junto, conferindo o que sai.
Public Class DocTemplatesTests

    Private ReadOnly Property Telas As ZenteVio.My.MyProject.MyForms
        Get
            Return ZenteVio.My.MyProject.Forms
        End Get
    End Property

    Private Sub Prepara()
        ' Brazilian culture makes the comma the decimal separator, so grid values such as "12,50"
        ' parse as numbers and totals print as "37,50", which is the form the asserts look for.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        ' The program's startup runs before any form is touched, and the PDF font setup follows it
        ' so that it is in place before the first PDF is written.
        Inicia_Programa()
        Af_Fontes.Fontes_PDF()
        ' The signed-in user code and name are kept in labels on the main form, so that is where
        ' they are set.
        Telas.f_Principal.lblUsuarioCod.Text = "001"
        Telas.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
        ' O disco C: da máquina, onde as rotinas gravam "c:\Arquivo.PDF": no Mono, a pasta "c:" da pasta atual.
        Directory.CreateDirectory("c:")
    End Sub

    ''' <summary>
    ''' Raises Click by calling the protected OnClick through reflection. PerformClick does nothing
    ''' on a button that cannot be selected, while this call does not depend on the button being
    ''' visible or enabled.
    ''' </summary>
    Private Shared Sub Clica(ByVal varBotao As Button)
        GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varBotao, {EventArgs.Empty})
    End Sub

    ' Dois produtos de dois grupos na grade da contagem, como Procura_Produtos a deixa.
    Private Shared Sub Preenche_Contagem(ByVal varTela As f_ProdutosInventarios)
        ' The default form instance is shared between tests, so rows left by an earlier test are
        ' cleared and the report sees exactly these two products.
        varTela.grdProdCont.Rows.Clear()
        ' Each array follows the column order filled below. The second product has an empty
        ' promotional price, and both barcodes keep their surrounding pipes.
        For Each varItem In {({"600901", "|7890000609011|", "PARAFUSO DOC", "3", "UN", "8,00", "12,50", "601", "FERRAGENS", "11,00"}),
                             ({"600902", "|7890000609028|", "TINTA DOC", "2", "LT", "30,00", "45,00", "602", "TINTAS", ""})}
            ' Rows.Add() returns the new row's index, which is used to fetch the row and fill its
            ' cells by column name.
            Dim varLinha As DataGridViewRow = varTela.grdProdCont.Rows(varTela.grdProdCont.Rows.Add())
            varLinha.Cells("CodigoProduto").Value = varItem(0)
            varLinha.Cells("CodBarras").Value = varItem(1)
            varLinha.Cells("Descricao").Value = varItem(2)
            varLinha.Cells("Quantidade").Value = varItem(3)
            varLinha.Cells("Unidade").Value = varItem(4)
            varLinha.Cells("Custo").Value = varItem(5)
            varLinha.Cells("Venda").Value = varItem(6)
            varLinha.Cells("ICodGrupo").Value = varItem(7)
            varLinha.Cells("IDescGrupo").Value = varItem(8)
            varLinha.Cells("PPromocao").Value = varItem(9)
        Next
    End Sub

    ' Inventário "Estoque / Venda": docs\Estoque_Contagem.xlsx com o preço de venda e o total de cada produto.
    <Fact>
    Public Sub Estoque_por_venda_sai_pela_planilha_modelo()
        Prepara()
        ' The Respostas object is created with DialogResult.OK and disposed at the end of the
        ' block; the printing runs entirely inside it.
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_ProdutosInventarios = Telas.f_ProdutosInventarios
            varTela.Show()
            Preenche_Contagem(varTela)
            ' The combo text picks the report that cmdImprimir produces; "Estoque / Venda" writes
            ' c:\EstoqueContagem.PDF.
            varTela.cboTipoRel.Text = "Estoque / Venda"
            ' The previous PDF is deleted first, so the text read below can only come from this
            ' run.
            If File.Exists("c:\EstoqueContagem.PDF") Then File.Delete("c:\EstoqueContagem.PDF")
            Clica(varTela.cmdImprimir)
            Dim varTexto As String = Textos_PDF("c:\EstoqueContagem.PDF")
            Assert.Contains("P. Venda", varTexto)
            Assert.Contains(BancoDados.varVG_Empresa.NomeFantasia, varTexto)
            Assert.Contains("PARAFUSO DOC", varTexto)
            ' 37,50 is 3 × 12,50 for the first product and 90,00 is 2 × 45,00 for the second, that
            ' is, quantity times sale price.
            Assert.Contains("37,50", varTexto)
            Assert.Contains("90,00", varTexto)
            varTela.Close()
        End Using
    End Sub

    ' Inventário "Produtos em Promoção": docs\Estoque_Promocao.xlsx, um bloco de cabeçalho por grupo.
    <Fact>
    Public Sub Promocao_agrupa_os_produtos_pelo_bloco_do_modelo()
        Prepara()
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_ProdutosInventarios = Telas.f_ProdutosInventarios
            varTela.Show()
            Preenche_Contagem(varTela)
            varTela.cboTipoRel.Text = "Produtos em Promoção"
            ' "Produtos em Promoção" writes a different file, c:\EstoqueTabela.PDF, so that is the
            ' file removed beforehand.
            If File.Exists("c:\EstoqueTabela.PDF") Then File.Delete("c:\EstoqueTabela.PDF")
            Clica(varTela.cmdImprimir)
            Dim varTexto As String = Textos_PDF("c:\EstoqueTabela.PDF")
            ' Each group heading joins the ICodGrupo and IDescGrupo cells with " - ".
            Assert.Contains("601 - FERRAGENS", varTexto)
            Assert.Contains("602 - TINTAS", varTexto)
            ' 11,00 is the first product's promotional price. The second product has an empty
            ' PPromocao but is still listed by name.
            Assert.Contains("11,00", varTexto)
            Assert.Contains("TINTA DOC", varTexto)
            ' o bloco de origem (linhas 9 a 12) fica escondido
            Assert.DoesNotContain("Grupo", varTexto)
            varTela.Close()
        End Using
    End Sub

    ' Etiquetas pelo botão WK: docs\Etiquetas\Modelo.html preenchido em Modelo2.html, código de barras na mesma pasta.
    <Fact>
    Public Sub Etiquetas_html_preenchem_o_modelo_da_pasta_docs()
        Prepara()
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_ProdutosInventarios = Telas.f_ProdutosInventarios
            varTela.Show()
            ' The label grid is cleared so that the run holds only this one product.
            varTela.grdEtiquetas.Rows.Clear()
            Dim varLinha As DataGridViewRow = varTela.grdEtiquetas.Rows(varTela.grdEtiquetas.Rows.Add())
            varLinha.Cells("EtqCodigoProduto").Value = "600903"
            varLinha.Cells("EtqCodigoBarras").Value = "|7890000609035|"
            varLinha.Cells("EtqDescricao").Value = "MARTELO DOC"
            varLinha.Cells("EtqPrecoVenda").Value = "R$ 25,00"
            varLinha.Cells("EtqPromocao").Value = ""
            varLinha.Cells("EtqQuantidade").Value = "1"
            ' App_Path is the folder next to the executable. The label template, the filled copy
            ' and the barcode image all live in its docs\Etiquetas folder.
            Dim varPasta As String = AFuncoes.App_Path() & "\docs\Etiquetas\"
            ' The barcode image is deleted first, so its presence after the click shows that this
            ' run created it.
            If File.Exists(varPasta & "CBarras1.png") Then File.Delete(varPasta & "CBarras1.png")
            Clica(varTela.cmdPintWK)
            Assert.True(File.Exists(varPasta & "CBarras1.png"))
            Dim varHtml As String = File.ReadAllText(varPasta & "Modelo2.html")
            Assert.Contains("MARTELO DOC", varHtml)
            ' The cell holds the barcode with pipes, but the filled HTML is expected to hold the
            ' bare digits.
            Assert.Contains("7890000609035", varHtml)
            ' The f_Relatorio default instance is closed as well, so it does not stay open into
            ' later tests.
            Telas.f_Relatorio.Close()
            varTela.Close()
        End Using
    End Sub

    ' Etiqueta "Gondola-A": docs\Gondola-A.docx pelo Word, com os marcadores e a figura CB1 do código de barras.
    <Fact>
    Public Sub Etiqueta_de_gondola_abre_e_preenche_o_documento_modelo()
        Prepara()
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_ProdutosInventarios = Telas.f_ProdutosInventarios
            varTela.Show()
            varTela.grdEtiquetas.Rows.Clear()
            Dim varLinha As DataGridViewRow = varTela.grdEtiquetas.Rows(varTela.grdEtiquetas.Rows.Add())
            varLinha.Cells("EtqCodigoProduto").Value = "600904"
            varLinha.Cells("EtqCodigoBarras").Value = "|7890000609042|"
            varLinha.Cells("EtqDescricao").Value = "SERROTE DOC"
            varLinha.Cells("EtqPrecoVenda").Value = "R$ 40,00"
            varLinha.Cells("EtqQuantidade").Value = "1"
            ' "Gondola-A" selects the Gondola-A.docx template. On this path the barcode is written
            ' as CBarras.jpg at the root of App_Path, not in docs\Etiquetas.
            varTela.cboEtiqueta.Text = "Gondola-A"
            If File.Exists(AFuncoes.App_Path() & "\CBarras.jpg") Then File.Delete(AFuncoes.App_Path() & "\CBarras.jpg")
            Clica(varTela.cmdImprimirEtq)
            Assert.True(File.Exists(AFuncoes.App_Path() & "\CBarras.jpg"))
            ' Besides the barcode file, the only outcome checked is that no message was collected
            ' during the run.
            Assert.Empty(r.Textos)
            varTela.Close()
        End Using
    End Sub

    ' Consulta de vendas por produto: docs\VendaProdutos.xlsx aberta e preenchida com a grade (vai para a impressora).
    <Fact>
    Public Sub Vendas_por_produto_abrem_a_planilha_modelo()
        Prepara()
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_Vendas_ConsE = Telas.f_Vendas_ConsE
            varTela.Show()
            ' The screen is printed with whatever its grid loaded on opening; only the absence of
            ' messages is checked.
            Clica(varTela.cmdImprimir)
            Assert.Empty(r.Textos)
            varTela.Close()
        End Using
    End Sub

    ' Recibo de serviços (venda "Talão Manual"): RelatoriosXML\ReciboServicoA4.xml em PDF, com a grade da venda.
    <Fact>
    Public Sub Recibo_de_servicos_A4_leva_o_cliente_os_itens_e_o_total()
        Prepara()
        ' The shipped template is used. Imprime_PDF2PRN writes the PDF beside it with the
        ' extension changed to .pdf, and that file is read after the Using block.
        Dim varModelo As String = AFuncoes.App_Path() & "\RelatoriosXML\ReciboServicoA4.xml"
        Dim varPDF As String = Path.ChangeExtension(varModelo, ".pdf")
        ' A fresh f_Vendas_Add is used rather than the My.Forms instance, and the Using block
        ' disposes it, so this sale does not carry over to other tests.
        Using r As New Respostas(DialogResult.OK), varTela As New f_Vendas_Add
            varTela.grdProd.Rows.Clear()
            Dim varLinha As DataGridViewRow = varTela.grdProd.Rows(varTela.grdProd.Rows.Add())
            varLinha.Cells("CodigoProduto").Value = "600905"
            varLinha.Cells("Descricao").Value = "MONTAGEM DE MOVEIS"
            varLinha.Cells("Quantidade").Value = "2"
            ' Unit price and total go in as plain "75" and "150"; the asserts expect them printed
            ' with two decimals, as 75,00 and 150,00.
            varLinha.Cells("ValorUnitario").Value = "75"
            varLinha.Cells("Total").Value = "150"
            varTela.lblCliente.Text = "CLIENTE DO RECIBO"
            varTela.lblTotalFinal.Text = "150,00"
            ' The sale form is passed as the data source; the client, item and total asserted
            ' below come from its grdProd grid and its labels.
            Impressao.Imprime_PDF2PRN(varModelo, 1, varTela, "")
            ' O PDF é aberto pelo SumatraPDF do sistema; sem ele, só o aviso (o PDF já foi gravado).
            Assert.Equal({"Faltando sistema auxiliar SumatraPDF."}, r.Textos)
        End Using
        ' The PDF is read only after the form has been disposed; the file stays on disk.
        Dim varTexto As String = Textos_PDF(varPDF)
        Assert.Contains(BancoDados.varVG_Empresa.NomeFantasia, varTexto)
        Assert.Contains("CLIENTE DO RECIBO", varTexto)
        Assert.Contains("MONTAGEM DE MOVEIS", varTexto)
        Assert.Contains("75,00", varTexto)
        Assert.Contains("150,00", varTexto)
    End Sub

    ' Um modelo de relatório A4 (RelatoriosXML) escrito pelo teste, impresso em PDF pela tela de venda com
    ' os itens dados na grade grdProd; devolve o caminho do PDF.
    Private Function Imprime_Modelo(ByVal varCabecalho As String, ByVal varCorpo As String, ParamArray varItens() As String) As String
        ' A GUID in the file name keeps concurrent runs of the suite from writing to the same
        ' temporary model.
        Dim varModelo As String = Path.Combine(Path.GetTempPath, "zv-modelo-" & Guid.NewGuid.ToString("N") & ".xml")
        ' The model is minimal: A4 paper, Producao mode, a maximum Y of 1050, then the caller's
        ' header/footer elements and body wrapped in their sections.
        File.WriteAllText(varModelo, "<Relatorio><RelatorioConfig><NomeRelatorio>Teste</NomeRelatorio><ModoPapel>A4</ModoPapel><AlturaYMaxima>1050</AlturaYMaxima><Modo>Producao</Modo></RelatorioConfig>" &
                          "<Cabeçalho_Rodape>" & varCabecalho & "</Cabeçalho_Rodape><CORPO>" & varCorpo & "</CORPO></Relatorio>")
        Using r As New Respostas(DialogResult.OK), varTela As New f_Vendas_Add
            varTela.grdProd.Rows.Clear()
            For Each varItem As String In varItens
                ' Only the Descricao cell of each item row is filled; none of the test models read
                ' any other column.
                varTela.grdProd.Rows(varTela.grdProd.Rows.Add()).Cells("Descricao").Value = varItem
            Next
            Impressao.Imprime_PDF2PRN(varModelo, 1, varTela, "")
        End Using
        ' The model is deleted right after printing. The PDF is kept for the caller, which reads
        ' it and then deletes it.
        File.Delete(varModelo)
        ' The returned path is derived the same way the printer names its output: the model's path
        ' with the extension changed to .pdf.
        Return Path.ChangeExtension(varModelo, ".pdf")
    End Function

    ' Uma LINHA dentro da grade (DataTableXML) sai uma vez por item, não mais uma depois dos itens.
    <Fact>
    Public Sub Modelo_com_linha_na_grade_traca_uma_linha_por_item()
        Prepara()
        ' The LINHA sits inside DataTableXML, so it repeats with each grid row. The two items must
        ' produce exactly two lines.
        Dim varPDF As String = Imprime_Modelo("<TEXTO><PosY>40</PosY><PosX>40</PosX><Alinhamento>Esquerda</Alinhamento><Conteudo>ITENS</Conteudo></TEXTO>",
            "<DataTableXML><OrigemDados>GRID</OrigemDados><NomeOrigem>grdProd</NomeOrigem>" &
            "<Coluna><PosY>A+20</PosY><PosX>40</PosX><Width>300</Width><Height>16</Height><Alinhamento>Esquerda</Alinhamento><ConteudoOrigem>Descricao</ConteudoOrigem></Coluna>" &
            "<LINHA><PosXI>40</PosXI><PosYI>A+16</PosYI><PosXF>340</PosXF><PosYF>A</PosYF></LINHA></DataTableXML>", "CADEIRA", "MESA")
        Dim varPagina As PdfSharp.Pdf.PdfPage = PdfSharp.Pdf.IO.PdfReader.Open(varPDF, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).Pages(0)
        ' Counts the PDF "l" (lineto) operators on the first page. Each straight line drawn adds
        ' one, so a count of 2 means one line per item and no extra line after the loop.
        Assert.Equal(2, PdfSharp.Pdf.Content.ContentReader.ReadContent(varPagina).OfType(Of PdfSharp.Pdf.Content.Objects.COperator).Count(Function(x) x.OpCode.Name = "l"))
        File.Delete(varPDF)
    End Sub

    ' Um QUADRADOGRID no título da grade vai de (PosXI, PosYI) ao canto oposto (PosXF, PosYF): 300 x 16,
    ' em pontos 217,5 x 11,6.
    <Fact>
    Public Sub Modelo_com_quadrado_no_titulo_da_grade_vai_ate_o_canto_oposto()
        Prepara()
        ' The rectangle sits in TituloGrid, and the grid has neither columns nor items, so the
        ' page should hold a single rectangle.
        Dim varPDF As String = Imprime_Modelo("<TEXTO><PosY>40</PosY><PosX>40</PosX><Conteudo>ITENS</Conteudo></TEXTO>", "<TituloGrid><QUADRADOGRID><PosXI>40</PosXI><PosYI>100</PosYI><PosXF>340</PosXF><PosYF>A+16</PosYF></QUADRADOGRID></TituloGrid>" &
            "<DataTableXML><OrigemDados>GRID</OrigemDados><NomeOrigem>grdProd</NomeOrigem></DataTableXML>")
        Dim varPagina As PdfSharp.Pdf.PdfPage = PdfSharp.Pdf.IO.PdfReader.Open(varPDF, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).Pages(0)
        ' Single throws if the page has no "re" operator or more than one.
        Dim varRe As COperator = PdfSharp.Pdf.Content.ContentReader.ReadContent(varPagina).OfType(Of COperator).Single(Function(x) x.OpCode.Name = "re")
        ' A PDF "re" takes x, y, width and height, so skipping two leaves the size. Abs removes
        ' the sign of a downward height, and each operand may be real or integer. The expected
        ' values work out as 300 × 0,725 = 217,5 and 16 × 0,725 = 11,6.
        Assert.Equal({217.5, 11.6}, varRe.Operands.Skip(2).Select(Function(x) Math.Round(Math.Abs(If(TypeOf x Is CReal, CType(x, CReal).Value, CType(x, CInteger).Value)), 1)))
        File.Delete(varPDF)
    End Sub

    ' Um TEXTO sem Alinhamento sai à esquerda na sua própria caixa.
    <Fact>
    Public Sub Modelo_com_texto_sem_alinhamento_escreve_o_texto()
        Prepara()
        ' Width and Height are given but there is no Alinhamento element, and the body is empty.
        Dim varPDF As String = Imprime_Modelo("<TEXTO><PosY>40</PosY><PosX>40</PosX><Width>300</Width><Height>16</Height><Conteudo>SEM ALINHAMENTO</Conteudo></TEXTO>", "")
        ' Textos_Tj returns the page's text-show pieces in order; the two words come out as
        ' separate pieces.
        Assert.Equal({"SEM", "ALINHAMENTO"}, Textos_Tj(varPDF))
        File.Delete(varPDF)
    End Sub

    ' "#TotalPaginas" traz o número de páginas do relatório.
    <Fact>
    Public Sub Modelo_com_total_de_paginas_traz_o_numero_de_paginas()
        Prepara()
        ' The header places three boxes on one row: the current page, the word "de" and the page
        ' total. The expected text shows them on each page.
        Dim varPDF As String = Imprime_Modelo("<TEXTO><PosY>40</PosY><PosX>40</PosX><Width>20</Width><Alinhamento>Esquerda</Alinhamento><Conteudo>#PaginaAtual</Conteudo></TEXTO>" &
            "<TEXTO><PosY>40</PosY><PosX>60</PosX><Width>20</Width><Alinhamento>Esquerda</Alinhamento><Conteudo>de</Conteudo></TEXTO>" &
            "<TEXTO><PosY>40</PosY><PosX>80</PosX><Width>20</Width><Alinhamento>Esquerda</Alinhamento><Conteudo>#TotalPaginas</Conteudo></TEXTO>",
            "<TEXTO><PosY>1150</PosY><PosX>40</PosX><Alinhamento>Esquerda</Alinhamento><Conteudo>FIM</Conteudo></TEXTO>")
        ' The body text at PosY 1150 lies past AlturaYMaxima 1050, so the report runs to a second
        ' page. Both headers then read their page number against a total of 2.
        Assert.Equal("1 de 2 FIM 2 de 2 ", Textos_PDF(varPDF))
        File.Delete(varPDF)
    End Sub

    ' NF-e impressa pelo XML autorizado (sem o PDF do conector): docs\NFe.xlsx preenchida e exportada.
    ' As outras despesas (vOutro) vão para a sua casa no quadro do imposto.
    <Fact>
    Public Sub NFe_pelo_XML_preenche_a_planilha_do_DANFE()
        Prepara()
        ' The file name is fixed, but the XML is rewritten in full on every run.
        Dim varXML As String = Path.Combine(Path.GetTempPath, "zv-nfe-doc.xml")
        File.WriteAllText(varXML,
"<?xml version=""1.0"" encoding=""UTF-8""?>
<nfeProc xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""4.00""><NFe><infNFe Id=""NFe35261211222333000181550010000012341000012345"" versao=""4.00"">
<ide><cUF>35</cUF><cNF>00001234</cNF><natOp>VENDA DE MERCADORIA</natOp><mod>55</mod><serie>1</serie><nNF>1234</nNF><dhEmi>2026-12-01T10:00:00-03:00</dhEmi><tpNF>1</tpNF><idDest>1</idDest><cMunFG>3550308</cMunFG><tpImp>1</tpImp><tpEmis>1</tpEmis><cDV>5</cDV><tpAmb>2</tpAmb><finNFe>1</finNFe><indFinal>1</indFinal><indPres>1</indPres><procEmi>0</procEmi><verProc>1</verProc></ide>
<emit><CNPJ>11222333000181</CNPJ><xNome>EMPRESA EMITENTE LTDA</xNome><enderEmit><xLgr>RUA UM</xLgr><nro>10</nro><xBairro>CENTRO</xBairro><cMun>3550308</cMun><xMun>SAO PAULO</xMun><UF>SP</UF></enderEmit><IE>111111111111</IE><CRT>1</CRT></emit>
<dest><CPF>12345678909</CPF><xNome>CONSUMIDOR DESTINO</xNome><enderDest><xLgr>RUA DOIS</xLgr><nro>20</nro><xBairro>CENTRO</xBairro><cMun>3550308</cMun><xMun>CAMPINAS</xMun><UF>SP</UF></enderDest><indIEDest>9</indIEDest></dest>
<det nItem=""1""><prod><cProd>600906</cProd><cEAN>SEM GTIN</cEAN><xProd>CADEIRA DOC</xProd><NCM>94017900</NCM><CFOP>5102</CFOP><uCom>UN</uCom><qCom>2.0000</qCom><vUnCom>60.00</vUnCom><vProd>120.00</vProd><cEANTrib>SEM GTIN</cEANTrib><uTrib>UN</uTrib><qTrib>2.0000</qTrib><vUnTrib>60.00</vUnTrib><indTot>1</indTot></prod>
<imposto><ICMS><ICMSSN102><orig>0</orig><CSOSN>102</CSOSN></ICMSSN102></ICMS></imposto></det>
<total><ICMSTot><vBC>0.00</vBC><vICMS>0.00</vICMS><vBCST>0.00</vBCST><vST>0.00</vST><vProd>120.00</vProd><vFrete>0.00</vFrete><vSeg>0.00</vSeg><vDesc>0.00</vDesc><vIPI>0.00</vIPI><vOutro>12.25</vOutro><vNF>132.25</vNF></ICMSTot></total>
<infAdic><infCpl>DOCUMENTO DE TESTE</infCpl></infAdic>
</infNFe></NFe></nfeProc>")
        ' The old output is removed first, so the DANFE text read below comes from this run.
        If File.Exists("c:\DocEmitidos.PDF") Then File.Delete("c:\DocEmitidos.PDF")
        Fiscal_NFe.Imprime_XML_NFe(varXML, True)
        Dim varTexto As String = Textos_PDF("c:\DocEmitidos.PDF")
        ' The access key is checked in groups of four digits (its first five groups), and the note
        ' number is padded to nine digits. Decimals switch to the comma: vProd 120.00 prints as
        ' 120,00 and vOutro 12.25 as 12,25.
        For Each varEsperado In {"CHAVE DE ACESSO", "3526 1211 2223 3300 0181", "000001234", "EMPRESA EMITENTE LTDA", "CONSUMIDOR DESTINO", "CADEIRA DOC", "0102", "120,00", "12,25", "DOCUMENTO DE TESTE"}
            Assert.Contains(varEsperado, varTexto)
        Next
    End Sub

End Class
