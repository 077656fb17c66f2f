Imports System.Windows.Forms

' Leitura dos modelos HTML sem o WebBrowser (Af_HtmlLeitor): PDF dos relatorios pelo modelo
' (Af_PDF.GeraPDF) e preenchimento dos modelos de cupom/DANFE (Af_html).
Public Class HtmlReaderTests

    ''' <summary>
    ''' Shared position and font style for the labels in the generated models; each label puts its
    ''' own top value in front of it.
    ''' </summary>
    Private Const Estilo As String = "left:20px; width:300px; height:15px; font-size:10px; font-weight:normal; text-align:left"

    <Fact>
    Public Sub GeraPDF_imprime_cabecalho_e_linhas_da_grade()
        ' Fontes_PDF runs before every GeraPDF call in these tests.
        Af_Fontes.Fontes_PDF()
        ' A folder named with a fresh Guid keeps this run's model, and the PDF written next to it,
        ' apart from other runs and tests.
        Dim varPasta As String = Path.Combine(Path.GetTempPath(), "zv-leitor-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(varPasta)
        Dim varModelo As String = Path.Combine(varPasta, "Teste.html")
        ' The model is tied to the form by ids. The label id "&amp;txtCliente" decodes to
        ' "&txtCliente" and prints the text of the TextBox with that name. The table id grdProd
        ' picks the DataGridView with that Name. In the table, the first row's cells name the grid
        ' columns (desc, qtd) and set their widths. The second row's th cells are the headers, and
        ' their entities decode to "Descrição".
        File.WriteAllText(varModelo, "<html><head><title>Teste</title></head><body><label id='#paginaH'>842</label>" &
            "<div id='cabecalho'><label id='&amp;txtCliente' style='top:40px; " & Estilo & "'></label></div>" &
            "<div id='corpo'><table id='grdProd' style='top:80px; left:20px; font-size:9px'>" &
            "<tr><td style='width:200px'>desc</td><td style='width:80px'>qtd</td></tr><tr><th>Descri&ccedil;&atilde;o</th><th>Qtde</th></tr></table>" &
            "<div id='if'>&amp;txtVazio.Text=1<label id='text' style='top:999030px; " & Estilo & "'>Escondido</label></div>" &
            "<div id='fim'><label id='text' style='top:999030px; " & Estilo & "'>Mostrado</label></div></div></body></html>",
            System.Text.Encoding.Default)
        Using varTela As New Form
            ' With AllowUserToAddRows off, the grid has no empty new row, so only the two rows
            ' added below are printed.
            Dim varGrade As New DataGridView With {.Name = "grdProd", .AllowUserToAddRows = False}
            varGrade.Columns.Add("desc", "Descrição")
            varGrade.Columns.Add("qtd", "Qtde")
            varGrade.Rows.Add("Parafuso", "2")
            varGrade.Rows.Add("Porca", "10")
            varTela.Controls.Add(varGrade)
            varTela.Controls.Add(New TextBox With {.Name = "txtCliente", .Text = "Maria"})
            ' The "if" block in the model refers to txtVazio.Text, and this TextBox is left empty.
            varTela.Controls.Add(New TextBox With {.Name = "txtVazio"})

            ' GeraPDF writes the PDF beside the model, with the same name and a .PDF extension;
            ' that is the path read below.
            Af_PDF.GeraPDF(varTela, varModelo, False)
        End Using

        Dim varTexto As String = Textos_PDF(Path.Combine(varPasta, "Teste.PDF"))
        ' Checks the bound label, both decoded headers, both grid rows and the "fim" block, which
        ' has no condition; "10" is the second row's quantity.
        For Each varEsperado In {"Maria", "Descrição", "Qtde", "Parafuso", "Porca", "10", "Mostrado"}
            Assert.Contains(varEsperado, varTexto)
        Next
        ' o bloco "if" de um controle vazio nao sai
        Assert.DoesNotContain("Escondido", varTexto)
    End Sub

    <Fact>
    Public Sub HTMLSetValue_grava_o_texto_no_elemento_do_id()
        ' The DOCTYPE in this input is not in the expected output below: the result is written out
        ' starting at <html>.
        Dim varHtml As String = "<!DOCTYPE html><html><body><div><span id='#Total'>0,00</span></div><p id='#Obs'></p></body></html>"

        varHtml = Af_html.HTMLSetValue(varHtml, "#Total", "12,50")
        ' "&" is escaped to &amp; and the CRLF becomes <br>, while the <b> tags stay as markup, as
        ' the expected string shows.
        varHtml = Af_html.HTMLSetValue(varHtml, "#Obs", "A & B" & vbCrLf & "<b>C</b>")

        Assert.Equal("<html><body><div><span id='#Total'>12,50</span></div><p id='#Obs'>A &amp; B<br><b>C</b></p></body></html>", varHtml)
        Assert.Equal("12,50", Af_html.HTML_GetValue(varHtml, "#Total"))
        ' An id with no matching element gives an empty string, not an error.
        Assert.Equal("", Af_html.HTML_GetValue(varHtml, "#Nada"))
    End Sub

    <Fact>
    Public Sub HTML_Tag_Set_Style_acrescenta_o_estilo_ao_elemento()
        Dim varHtml As String = "<html><head><title>Cupom</title></head><body><div id='bloco'><p id='#OutrosValores' style='top:1px'>x</p></div></body></html>"

        ' The new style is appended after the existing "top:1px", joined with ";". The returned
        ' text is the content inside <html> (head and body), without the html tag itself.
        Assert.Equal("<head><title>Cupom</title></head><body><div id='bloco'><p id='#OutrosValores' style='top:1px;display:none;'>x</p></div></body>",
                     Af_html.HTML_Tag_Set_Style(varHtml, "#OutrosValores", "display:none;"))
    End Sub

    ' Corpo que começa por uma TABLE de topo relativo (999015): a grade sai logo no alto da página,
    ' e 40 linhas cabem numa página A4 (a medição prévia do corpo não empurra a tabela para baixo).
    <Fact>
    Public Sub GeraPDF_tabela_relativa_no_inicio_do_corpo_comeca_no_alto()
        Af_Fontes.Fontes_PDF()
        Dim varPasta As String = Path.Combine(Path.GetTempPath(), "zv-leitor-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(varPasta)
        Dim varModelo As String = Path.Combine(varPasta, "Relativa.html")
        ' A body holding only one single-column table, whose top is the relative value.
        File.WriteAllText(varModelo, "<html><body><div id='corpo'><table id='grdProd' style='top:999015px; left:20px; font-size:9px'>" &
            "<tr><td style='width:200px'>desc</td></tr><tr><th>Descri&ccedil;&atilde;o</th></tr></table></div></body></html>",
            System.Text.Encoding.Default)
        Using varTela As New Form
            Dim varGrade As New DataGridView With {.Name = "grdProd", .AllowUserToAddRows = False}
            varGrade.Columns.Add("desc", "Descrição")
            ' Forty rows, the number that must fit on one page.
            For varI As Integer = 1 To 40
                varGrade.Rows.Add("Item " & varI)
            Next
            varTela.Controls.Add(varGrade)

            Af_PDF.GeraPDF(varTela, varModelo, False)
        End Using

        Dim varPDF As String = Path.Combine(varPasta, "Relativa.PDF")
        ' Import mode opens the file only to count its pages; one page means no row spilled onto a
        ' second page.
        Assert.Equal(1, PdfSharp.Pdf.IO.PdfReader.Open(varPDF, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).PageCount)
        Assert.Contains("Item 40", Textos_PDF(varPDF))
    End Sub

    ' Tabelas no corpo (separadas, como nos modelos), só a primeira com a coluna "sel": a segunda grade (sem essa coluna)
    ' lista todas as suas linhas; em duas tabelas agrupadas, a segunda não abre com o total de um
    ' grupo da primeira.
    <Fact>
    Public Sub GeraPDF_segunda_tabela_nao_herda_a_selecao_nem_o_grupo_da_primeira()
        Af_Fontes.Fontes_PDF()
        Dim varPasta As String = Path.Combine(Path.GetTempPath(), "zv-leitor-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(varPasta)
        Dim varModelo As String = Path.Combine(varPasta, "Duas.html")
        ' grdA's first cell has id 'sel' and names the checkbox column "marca". grdB and grdC
        ' share a layout with two extra rows after the headers, the second with its cell at
        ' left:300px. Empty paragraphs separate the tables.
        File.WriteAllText(varModelo, "<html><body><div id='corpo'>" &
            "<table id='grdA' style='top:80px; left:20px; font-size:9px'><tr><td id='sel'>marca</td><td style='width:200px'>desc</td></tr><tr><th>Item</th></tr></table><p></p>" &
            "<table id='grdB' style='top:999030px; left:20px; font-size:9px'><tr><td style='width:200px'>cliente</td><td style='width:80px'>valor</td></tr><tr><th>Cliente</th><th>Valor</th></tr>" &
            "<tr><td>cliente</td></tr><tr><td style='left:300px'>valor</td></tr></table><p></p>" &
            "<table id='grdC' style='top:999030px; left:20px; font-size:9px'><tr><td style='width:200px'>cliente</td><td style='width:80px'>valor</td></tr><tr><th>Cliente</th><th>Valor</th></tr>" &
            "<tr><td>cliente</td></tr><tr><td style='left:300px'>valor</td></tr></table></div></body></html>",
            System.Text.Encoding.Default)
        Using varTela As New Form
            Dim varGradeA As New DataGridView With {.Name = "grdA", .AllowUserToAddRows = False}
            ' A checkbox column, so each cell holds a Boolean; only the row set to True is
            ' expected in the PDF.
            varGradeA.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "marca"})
            varGradeA.Columns.Add("desc", "Item")
            varGradeA.Rows.Add(True, "Marcado")
            varGradeA.Rows.Add(False, "Desmarcado")
            varTela.Controls.Add(varGradeA)
            For Each varNome In {"grdB", "grdC"}
                Dim varGrade As New DataGridView With {.Name = varNome, .AllowUserToAddRows = False}
                varGrade.Columns.Add("cliente", "Cliente")
                varGrade.Columns.Add("valor", "Valor")
                ' Each grid has two rows for one client, 10,00 + 5,00, so each grid's total is
                ' 15,00; the different clients, Ana and Bruno, tell the two tables apart.
                varGrade.Rows.Add(If(varNome = "grdB", "Ana", "Bruno"), "10,00")
                varGrade.Rows.Add(If(varNome = "grdB", "Ana", "Bruno"), "5,00")
                varTela.Controls.Add(varGrade)
            Next

            Af_PDF.GeraPDF(varTela, varModelo, False)
        End Using

        Dim varTexto As String = Textos_PDF(Path.Combine(varPasta, "Duas.PDF"))
        Assert.Contains("Marcado", varTexto)
        Assert.DoesNotContain("Desmarcado", varTexto)
        Assert.Contains("Ana", varTexto)
        Assert.Contains("Bruno", varTexto)
        Assert.DoesNotContain("TOTAL : 0,00", varTexto)
        ' Exactly two totals of 15,00, one per grouped grid, so neither grid loses its total or
        ' prints it twice.
        Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(varTexto, "TOTAL : 15,00").Count)
    End Sub

End Class
