Imports System.Globalization
Imports System.Threading
Imports System.Windows.Forms

' Modelos de src/Relatorios pelas rotinas e telas que os leem: cupom NFC-e (Imprime_NFCe_HTML),
' comprovante de caixa e duplicata (Form_to_HTML), recibo, totais por cliente e carnê (Af_PDF.GeraPDF) e
' orçamento de cupom (Veltatia_PDF_Form).
Public Class TemplatesTests

    ''' <summary>
    ''' Joins the relative path onto the Relatorios folder beside AFuncoes.App_Path, using
    ''' backslashes, so Modelo("Fiscal\Rel-NFCe.html") gives
    ''' "&lt;app&gt;\Relatorios\Fiscal\Rel-NFCe.html". The NFC-e test also reads its result back
    ''' from a path built here.
    ''' </summary>
    Private Function Modelo(ByVal varRelativo As String) As String
        Return AFuncoes.App_Path() & "\Relatorios\" & varRelativo
    End Function

    ''' <summary>
    ''' Each call creates a new folder under the temp path, named "zv-modelos-" plus a GUID in "N"
    ''' format (32 hex digits, no hyphens). Tests therefore never share output files, and File.Copy
    ''' into the returned path finds no existing target. Nothing here deletes the folders.
    ''' </summary>
    Private Function Saida(ByVal varNome As String) As String
        Dim varPasta As String = Path.Combine(Path.GetTempPath(), "zv-modelos-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(varPasta)
        Return Path.Combine(varPasta, varNome)
    End Function

    ' Af_PDF.GeraPDF grava o PDF no caminho do modelo em minúsculas, com "PDF" no lugar de "html".
    Private Function PDFdoModelo(ByVal varModelo As String) As String
        ' ToLower runs first, so an "HTML" in any case matches the case-sensitive Replace. For
        ' example, "C:\Tmp\zv\PDF-Recibo.html" becomes "c:\tmp\zv\pdf-recibo.PDF", the file the
        ' PDF tests read.
        Return varModelo.ToLower.Replace("html", "PDF")
    End Function

    ''' <summary>
    ''' The culture is set before the program starts, so Brazilian formats such as "50,00" and
    ''' "10/01/2027" apply on this thread. The asserts compare against text in those formats.
    ''' </summary>
    Private Sub Inicia()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        Af_Fontes.Fontes_PDF()
    End Sub

    ''' <summary>
    ''' The XML holds one item (2 × 25.00 = 50.00), a zero discount and one payment of type 01 for
    ''' 50.00. From it the test expects several things in the result. The number 123 should appear
    ''' padded as "000123". The payment should read "Dinheiro" with the value "50,00". The
    ''' (#produtos) placeholder should be replaced, and #OutrosValores should be hidden.
    ''' </summary>
    <Fact>
    Public Sub NFCe_html_traz_itens_e_pagamentos_do_XML_e_esconde_o_desconto_zerado()
        Inicia()
        Dim varXML As String = Saida("NFCe.xml")
        File.WriteAllText(varXML, "<nfeProc xmlns='http://www.portalfiscal.inf.br/nfe'><NFe><infNFe Id='NFe43261211222333000181650010000001231123456780' versao='4.00'>" &
            "<ide><cUF>43</cUF><cNF>12345678</cNF><natOp>Venda</natOp><indPag>0</indPag><mod>65</mod><serie>1</serie><nNF>123</nNF><dhEmi>2026-12-14T10:20:30-03:00</dhEmi></ide>" &
            "<det nItem='1'><prod><cProd>000101</cProd><xProd>Arroz 5kg</xProd><NCM>10063021</NCM><CFOP>5102</CFOP><uCom>UN</uCom><qCom>2.0000</qCom><vUnCom>25.00</vUnCom><vProd>50.00</vProd></prod></det>" &
            "<total><ICMSTot><vProd>50.00</vProd><vDesc>0.00</vDesc><vNF>50.00</vNF></ICMSTot></total>" &
            "<pag><tPag>01</tPag><vPag>50.00</vPag></pag></infNFe></NFe></nfeProc>")
        ' Puts known values on the default f_Pagamentos instance before printing: zero change and
        ' an empty available amount. The print then does not depend on what other tests left on
        ' that form.
        Global.ZenteVio.My.MyProject.Forms.f_Pagamentos.lblTroco.Text = "0,00"
        Global.ZenteVio.My.MyProject.Forms.f_Pagamentos.lblDisponivel.Text = ""

        Fiscal_NFe.Imprime_NFCe_HTML(varXML, False)

        ' The cupom is read back from Rel-NFCe.html under Relatorios, the path Modelo names,
        ' rather than from a temp file.
        Dim varHtml As String = File.ReadAllText(Modelo("Fiscal\Rel-NFCe.html"), System.Text.Encoding.Default)
        Assert.Equal("000123", Af_html.HTML_GetValue(varHtml, "#NFCe"))
        Assert.Contains("<td align='left' colspan=3>Arroz 5kg</td>", varHtml)
        Assert.Contains("<tr><td align='left'>Dinheiro</td><td align='right'>50,00</td></tr>", varHtml)
        Assert.DoesNotContain("(#produtos)", varHtml)
        ' The pattern needs #OutrosValores, then a single or double quote (doubled inside the VB
        ' string), then any characters except ">" before display:none. That is, display:none must
        ' sit inside the same tag.
        Assert.Matches("#OutrosValores['""][^>]*display:none", varHtml)
        ' o cupom sem desconto guarda o cabeçalho do modelo (título e estilos da bobina)
        Assert.Contains("<title>NFC-e</title>", varHtml)
        Assert.Contains("width: 72mm", varHtml)
    End Sub

    ''' <summary>
    ''' The template ids #txtValor, #txtMotivo and #LblTipoES match control names on f_Caixa_FD_Cad.
    ''' The test expects each id to receive its control's Text. #Empresa.NomeFantasia is compared
    ''' with the global varVG_Empresa, not with the form.
    ''' </summary>
    <Fact>
    Public Sub Comprovante_de_retirada_leva_os_dados_da_tela()
        Inicia()
        Dim varArquivo As String = Saida("Rel-ComprovanteRetirada.html")
        ' The form is disposed when the Using block ends. Only the written file is checked
        ' afterwards.
        Using varTela As New f_Caixa_FD_Cad
            varTela.LblTipoES.Text = "Retirada de caixa - Transferência"
            varTela.txtValor.Text = "150,00"
            varTela.txtMotivo.Text = "Pagamento de frete"

            Af_html.Form_to_HTML(varTela, Modelo("Caixa\ComprovanteRetirada.html"), varArquivo, "", "")
        End Using

        Dim varHtml As String = File.ReadAllText(varArquivo, System.Text.Encoding.Default)
        Assert.Equal("150,00", Af_html.HTML_GetValue(varHtml, "#txtValor"))
        Assert.Equal("Pagamento de frete", Af_html.HTML_GetValue(varHtml, "#txtMotivo"))
        Assert.Equal("Retirada de caixa - Transferência", Af_html.HTML_GetValue(varHtml, "#LblTipoES"))
        Assert.Equal(varVG_Empresa.NomeFantasia, Af_html.HTML_GetValue(varHtml, "#Empresa.NomeFantasia"))
    End Sub

    ' Duplicata em modo listagem: as parcelas de grdVencimentos vão para a página -P001.
    <Fact>
    Public Sub Duplicata_lista_as_parcelas_na_primeira_pagina()
        Inicia()
        Dim varArquivo As String = Saida("RelDuplicata.html")
        Using varTela As New f_ContasR_Add
            varTela.lblCliente.Text = "Maria da Silva"
            ' The six values fill the grid columns in order. The fifth is the due date and the
            ' sixth the amount, which the asserts look for.
            varTela.grdVencimentos.Rows.Add({"", "1", "", "", "10/01/2027", "100,00"})
            varTela.grdVencimentos.Rows.Add({"", "2", "", "", "10/02/2027", "120,00"})

            Af_html.Form_to_HTML(varTela, Modelo("ContasReceber\Duplicata.html"), varArquivo, "", "")
        End Using

        ' The page file name swaps ".html" for "-P001.html", so RelDuplicata.html is read as
        ' RelDuplicata-P001.html.
        Dim varPagina As String = File.ReadAllText(varArquivo.Replace(".html", "-P001.html"), System.Text.Encoding.Default)
        For Each varEsperado In {"10/01/2027", "100,00", "10/02/2027", "120,00"}
            Assert.Contains(varEsperado, varPagina)
        Next
        Assert.Equal("Maria da Silva", Af_html.HTML_GetValue(varPagina, "#lblCliente"))
    End Sub

    ' O recibo traz só as parcelas marcadas em Baixar (coluna "sel" do modelo).
    <Fact>
    Public Sub Recibo_traz_so_as_parcelas_marcadas()
        Inicia()
        ' The template is copied into the temp folder. GeraPDF then writes its PDF beside the
        ' copy, where PDFdoModelo finds it, and the Relatorios folder is left untouched.
        Dim varArquivo As String = Saida("PDF-Recibo.html")
        File.Copy(Modelo("ContasReceber\PDF-Recibo.html"), varArquivo)
        Using varTela As New f_ContasR_Add
            varTela.lblTotalPagar.Text = "R$ 100,00"
            For Each varParcela In {"DOC-01", "DOC-02"}
                ' Rows.Add() with no arguments returns the new row index. Cells are then set by
                ' column name, so column order does not matter.
                Dim varLinha As Integer = varTela.grdAbertas.Rows.Add()
                varTela.grdAbertas.Rows(varLinha).Cells("Fornecedor").Value = If(varParcela = "DOC-01", "Maria da Silva", "Outro Cliente")
                varTela.grdAbertas.Rows(varLinha).Cells("DocumentoAB").Value = varParcela
                varTela.grdAbertas.Rows(varLinha).Cells("ValorParcela").Value = "100,00"
                ' Only DOC-01 is checked. The unchecked DOC-02 belongs to "Outro Cliente", so
                ' neither of its texts may reach the receipt.
                varTela.grdAbertas.Rows(varLinha).Cells("Baixar").Value = (varParcela = "DOC-01")
            Next
            ' o pagador é o cliente da linha marcada (a corrente)
            varTela.grdAbertas.CurrentCell = varTela.grdAbertas.Rows(0).Cells("DocumentoAB")

            Af_PDF.GeraPDF(varTela, varArquivo, False)
        End Using

        Dim varTexto As String = Textos_PDF(PDFdoModelo(varArquivo))
        Assert.Contains("Maria da Silva", varTexto)
        Assert.Contains("DOC-01", varTexto)
        Assert.DoesNotContain("DOC-02", varTexto)
    End Sub

    ' Contas por cliente: subtotal a cada cliente e total geral (linhas 3 e 4 da TABLE do modelo). As
    ' parcelas sem cliente (participante vazio) formam o seu grupo e entram no total geral.
    <Fact>
    Public Sub Contas_por_cliente_somam_cada_cliente()
        Inicia()
        Dim varArquivo As String = Saida("PDF-TotCli.html")
        File.Copy(Modelo("ContasReceber\PDF-TotCli.html"), varArquivo)
        Using varTela As New f_ContasP_ConsE
            ' The rows come grouped in order. The empty participant gives 3,00 + 2,00 = 5,00, Ana
            ' gives 10,00 + 5,50 = 15,50 and Bruno gives 7,00. The general total is 5,00 + 15,50 +
            ' 7,00 = 27,50.
            For Each varConta In {({"", "3,00"}), ({"", "2,00"}), ({"Ana", "10,00"}), ({"Ana", "5,50"}), ({"Bruno", "7,00"})}
                Dim varLinha As Integer = varTela.grdPagas.Rows.Add()
                varTela.grdPagas.Rows(varLinha).Cells("Participante").Value = varConta(0)
                varTela.grdPagas.Rows(varLinha).Cells("ValorParcela").Value = varConta(1)
            Next

            Af_PDF.GeraPDF(varTela, varArquivo, False)
        End Using

        Dim varTexto As String = Textos_PDF(PDFdoModelo(varArquivo))
        Assert.Contains("TOTAL : 5,00", varTexto)
        Assert.Contains("TOTAL : 15,50", varTexto)
        Assert.Contains("TOTAL : 7,00", varTexto)
        Assert.Contains("TOTAL GERAL : 27,50", varTexto)
    End Sub

    ' O carnê depois dos totais por cliente: a coluna que agrupava aquele relatório não passa para este.
    <Fact>
    Public Sub Carne_depois_dos_totais_por_cliente_lista_as_parcelas()
        ' Running the totals test first, including its own Inicia and asserts, sets up the
        ' preceding report in the same process. That is why this test does not call Inicia.
        Contas_por_cliente_somam_cada_cliente()
        Dim varArquivo As String = Saida("PDF-Carne.html")
        File.Copy(Modelo("ContasReceber\PDF-Carne.html"), varArquivo)
        Using varTela As New f_ContasR_Add
            varTela.lblCliente.Text = "Maria da Silva"
            ' "1/2" goes in the installment column and DOC-77 in the document column. Both values,
            ' with the date and amount, must appear in the carnê text.
            varTela.grdVencimentos.Rows.Add({"", "1/2", "DOC-77", "", "10/01/2027", "100,00"})

            Af_PDF.GeraPDF(varTela, varArquivo, False)
        End Using

        Dim varTexto As String = Textos_PDF(PDFdoModelo(varArquivo))
        For Each varEsperado In {"Maria da Silva", "DOC-77", "10/01/2027", "100,00"}
            Assert.Contains(varEsperado, varTexto)
        Next
    End Sub

    <Fact>
    Public Sub Orcamento_de_cupom_traz_os_itens_e_o_total()
        Inicia()
        Dim varArquivo As String = Saida("PDF2-Orcamento48.html")
        File.Copy(Modelo("Orcamento\PDF2-Orcamento48.html"), varArquivo)
        Using varTela As New f_Orcamento_Add
            varTela.txtNome.Text = "Maria da Silva"
            varTela.lblTotalFinal.Text = "50,00"
            Dim varLinha As Integer = varTela.grdProd.Rows.Add()
            varTela.grdProd.Rows(varLinha).Cells("Descricao").Value = "Arroz 5kg"
            varTela.grdProd.Rows(varLinha).Cells("Total").Value = "50,00"

            ' This generator returns a Boolean, asserted True. Its PDF name comes from
            ' Path.ChangeExtension (PDF2-Orcamento48.pdf), not from PDFdoModelo.
            Assert.True(New Veltatia_PDF_Form().GeraPDF(varTela, varArquivo))
        End Using

        Dim varTexto As String = Textos_PDF(Path.ChangeExtension(varArquivo, ".pdf"))
        For Each varEsperado In {"Maria da Silva", "Arroz 5kg", "50,00", "TOTAL R$"}
            Assert.Contains(varEsperado, varTexto)
        Next
    End Sub

    ' Etiqueta "PDF - Argox" cuja descrição tem uma palavra mais larga que a coluna (word-wrap) e mais
    ' palavras depois: o PDF sai (a medida da altura não fica presa na palavra).
    <Fact>
    Public Sub Etiqueta_com_palavra_mais_larga_que_a_coluna_gera_o_PDF()
        Inicia()
        Dim varArquivo As String = Saida("PDF-Argox.html")
        File.Copy(Modelo("Produtos\Etiquetas\PDF-Argox.html"), varArquivo)
        Using varTela As New f_ProdutosInventarios
            ' The grid is built by hand and named grdEtiquetasPDF. AllowUserToAddRows is False, so
            ' the grid holds only the one data row, with no empty new-row line.
            Dim grdPDF As New DataGridView With {.Name = "grdEtiquetasPDF", .AllowUserToAddRows = False}
            For Each varColuna In {"EtqDescricao", "EtqCodigoProduto", "EtqPrecoVenda"}
                grdPDF.Columns.Add(varColuna, varColuna)
            Next
            ' The first word has no spaces up to "CAIXA", so the wrap cannot break it at a space.
            ' More words follow it.
            grdPDF.Rows.Add("PARAFUSO-SEXTAVADO-INOX-M8X50-ZINCADO CAIXA 100", "600101", "20,00")
            varTela.Controls.Add(grdPDF)
            ' GeraPDF runs on a pool thread, and Wait returns False after 30000 ms. If the height
            ' measurement never ends, the test fails instead of hanging the run.
            Assert.True(Threading.Tasks.Task.Run(Sub() Af_PDF.GeraPDF(varTela, varArquivo, False)).Wait(30000))
        End Using
        Assert.Contains("600101", Textos_PDF(PDFdoModelo(varArquivo)))
    End Sub

    ' Uma TABLE sem font-size nem line-height, depois do recibo (font-size 7): as linhas têm 15 de
    ' altura na medida (#Paginas) e no PDF, e 60 linhas dão duas páginas.
    <Fact>
    Public Sub Tabela_sem_tamanho_de_fonte_conta_as_paginas_com_linhas_de_15()
        ' The receipt test runs first, so its run precedes this report in the same process. Inicia
        ' is not repeated.
        Recibo_traz_so_as_parcelas_marcadas()
        Dim varArquivo As String = Saida("PDF-Itens.html")
        ' The hand-written template has a #Paginas label in the header and a grdItens table in the
        ' body at top 50px. The table's first row sets a 200px column and its second holds the
        ' "Item" header, with no font-size or line-height anywhere.
        File.WriteAllText(varArquivo, "<html><body><div id=""cabecalho""><label id=""#Paginas"" style=""top:20px;left:20px;width:100px;height:10px;font-size:8px;text-align:left""></label></div>" &
            "<div id=""corpo""><table id=""grdItens"" style=""top:50px;left:20px""><tr><td style=""width:200px"">desc</td></tr><tr><th>Item</th></tr></table></div></body></html>", System.Text.Encoding.Default)
        Using varTela As New Form
            Dim varGrade As New DataGridView With {.Name = "grdItens", .AllowUserToAddRows = False}
            varGrade.Columns.Add("desc", "Item")
            ' At 15 per row, the 60 rows need 900 of height. The test expects that to need two
            ' pages.
            For i As Integer = 1 To 60
                varGrade.Rows.Add("PARAFUSO")
            Next
            varTela.Controls.Add(varGrade)
            Af_PDF.GeraPDF(varTela, varArquivo, False)
        End Using

        ' PdfSharp opens the PDF in Import mode only to read PageCount, which must be 2.
        Assert.Equal(2, PdfSharp.Pdf.IO.PdfReader.Open(PDFdoModelo(varArquivo), PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).PageCount)
        ' The extracted text must begin with "02 ", the page count written two digits wide.
        Assert.StartsWith("02 ", Textos_PDF(PDFdoModelo(varArquivo)))
    End Sub

    ' Um LABEL do cabeçalho que nomeia o controle com a propriedade depois do ponto (&lblID.Text)
    ' traz o texto do controle.
    <Fact>
    Public Sub Cabecalho_com_controle_e_propriedade_traz_o_texto_do_controle()
        Inicia()
        Dim varArquivo As String = Saida("PDF-Carne.html")
        ' Inserts, right after the opening cabecalho div of the carnê template, a label whose id
        ' names the control and property (&lblID.Text). The rest of the template is kept.
        File.WriteAllText(varArquivo, File.ReadAllText(Modelo("ContasReceber\PDF-Carne.html")).Replace("<div id=""cabecalho"">",
            "<div id=""cabecalho""><label id=""&lblID.Text"" style=""top:40px;left:5px;width:216px;height:10px;font-size:7px;text-align:left""></label>"))
        Using varTela As New f_ContasR_Add
            ' The PDF text must contain this value, which exists only on lblID.
            varTela.lblID.Text = "CR-000321"
            varTela.grdVencimentos.Rows.Add({"", "1/1", "DOC-78", "", "10/01/2027", "100,00"})

            Af_PDF.GeraPDF(varTela, varArquivo, False)
        End Using

        Assert.Contains("CR-000321", Textos_PDF(PDFdoModelo(varArquivo)))
    End Sub

    ' Grade dentro de um painel, fora do modo listagem: o bloco da grade no modelo, com a marca em
    ' outras maiúsculas que o nome do controle, recebe todas as linhas e o resto do modelo fica.
    <Fact>
    Public Sub Grade_em_painel_leva_todas_as_linhas_ao_bloco_do_modelo()
        Inicia()
        Dim varModelo As String = Saida("Itens.html")
        ' The block marker is written <#GRDITENS> while the grid is grdItens. Inside it,
        ' "(desc)(qtd)" names the columns for each row, set between LF line breaks.
        File.WriteAllText(varModelo, "<html><head><title>Itens</title></head><body><table><#GRDITENS>" & vbLf & "(desc)(qtd)" & vbLf & "</#GRDITENS></table><p>Fim</p></body></html>", System.Text.Encoding.Default)
        Dim varArquivo As String = Saida("Rel-Itens.html")
        Using varTela As New Form
            Dim varPainel As New Panel
            Dim varGrade As New DataGridView With {.Name = "grdItens", .AllowUserToAddRows = False}
            varGrade.Columns.Add("desc", "Descrição")
            varGrade.Columns.Add("qtd", "Qtde")
            varGrade.Rows.Add("Parafuso", "2")
            varGrade.Rows.Add("Porca", "10")
            varGrade.Rows.Add("Arruela", "5")
            ' The grid is inside a panel, not directly on the form. The test expects it to be
            ' found there all the same.
            varPainel.Controls.Add(varGrade)
            varTela.Controls.Add(varPainel)

            Af_html.Form_to_HTML(varTela, varModelo, varArquivo, "", "")
        End Using

        Dim varHtml As String = File.ReadAllText(varArquivo, System.Text.Encoding.Default)
        ' Each row is expected as "<tr><td>…</td><td>…</td></tr>" followed by CR LF, with the
        ' markers and LF breaks gone, and the table close and "<p>Fim</p>" kept.
        Assert.Contains("<table><tr><td>Parafuso</td><td>2</td></tr>" & vbNewLine & "<tr><td>Porca</td><td>10</td></tr>" & vbNewLine &
                        "<tr><td>Arruela</td><td>5</td></tr>" & vbNewLine & "</table><p>Fim</p>", varHtml)
    End Sub

    ' Listagem de várias páginas com o total no topo do corpo: as páginas antes da última escondem o
    ' total e guardam o cabeçalho (título e estilos) do modelo.
    <Fact>
    Public Sub Listagem_esconde_o_total_e_guarda_o_cabecalho_nas_primeiras_paginas()
        Inicia()
        Dim varModelo As String = Saida("Lista.html")
        ' #tipo listagem, #grade grdItens and #linhasporpagina 1 mark the template. With one line
        ' per page, the two rows give two page files. The totalrelatorio paragraph sits after the
        ' table.
        File.WriteAllText(varModelo, "<html><head><title>Lista</title><style>td { border: 1px solid; }</style></head><body>" &
            "<p id='#tipo'>listagem</p><p id='#grade'>grdItens</p><p id='#linhasporpagina'>1</p>" &
            "<table><#grdItens>" & vbLf & "(desc)" & vbLf & "</#grdItens></table><p id='totalrelatorio'>Total: 2 itens</p></body></html>", System.Text.Encoding.Default)
        Dim varArquivo As String = Saida("Rel-Lista.html")
        Using varTela As New Form
            Dim varGrade As New DataGridView With {.Name = "grdItens", .AllowUserToAddRows = False}
            varGrade.Columns.Add("desc", "Descrição")
            varGrade.Rows.Add("Parafuso")
            varGrade.Rows.Add("Porca")
            varTela.Controls.Add(varGrade)

            Af_html.Form_to_HTML(varTela, varModelo, varArquivo, "", "")
        End Using

        ' ArquivoPagina builds the file name for a given page number ("001", "002").
        Dim varPagina1 As String = File.ReadAllText(Af_html.ArquivoPagina(varArquivo, "001"), System.Text.Encoding.Default)
        Dim varPagina2 As String = File.ReadAllText(Af_html.ArquivoPagina(varArquivo, "002"), System.Text.Encoding.Default)
        Assert.Contains("Parafuso", varPagina1)
        Assert.Contains("<title>Lista</title><style>td { border: 1px solid; }</style>", varPagina1)
        ' Page 1 must hide the total inside its own tag and keep the full head with its style.
        ' Page 2 is the last page, so it shows the total and has no display:none at all.
        Assert.Matches("id='totalrelatorio'[^>]*display:none", varPagina1)
        Assert.Contains("Porca", varPagina2)
        Assert.Contains("<title>Lista</title>", varPagina2)
        Assert.DoesNotContain("display:none", varPagina2)
    End Sub

End Class
