Imports System.Windows.Forms

' Relatorios e exportacoes: PDF do inventario do SPED sobre o modelo (Veltatia_PDF), planilha do
' inventario a partir do CSV (cExcel) e PDF dos modelos "PDF2-*.html" das telas (Veltatia_PDF_Form).
Public Class ReportsTests

    Private Function Pasta() As String
        Dim varPasta As String = Path.Combine(Path.GetTempPath(), "zv-rel-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(varPasta)
        Return varPasta
    End Function

    Private Function Paginas(ByVal varArquivo As String) As Integer
        Return PdfSharp.Pdf.IO.PdfReader.Open(varArquivo, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).PageCount
    End Function

    ' Modelo de 4 paginas: a 3a leva os primeiros 50 produtos e a 4a e copiada para cada pagina a mais.
    <Theory>
    <InlineData(10, 3)>
    <InlineData(120, 5)>
    Public Sub GeraPDFInventario_ajusta_as_paginas_do_modelo(ByVal varProdutos As Integer, ByVal varEsperadas As Integer)
        Af_Fontes.Fontes_PDF() ' as fontes do PDF, como f_Splash as prepara na partida
        Dim varArquivo As String = Path.Combine(Pasta(), "inventario.pdf")
        Dim varModelo As New PdfSharp.Pdf.PdfDocument
        For varI As Integer = 1 To 4
            varModelo.AddPage()
        Next
        varModelo.Save(varArquivo)
        Dim varSped As New cSPED
        varSped.vEmitente.RazaoSocial = "Loja Exemplo Ltda"
        For varI As Integer = 1 To varProdutos
            varSped.cProdutos.Add(New cSPED.cProduto With {.NCM = "73181500", .Descricao = "Produto " & varI, .Unidade = "UN", .Estoque = 2, .Custo = 3})
        Next

        varSped.GeraPDFInventario(varArquivo)

        Assert.Equal(varEsperadas, Paginas(varArquivo))
    End Sub

    <Fact>
    Public Sub Gera_InventarioXLSX_monta_a_planilha_com_subtotais()
        Dim varCSV As String = Path.Combine(Pasta(), "Inventario.CSV")
        File.WriteAllLines(varCSV, {"000101;7891234567890;Arroz;UN;10063021;00;0;18;3;12;", "000102;;Feijao;KG;07133319;00;0;7;10;8;"})

        Call New cSPED().Gera_InventarioXLSX(varCSV)

        Dim varPlanilha As New cExcel
        varPlanilha.Open(varCSV.Replace(".CSV", "-F.xlsx"))
        Assert.Equal("Código", varPlanilha.CellGetValue(5, 2))
        Assert.Equal("000101", varPlanilha.CellGetValue(6, 2))
        Assert.Equal("36", varPlanilha.CellGetValue(6, 12))
        Assert.Equal("80", varPlanilha.CellGetValue(7, 12))
        Assert.Equal(8, varPlanilha.GetLastRow(2, True, 10))
    End Sub

    <Fact>
    Public Sub GeraPDF_preenche_o_modelo_com_a_tela()
        Dim varModelo As String = Path.Combine(Pasta(), "PDF2-Teste.html")
        Using varTela As New Form
            Dim varGrade As New DataGridView With {.Name = "grdProd", .AllowUserToAddRows = False}
            varGrade.Columns.Add("desc", "Descrição")
            varGrade.Columns.Add("valor", "Valor")
            For varI As Integer = 1 To 10
                varGrade.Rows.Add("Produto " & varI, varI)
            Next
            varTela.Controls.Add(varGrade)
            varTela.Controls.Add(New TextBox With {.Name = "txtCliente", .Text = "Maria"})
            ' Altura 999: a pagina fica do tamanho do conteudo (cupom).
            File.WriteAllText(varModelo, "<html><body><label id='#paginaW'>226</label><label id='#paginaH'>999</label>" &
                "<div id='corpo'><label id='&amp;txtCliente.Text' style='top:5px;left:5px;width:200px'></label>" &
                "<table id='grdProd' style='left:5px'><tr><td>desc</td><td>valor</td></tr><tr><th>Item</th><th>Valor</th></tr></table></div></body></html>")

            Dim varPDF As New Veltatia_PDF_Form
            Assert.True(varPDF.GeraPDF(varTela, varModelo))
        End Using

        Dim varDoc = PdfSharp.Pdf.IO.PdfReader.Open(varModelo.Replace(".html", ".pdf"), PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
        Assert.Equal(1, varDoc.PageCount)
        Assert.Equal(226, varDoc.Pages(0).Width.Point, 0)
        Assert.InRange(varDoc.Pages(0).Height.Point, 150, 300)
    End Sub

    ' Relatórios da aba de contagem (f_ProdutosInventarios.cmdImprimir) pelos modelos PDF2-*.html: a contagem
    ' não tem data de inventário, então o PDF não traz o rótulo "Inventário: 00/00/0000".
    <Fact>
    Public Sub Relatorios_da_contagem_saem_sem_a_data_de_inventario()
        Inicia_Programa()
        Af_Fontes.Fontes_PDF()
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_ProdutosInventarios = ZenteVio.My.MyProject.Forms.f_ProdutosInventarios
            varTela.Show()
            varTela.cmdContagem.PerformClick()
            For Each varRel As String() In {({"Tabela de Preços", "PDF2-Tabela"}), ({"Estoque / Últ. Custo", "PDF2-EstoqueCusto"}), ({"Estoque Custo / Venda", "PDF2-CustoVenda"})}
                Dim varArquivo As String = App_Path() & "/Relatorios/Produtos/" & varRel(1) & ".pdf"
                File.Delete(varArquivo)
                varTela.cboTipoRel.Text = varRel(0)
                varTela.cmdImprimir.PerformClick()
                Dim varTexto As String = Textos_PDF(varArquivo)
                Assert.DoesNotContain("00/00/0000", varTexto)
            Next
            varTela.Close()
        End Using
    End Sub

    ' Listagem de 11 linhas a 10 por página numa grade sem a linha nova: as duas páginas gravadas são as
    ' que Form_to_HTML devolve ao visualizador (f_Relatorio), que só mostra e imprime essas.
    <Fact>
    Public Sub Form_to_HTML_devolve_todas_as_paginas_da_listagem()
        Inicia_Programa()
        Dim varPasta As String = Pasta()
        Dim varModelo As String = Path.Combine(varPasta, "Lista.html")
        File.WriteAllText(varModelo, "<html><body><p id='#tipo'>listagem</p><p id='#grade'>grdItens</p><p id='#linhasporpagina'>10</p>" &
            "<table><#grdItens>" & vbLf & "(desc)" & vbLf & "</#grdItens></table></body></html>", System.Text.Encoding.Default)
        Dim varArquivo As String = Path.Combine(varPasta, "Rel-Lista.html")
        Dim varPaginas As String = ""
        Using varTela As New Form
            Dim varGrade As New DataGridView With {.Name = "grdItens", .AllowUserToAddRows = False}
            varGrade.Columns.Add("desc", "Descrição")
            For varI As Integer = 1 To 11
                varGrade.Rows.Add("Item " & varI)
            Next
            varTela.Controls.Add(varGrade)

            Af_html.Form_to_HTML(varTela, varModelo, varArquivo, varPaginas)
        End Using

        Assert.Equal("2", varPaginas)
        Assert.Contains("Item 11", File.ReadAllText(Af_html.ArquivoPagina(varArquivo, "002"), System.Text.Encoding.Default))
    End Sub

End Class
