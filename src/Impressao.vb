' Turns an XML report template into pages sent to the printer, saved to a PDF file, or both.
' Imprime_PDF2PRN walks the template's CORPO and resolves relative coordinates against a shared
' Y/X cursor. It writes each page's elements, with absolute positions, through an XmlTextWriter
' into the file at xmlPathDestino. When the cursor passes a height limit, the page is closed and
' ImprimePagina renders it at once, via ImpressaoDireta on a PrintDocument and/or
' ImpressaoPdfSharp, which appends a page to the PDF. Header, sub-header and grid-title sections
' are redrawn on new pages, and grid rows come from a DataGridView on the form or a SQL query.
Imports System.Drawing.Printing
Imports System.Text
Imports System.Xml
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

''' <summary>
''' State between the layout walk and the renderers passes only through the xmlPathDestino file and
''' varTipoModo. The cursor, page counter and writer are locals of Imprime_PDF2PRN handed ByRef to
''' every helper, so each helper leaves the cursor where the next element starts.
''' </summary>
Module Impressao
    ''' <summary>
    ''' Holds only the page being built. CriaNovoXML overwrites it at each new page, and both
    ''' renderers load it from disk, so a page must be closed by FinalizaPaginaXML or by the end of
    ''' Imprime_PDF2PRN before ImprimePagina reads it.
    ''' </summary>
    Dim xmlPathDestino As String = App_Path() & "\RelatoriosXML\xmlDestino.xml"
    ''' <summary>
    ''' Set from the template's Modo element and read by both renderers; when it is "Testes", every
    ''' text box also gets its outline drawn. Being module-level, it keeps its value between calls,
    ''' so a template without Modo inherits the value left by the previous report.
    ''' </summary>
    Dim varTipoModo As String = ""

    ''' <summary>
    ''' Builds and outputs one report. varPaginasContadas returns the number of pages laid out,
    ''' which is how the counting call hands the total back to this method. form is the window whose
    ''' controls feed "$name" contents and GRID data sources.
    ''' </summary>
    Public Sub Imprime_PDF2PRN(varArquivoOrigem As String, varFormaImpressao As Short, ByRef form As Form, Optional ByVal varArquivoPDF As String = "", Optional ByRef varPaginasContadas As Integer = 0)
        'Rotina irá imprimir/gerar o relatório a partir de um XML preconfigurado

        If System.IO.File.Exists(Path_Local(varArquivoOrigem)) = False Then
            ' A missing template stops here with a message, before any PDF is deleted or any page
            ' file is written.
            MsgBox("O arquivo :  " & varArquivoOrigem & " não está na pasta. Relatório não foi impresso!")
            Exit Sub
        End If

        If varArquivoPDF = "" Then
            ' Same path with the extension changed, e.g. "C:\Rel\Ponto.XML" becomes "C:\Rel\Ponto.pdf"
            ' (the folders keep their case: on Mono the file system tells case apart).
            varArquivoPDF = System.IO.Path.ChangeExtension(varArquivoOrigem, ".pdf")
        End If

        ' Modes: 0 prints only, 1 saves a PDF only, and 2 prints and saves a PDF; -1 (the page
        ' count for #TotalPaginas) renders nothing.
        If varFormaImpressao = 1 Or varFormaImpressao = 2 Then
            ' ImpressaoPdfSharp opens an existing PDF and appends one page per call, so an old
            ' file at this path must be removed first. Otherwise the new pages would follow the
            ' pages of a previous run.
            If System.IO.File.Exists(Path_Local(varArquivoPDF)) Then
                System.IO.File.Delete(Path_Local(varArquivoPDF))
            End If
        End If


        Dim varModoPapel As String = ""
        Dim varTituloRelatorioXML As String = ""
        Dim varOrigemDados As String = ""
        Dim varDataTableXMLNomeOrigem As String = ""
        ' Page-break limit for body elements, set below from ModoPapel. Grid rows test
        ' varMaxAltura instead, so the two parts of a page can break at different heights.
        Dim varMaxPosY As Short = 0
        ' Page-break limit for grid rows, which the AlturaYMaxima element can replace. The XML
        ' text is converted to Short on assignment, so it must be a whole number within Short
        ' range.
        Dim varMaxAltura As Short = 1050
        ' -1 marks that no page is open. Each part of the walk tests for it and, on seeing it,
        ' opens a page with CriaNovoXML before writing anything. Setting it back to -1 after
        ' FinalizaPaginaXML is what starts the next page.
        Dim varGlobalPosY As Short = -1
        Dim varGlobalPosX As Short = 0
        ' Incremented by CriaNovoXML on every new page, so after the walk it equals the number of
        ' pages produced. Y2 elements and the page tokens read it while the pages are built.
        Dim varPaginaAtual As Integer = 0
        ' Stays 0 unless the counting call below runs, so "#TotalPaginas" only has a real value in
        ' templates that use it in a Conteudo.
        Dim varTotalPaginas As Integer = 0


        ' Loaded once. Every section lookup below (RelatorioConfig, Cabeçalho_Rodape,
        ' SubCabecalho, TituloGrid) searches this same tree from its root.
        Dim xDocumentOrigem As XDocument = XDocument.Load(varArquivoOrigem)
        Dim rootXmlOrigem As XElement = xDocumentOrigem.Root

        ' "#TotalPaginas" needs the page count before the first page is drawn, so the report is
        ' first laid out once in mode -1, which renders nothing, only to count its pages.
        If varFormaImpressao <> -1 And rootXmlOrigem.Descendants("Conteudo").Any(Function(x) x.Value = "#TotalPaginas") Then
            ' The -1 guard keeps the counting call from recursing again. Positions come only from
            ' tag values and row counts, never from the size of the drawn text. The count
            ' therefore matches this pass as long as the data source returns the same rows. During
            ' the counting call itself, #TotalPaginas resolves to 0.
            Imprime_PDF2PRN(varArquivoOrigem, -1, form, varArquivoPDF, varTotalPaginas)
        End If

        Dim xmlDestino As XmlTextWriter


        ' Walks every element of the template in document order. Only RelatorioConfig and CORPO
        ' start work here, so RelatorioConfig must come before CORPO, or CORPO is laid out with
        ' varModoPapel still empty.
        For Each NodeFilho As XElement In rootXmlOrigem.Descendants

            'pega informações generica do Relatorio
            If NodeFilho.Name.ToString = "RelatorioConfig" Then
                ' Searches the whole document rather than only RelatorioConfig's own children, so
                ' these four settings are found wherever they sit. If one appears twice, the later
                ' one wins.
                For Each NodeFilhoDtSql As XElement In rootXmlOrigem.Descendants
                    If NodeFilhoDtSql.Name.ToString = "NomeRelatorio" Then varTituloRelatorioXML = NodeFilhoDtSql.Value.ToString
                    If NodeFilhoDtSql.Name.ToString = "AlturaYMaxima" Then varMaxAltura = NodeFilhoDtSql.Value.ToString
                    If NodeFilhoDtSql.Name.ToString = "ModoPapel" Then varModoPapel = NodeFilhoDtSql.Value.ToString
                    If NodeFilhoDtSql.Name.ToString = "Modo" Then varTipoModo = NodeFilhoDtSql.Value.ToString
                Next
            End If

            ' Only A4 and BOBINA are recognised; each gives the body its own fixed break limit.
            ' These checks run on every element but only matter once ModoPapel has been read.
            If varModoPapel = "A4" Then
                varMaxPosY = 1100
            End If
            If varModoPapel = "BOBINA" Then
                varMaxPosY = 1137
            End If

            If NodeFilho.Name.ToString = "CORPO" Then
                'Inicia a primeira pagina
                If varGlobalPosY = -1 Then
                    CriaNovoXML(xmlDestino, varPaginaAtual)
                    varGlobalPosX = 0

                    If varModoPapel = "BOBINA" Then
                        varGlobalPosY = 0
                        ImprimeCabecalhoRodape(xmlDestino, rootXmlOrigem, form, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)
                        ImprimeSubCabecalho(xmlDestino, rootXmlOrigem, form, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)
                    End If

                    If varModoPapel = "A4" Then
                        ImprimeCabecalhoRodape(xmlDestino, rootXmlOrigem, form, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)
                        ImprimeSubCabecalho(xmlDestino, rootXmlOrigem, form, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)
                    End If

                    varGlobalPosX = 0

                End If

                ' NodeFilho.Descendants also yields the child tags of each element (PosX, Conteudo
                ' and so on). They match no case below, but they still pass the page-break test.
                For Each NodeFilhoDtSql As XElement In NodeFilho.Descendants

                    ' The elements inside DataTableXML belong to the grid, which draws them once
                    ' per row below, so they are not drawn again here after the rows.
                    If NodeFilhoDtSql.Ancestors("DataTableXML").Any() Then Continue For

                    ' The test uses the cursor left by the previous element, so the element that
                    ' crossed the limit stays on the closing page. FinalizaPaginaXML renders that
                    ' page immediately. Example in A4: after a TEXTO placed at PosY 1110, the next
                    ' element tested, even one of that TEXTO's own child tags, closes the page and
                    ' starts page 2.
                    If varGlobalPosY > varMaxPosY Then
                        FinalizaPaginaXML(xmlDestino, varFormaImpressao, varArquivoPDF)
                        varGlobalPosY = -1
                    End If

                    'cria nova pagina
                    If varGlobalPosY = -1 Then
                        CriaNovoXML(xmlDestino, varPaginaAtual)
                        varGlobalPosX = 0

                        'Imprime Cabeçalho fixo apenas na passagem på cada pagina nova
                        If varModoPapel = "BOBINA" Then varGlobalPosY = 0

                        ' Body continuation pages in A4 get only the header/footer. The sub-header
                        ' appears on the first page and on pages opened inside a grid.
                        If varModoPapel = "A4" Then
                            ImprimeCabecalhoRodape(xmlDestino, rootXmlOrigem, form, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)
                        End If

                        ' X is reset after the header, so the body starts from the left edge
                        ' whatever offsets the header applied.
                        varGlobalPosX = 0

                    End If


                    'Pega as informações da tabela
                    If NodeFilhoDtSql.Name.ToString = "TEXTO" Then
                        Escreve_TextoTAG(form, xmlDestino, NodeFilhoDtSql, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)

                    End If

                    'Pega as informações da tabela
                    If NodeFilhoDtSql.Name.ToString = "IMAGEM" Then
                        Escreve_ImagemTAG(xmlDestino, NodeFilhoDtSql, varGlobalPosY, varGlobalPosX)
                    End If

                    If NodeFilhoDtSql.Name.ToString = "LINHA" Then
                        Escreve_LinhaTAG(xmlDestino, NodeFilhoDtSql, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)
                    End If


                    If NodeFilhoDtSql.Name.ToString = "ESPACAMENTO" Then
                        Calcula_Espacamento(NodeFilhoDtSql, varGlobalPosY, varGlobalPosX)
                    End If

                    'Pega as informações do grid
                    If NodeFilhoDtSql.Name.ToString = "DataTableXML" Then

                        ' The column titles are drawn once before the first row. In A4, pages
                        ' opened inside the row loop draw them again under the sub-header.
                        ImprimeCabecalhoGrid(xmlDestino, rootXmlOrigem, form, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)

                        ' Reads the data-source settings from anywhere inside DataTableXML.
                        ' NomeOrigem is only taken once OrigemDados has been seen, so OrigemDados
                        ' must come first in document order. Both values live at method level, so
                        ' a later DataTableXML without them reuses the earlier grid's source.
                        For Each itemNode As XElement In NodeFilhoDtSql.Descendants
                            If itemNode.Name.ToString = "OrigemDados" Then
                                varOrigemDados = itemNode.Value.ToString
                            End If

                            If varOrigemDados = "SQL" Then

                                If itemNode.Name.ToString = "NomeOrigem" Then
                                    ' For SQL, NomeOrigem names a query file and is appended to
                                    ' App_Path() as is. The value must therefore begin with the
                                    ' path separator, e.g. "\Relatorios\vendas.sql".
                                    varDataTableXMLNomeOrigem = App_Path() & itemNode.Value.ToString
                                End If
                            End If


                            If varOrigemDados = "GRID" Then

                                If itemNode.Name.ToString = "NomeOrigem" Then
                                    ' For GRID, NomeOrigem is the name of a DataGridView on form,
                                    ' which PegaDataTable_GRIDorSQL finds with Procura_Control.
                                    varDataTableXMLNomeOrigem = itemNode.Value.ToString
                                End If
                            End If


                        Next

                        ' Any other OrigemDados, or an empty NomeOrigem, gives an empty table. The
                        ' loop below then draws no rows, while the column titles already drawn
                        ' stay.
                        Dim varNewDataTable As DataTable = PegaDataTable_GRIDorSQL(form, varOrigemDados, varDataTableXMLNomeOrigem)

                        ' Every element of DataTableXML is replayed once per data row, with the
                        ' cursor carried from row to row. The row step therefore comes from
                        ' relative positions in the template. Example: Colunas with PosY "A"
                        ' followed by an ESPACAMENTO with PosY "A+15", starting at Y 300, place
                        ' the rows at 300, 315, 330 and so on.
                        For i As Long = 0 To varNewDataTable.Rows.Count - 1


                            For Each NodeFilhoDt As XElement In NodeFilhoDtSql.Descendants

                                ' Grid rows break against varMaxAltura, and the test runs before
                                ' each element of each row. A row whose elements cross the limit
                                ' partway is continued on the next page.
                                If varGlobalPosY > varMaxAltura Then
                                    FinalizaPaginaXML(xmlDestino, varFormaImpressao, varArquivoPDF)
                                    varGlobalPosY = -1
                                End If

                                'cria nova pagina
                                If varGlobalPosY = -1 Then
                                    CriaNovoXML(xmlDestino, varPaginaAtual)
                                    varGlobalPosX = 0

                                    'Imprime Cabeçalho fixo apenas na passagem på cada pagina nova
                                    If varModoPapel = "BOBINA" Then varGlobalPosY = 0

                                    ' In A4, a page opened inside the grid starts with the
                                    ' sub-header and the repeated column titles, not the
                                    ' header/footer. In BOBINA it starts at Y 0 with nothing
                                    ' repeated.
                                    If varModoPapel = "A4" Then
                                        ImprimeSubCabecalho(xmlDestino, rootXmlOrigem, form, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)
                                        ImprimeCabecalhoGrid(xmlDestino, rootXmlOrigem, form, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)
                                    End If

                                    varGlobalPosX = 0

                                End If


                                ' LINHAGRID is drawn by ImprimeCabecalhoGrid with the titles;
                                ' skipping it here keeps it out of the per-row output.
                                If NodeFilhoDt.Name.ToString = "LINHAGRID" Then
                                    Continue For
                                End If

                                ' Coluna is the per-row text: Escreve_TextoTAG reads its
                                ' ConteudoOrigem as a column name in row i of varNewDataTable.
                                If NodeFilhoDt.Name.ToString = "Coluna" Then
                                    Escreve_TextoTAG(form, xmlDestino, NodeFilhoDt, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas, i, varNewDataTable)
                                End If

                                'Pega as informações da tabela
                                If NodeFilhoDt.Name.ToString = "IMAGEM" Then
                                    Escreve_ImagemTAG(xmlDestino, NodeFilhoDt, varGlobalPosY, varGlobalPosX)
                                End If

                                If NodeFilhoDt.Name.ToString = "LINHA" Then
                                    Escreve_LinhaTAG(xmlDestino, NodeFilhoDt, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)
                                End If


                                If NodeFilhoDt.Name.ToString = "ESPACAMENTO" Then
                                    Calcula_Espacamento(NodeFilhoDt, varGlobalPosY, varGlobalPosX)
                                End If

                            Next

                        Next
                    End If
                Next
            End If
        Next

        ' The counting call returns this through its ByRef parameter, and the caller stores it as
        ' varTotalPaginas.
        varPaginasContadas = varPaginaAtual

        ' Closes and renders the last page, which the walk leaves open. If the template had no
        ' CORPO, xmlDestino was never created: the first call throws, and only the message
        ' appears. In the counting call (-1), ImprimePagina renders nothing.
        Try

            xmlDestino.WriteEndElement()
            xmlDestino.WriteEndDocument()
            xmlDestino.Flush()
            xmlDestino.Close()

            ImprimePagina(varFormaImpressao, varArquivoPDF)
        Catch ex As Exception
            MsgBox("Excessão na função de imprimir")
        End Try

        ' Only mode 1 opens the PDF afterwards; mode 2 saves it without opening it.
        If varFormaImpressao = 1 Then
            ' Pelo visualizador do sistema (SumatraPDF), com o aviso quando falta.
            PDF_Open(varArquivoPDF)
        End If

    End Sub

    ''' <summary>
    ''' Starts a page document with root Relatorio at xmlPathDestino, overwriting the previous
    ''' page's file, and adds 1 to the page counter. varPaginaAtual is a ByRef String, so a caller's
    ''' Integer is converted both ways: 2 arrives as "2", becomes 3, and returns as 3. The previous
    ''' writer has to be closed already, since the new one writes to the same file.
    ''' </summary>
    Private Sub CriaNovoXML(ByRef xmlDestino As XmlTextWriter, ByRef varPaginaAtual As String)
        xmlDestino = New XmlTextWriter(xmlPathDestino, Encoding.UTF8)
        xmlDestino.Formatting = Formatting.Indented
        xmlDestino.WriteStartDocument()
        xmlDestino.WriteStartElement("Relatorio")
        varPaginaAtual = Convert.ToInt64(varPaginaAtual) + 1

    End Sub

    ''' <summary>
    ''' Ends Relatorio and the document, then flushes and closes the writer so the file is complete
    ''' on disk before ImprimePagina loads it. This order matters because both renderers read the
    ''' file, not the writer.
    ''' </summary>
    Private Sub FinalizaPaginaXML(ByRef xmlDestino As XmlTextWriter, varFormaImpressao As Short, varArquivoPDF As String)
        xmlDestino.WriteEndElement()
        xmlDestino.WriteEndDocument()
        xmlDestino.Flush()
        xmlDestino.Close()
        ImprimePagina(varFormaImpressao, varArquivoPDF)
    End Sub

    ''' <summary>
    ''' Replays the Cabeçalho_Rodape section (the name, with its cedilla, must match exactly)
    ''' through the same element writers as the body. It moves the shared cursor, so the body
    ''' continues from wherever the last header element left Y. Because it reruns on each new page,
    ''' its texts see the current page number for #PaginaAtual and Y2.
    ''' </summary>
    Private Sub ImprimeCabecalhoRodape(ByRef xmlDestino As XmlTextWriter, rootXmlOrigem As XElement, ByRef form As Form,
                                       ByRef varGlobalPosY As Short, ByRef varGlobalPosX As Short, ByRef varPaginaAtual As String, ByRef varTotalPaginas As String)

        'Faz varredura no arquivo xml de origem e encontra o titulo do relatório, que irá ficar fixo em todas as paginas
        For Each NodeFilho As XElement In rootXmlOrigem.Descendants
            If NodeFilho.Name.ToString = "Cabeçalho_Rodape" Then

                For Each NodeFilhoDtSql As XElement In NodeFilho.Descendants

                    'Pega as informações da tabela
                    If NodeFilhoDtSql.Name.ToString = "TEXTO" Then
                        Escreve_TextoTAG(form, xmlDestino, NodeFilhoDtSql, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)

                    End If

                    'Pega as informações da tabela
                    If NodeFilhoDtSql.Name.ToString = "IMAGEM" Then
                        Escreve_ImagemTAG(xmlDestino, NodeFilhoDtSql, varGlobalPosY, varGlobalPosX)
                    End If

                    If NodeFilhoDtSql.Name.ToString = "LINHA" Then
                        Escreve_LinhaTAG(xmlDestino, NodeFilhoDtSql, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)
                    End If

                    If NodeFilhoDtSql.Name.ToString = "ESPACAMENTO" Then
                        Calcula_Espacamento(NodeFilhoDtSql, varGlobalPosY, varGlobalPosX)
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Draws TituloGrid: TituloColuna as text, LINHAGRID as a line, QUADRADOGRID as a rectangle and
    ''' ESPACAMENTOTITULOGRID as a cursor move. If TituloGrid sits inside DataTableXML, the row loop
    ''' leaves these alone: the first, third and fourth names match none of its cases, and LINHAGRID
    ''' is skipped there explicitly.
    ''' </summary>
    Private Sub ImprimeCabecalhoGrid(ByRef xmlDestino As XmlTextWriter, rootXmlOrigem As XElement, ByRef form As Form,
                                        ByRef varGlobalPosY As Short, ByRef varGlobalPosX As Short, ByRef varPaginaAtual As String, ByRef varTotalPaginas As String)
        For Each NodeFilho As XElement In rootXmlOrigem.Descendants
            If NodeFilho.Name.ToString = "TituloGrid" Then
                For Each NodeFilhoDtSql As XElement In NodeFilho.Descendants
                    If NodeFilhoDtSql.Name.ToString = "TituloColuna" Then
                        Escreve_TextoTAG(form, xmlDestino, NodeFilhoDtSql, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)
                    End If

                    If NodeFilhoDtSql.Name.ToString = "LINHAGRID" Then
                        Escreve_LinhaTAG(xmlDestino, NodeFilhoDtSql, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)
                    End If

                    If NodeFilhoDtSql.Name.ToString = "QUADRADOGRID" Then
                        Escreve_QuadradoTAG(xmlDestino, NodeFilhoDtSql, varGlobalPosY, varGlobalPosX)
                    End If

                    If NodeFilhoDtSql.Name.ToString = "ESPACAMENTOTITULOGRID" Then
                        Calcula_Espacamento(NodeFilhoDtSql, varGlobalPosY, varGlobalPosX)
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Draws the SubCabecalho section's TEXTO, LINHA and ESPACAMENTO elements; an IMAGEM placed
    ''' here is not drawn. Its texts and lines can use Y2 to take a different Y on pages after the
    ''' first.
    ''' </summary>
    Private Sub ImprimeSubCabecalho(ByRef xmlDestino As XmlTextWriter, rootXmlOrigem As XElement, ByRef form As Form,
                                   ByRef varGlobalPosY As Short, ByRef varGlobalPosX As Short, ByRef varPaginaAtual As String, ByRef varTotalPaginas As String)

        'Faz varredura no arquivo xml de origem e encontra o titulo do relatório, que irá ficar fixo em todas as paginas
        For Each NodeFilho As XElement In rootXmlOrigem.Descendants
            If NodeFilho.Name.ToString = "SubCabecalho" Then

                For Each NodeFilhoDtSql As XElement In NodeFilho.Descendants

                    'Pega as informações da tabela
                    If NodeFilhoDtSql.Name.ToString = "TEXTO" Then
                        Escreve_TextoTAG(form, xmlDestino, NodeFilhoDtSql, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)
                    End If


                    If NodeFilhoDtSql.Name.ToString = "LINHA" Then
                        Escreve_LinhaTAG(xmlDestino, NodeFilhoDtSql, varGlobalPosY, varGlobalPosX, varPaginaAtual, varTotalPaginas)
                    End If

                    If NodeFilhoDtSql.Name.ToString = "ESPACAMENTO" Then
                        Calcula_Espacamento(NodeFilhoDtSql, varGlobalPosY, varGlobalPosX)
                    End If
                Next
            End If
        Next
    End Sub


    ''' <summary>
    ''' Moves the cursor by the element's PosX and PosY, with the same syntax as Calcula_PosX and
    ''' Calcula_PosY, and writes nothing. This is how vertical space is added between rows or
    ''' blocks.
    ''' </summary>
    Private Sub Calcula_Espacamento(ByRef NodeFilho As XElement, ByRef varGlobalPosY As Short, ByRef varGlobalPosX As Short)
        For Each NodeFilhoDtSql As XElement In NodeFilho.Descendants

            If NodeFilhoDtSql.Name.ToString = "PosX" Then
                Dim varLocalPosicaoX As String = NodeFilhoDtSql.Value.ToString
                Calcula_PosX(varLocalPosicaoX, varGlobalPosX)
            End If

            'Pega as informações da tabela
            If NodeFilhoDtSql.Name.ToString = "PosY" Then
                Dim varLocalPosicaoY As String = NodeFilhoDtSql.Value.ToString
                Calcula_PosY(varLocalPosicaoY, varGlobalPosY)


            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds the table the grid rows are read from. GRID copies the named DataGridView into a
    ''' table of String columns. SQL runs the query in the named file through a MySqlDataAdapter and
    ''' returns the first table of the result. Any other source, or an empty name, returns an empty
    ''' table with no columns.
    ''' </summary>
    Private Function PegaDataTable_GRIDorSQL(ByRef form As Form, varDataTableXMLOrigemDados As String, varDataTableXMLNomeOrigem As String) As DataTable

        Dim dt_Retorno As New DataTable

        If varDataTableXMLOrigemDados = "GRID" And varDataTableXMLNomeOrigem <> "" Then

            ' The found control is converted to DataGridView on assignment, so a control of
            ' another type fails here. A name that matches nothing leaves the table empty.
            Dim objeto As DataGridView = Procura_Control(form, varDataTableXMLNomeOrigem)

            If objeto IsNot Nothing Then
                If TypeOf objeto Is DataGridView Then
                    Dim varAllowUserAdd As Short = 0
                    'Verifica se o Grid é editável (permite ao usuário adicionar linhas nele)
                    If objeto.AllowUserToAddRows = True Then
                        varAllowUserAdd = 2
                    Else
                        varAllowUserAdd = 1
                    End If

                    For i As Integer = 0 To objeto.Rows.Count - varAllowUserAdd
                        dt_Retorno.Rows.Add()

                        For Each item As DataGridViewColumn In objeto.Columns

                            'só acontece apenas quando for a primeira linha do grid, para alimentar o dt com as colunas
                            If i = 0 Then
                                dt_Retorno.Columns.Add(item.Name, Type.GetType("System.String"))
                            End If

                            'preenche o dt coluna a coluna, linha a linha
                            dt_Retorno.Rows(i)(item.Name) = objeto.Rows(i).Cells(item.Name).Value
                        Next
                    Next
                End If
            End If
        End If

        If varDataTableXMLOrigemDados = "SQL" And varDataTableXMLNomeOrigem <> "" Then
            ' ConectaBanco is called before the adapter uses ADOCom. ReadToEnd consumes the whole
            ' file on the first pass, so the loop runs once and the file's full text becomes the
            ' query.
            ConectaBanco(15)
            Dim objReader As New System.IO.StreamReader(varDataTableXMLNomeOrigem)
            Dim strQuery As String = ""


            Do While objReader.EndOfStream = False


                strQuery = objReader.ReadToEnd()
            Loop

            ' The query's column names become the table's column names, and these are the names a
            ' Coluna's ConteudoOrigem must use.
            Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(strQuery, ADOCom)
            Dim ds As New DataSet()
            da.Fill(ds)

            If Not (ds.Tables(0) Is Nothing) Then
                dt_Retorno = ds.Tables(0)
            End If

        End If

        Return dt_Retorno
    End Function

    ''' <summary>
    ''' Applies a position value to the cursor: "A" keeps it, "A+n" adds n, and a plain number
    ''' replaces it. Example: from 120, "A+15" gives 135, "300" gives 300, and "A" stays at 120.
    ''' Other values starting with A, such as "A-5", leave the cursor unchanged here, unlike in the
    ''' line writer. An empty value reaches the plain-number branch, where converting it to Short
    ''' throws.
    ''' </summary>
    Private Sub Calcula_PosY(varLocalPosicaoY As String, ByRef varGlobalPosY As Short)

        If varLocalPosicaoY.Length > 1 And varLocalPosicaoY.Substring(0, 1) = "A" Then
            If varLocalPosicaoY.Substring(0, 2) = "A+" Then
                Dim varContador As Short = 0
                Dim varStringAux As String = ""
                For Each item As Char In varLocalPosicaoY
                    If varContador >= 2 Then
                        varStringAux = varStringAux & item
                    End If
                    varContador += 1
                Next

                varLocalPosicaoY = varStringAux

                ' The characters after "A+" are collected and parsed as Short, and the sum must
                ' also stay within Short range.
                varGlobalPosY = varGlobalPosY + Convert.ToInt16(varLocalPosicaoY)
            End If

        ElseIf varLocalPosicaoY.Length = 1 And varLocalPosicaoY.Substring(0, 1) = "A" Then
            Exit Sub
        Else
            varGlobalPosY = varLocalPosicaoY
        End If


    End Sub

    ''' <summary>
    ''' Same rules as Calcula_PosY, applied to X: from 40, "A+60" gives 100, "10" gives 10, and "A"
    ''' stays at 40.
    ''' </summary>
    Private Sub Calcula_PosX(varLocalPosicaoX As String, ByRef varGlobalPosX As Short)

        If varLocalPosicaoX.Length > 1 And varLocalPosicaoX.Substring(0, 1) = "A" Then
            If varLocalPosicaoX.Substring(0, 2) = "A+" Then
                Dim varContador As Short = 0
                Dim varStringAux As String = ""
                For Each item As Char In varLocalPosicaoX
                    If varContador >= 2 Then
                        varStringAux = varStringAux & item
                    End If
                    varContador += 1
                Next

                varLocalPosicaoX = varStringAux

                varGlobalPosX = varGlobalPosX + Convert.ToInt16(varLocalPosicaoX)
            End If

        ElseIf varLocalPosicaoX.Length = 1 And varLocalPosicaoX.Substring(0, 1) = "A" Then
            Exit Sub
        Else
            varGlobalPosX = varLocalPosicaoX
        End If

    End Sub
    ''' <summary>
    ''' Writes one TEXTO whose positions are all resolved to absolute numbers, so the renderers
    ''' never see the "A" syntax. Child tags are handled in document order: PosY and PosX move the
    ''' shared cursor as they are met, and Formato only affects a Conteudo or ConteudoOrigem that
    ''' comes after it. i and varDataTableDados are passed only for grid Coluna elements.
    ''' </summary>
    Private Sub Escreve_TextoTAG(ByRef form As Form, ByRef xmlDestino As XmlTextWriter, ByRef TagNode As XElement, ByRef varGlobalPosY As Short,
                                 ByRef varGlobalPosX As Short, ByRef varPaginaAtual As String, ByRef varTotalPaginas As String,
                                 Optional ByVal i As Long = 0, Optional ByVal varDataTableDados As DataTable = Nothing)
        'atribui a string da tag TEXTO
        xmlDestino.WriteStartElement("TEXTO")
        Dim varTxt_Formato As String = ""

        For Each NodeFilhoDtSql As XElement In TagNode.Descendants

            'Pega as informações da tabela
            If NodeFilhoDtSql.Name.ToString = "PosY" Then

                'Tratamento  aqui
                Dim varLocalPosicaoY As String = NodeFilhoDtSql.Value.ToString

                Calcula_PosY(varLocalPosicaoY, varGlobalPosY)

                'Grava a tag
                xmlDestino.WriteElementString("PosY", varGlobalPosY.ToString)

            End If

            ' On pages after the first, Y2 sets the cursor absolutely and writes a second PosY.
            ' Both renderers keep the last PosY they read, so Y2 wins when it follows PosY.
            ' Example: PosY "A+10" with Y2 "80" places the text at the cursor plus 10 on page 1,
            ' and at 80 from page 2 on.
            If NodeFilhoDtSql.Name.ToString = "Y2" And Convert.ToInt64(varPaginaAtual) > 1 Then
                'será o sub cabeçalho a ser impresso
                'Tratamento  aqui
                Dim varLocalPosicaoY2 As String = NodeFilhoDtSql.Value.ToString

                varGlobalPosY = varLocalPosicaoY2
                'Grava a tag
                xmlDestino.WriteElementString("PosY", varGlobalPosY.ToString)
            End If

            If NodeFilhoDtSql.Name.ToString = "PosX" Then
                'Tratamento  aqui
                Dim varLocalPosicaoX As String = NodeFilhoDtSql.Value.ToString
                Calcula_PosX(varLocalPosicaoX, varGlobalPosX)
                'Grava a tag
                xmlDestino.WriteElementString("PosX", varGlobalPosX.ToString)
            End If

            ' Height, Width, Cor, FonteFamilia, Tamanho, Estilo and Alinhamento are copied
            ' unchanged; a missing one falls back to the renderer's default.
            If NodeFilhoDtSql.Name.ToString = "Height" Then
                Dim varLocalHeight As String = NodeFilhoDtSql.Value.ToString
                xmlDestino.WriteElementString("Height", varLocalHeight.ToString)
            End If

            If NodeFilhoDtSql.Name.ToString = "Width" Then
                Dim varLocalWidth As String = NodeFilhoDtSql.Value.ToString
                xmlDestino.WriteElementString("Width", varLocalWidth.ToString)
            End If

            If NodeFilhoDtSql.Name.ToString = "Cor" Then
                Dim varLocalCor As String = NodeFilhoDtSql.Value.ToString
                xmlDestino.WriteElementString("Cor", varLocalCor)
            End If

            If NodeFilhoDtSql.Name.ToString = "FonteFamilia" Then
                Dim varLocalFonteFamilia As String = NodeFilhoDtSql.Value.ToString
                xmlDestino.WriteElementString("FonteFamilia", varLocalFonteFamilia)
            End If

            If NodeFilhoDtSql.Name.ToString = "Formato" Then
                varTxt_Formato = NodeFilhoDtSql.Value.ToString

            End If

            If NodeFilhoDtSql.Name.ToString = "Tamanho" Then
                Dim varLocalTamanho As String = NodeFilhoDtSql.Value.ToString
                xmlDestino.WriteElementString("Tamanho", varLocalTamanho)
            End If

            If NodeFilhoDtSql.Name.ToString = "Estilo" Then
                Dim varLocalEstilo As String = NodeFilhoDtSql.Value.ToString
                xmlDestino.WriteElementString("Estilo", varLocalEstilo)
            End If

            If NodeFilhoDtSql.Name.ToString = "Alinhamento" Then
                Dim varLocalAlinhamento As String = NodeFilhoDtSql.Value.ToString
                xmlDestino.WriteElementString("Alinhamento", varLocalAlinhamento)
            End If

            ' Conteudo holds a literal, an exact #token or a "$" control name, and
            ' Pega_ConteudoTextoTAG resolves it before it is written.
            If NodeFilhoDtSql.Name.ToString = "Conteudo" Then
                Dim varLocalConteudo As String = NodeFilhoDtSql.Value.ToString
                varLocalConteudo = Pega_ConteudoTextoTAG(form, varLocalConteudo, varTxt_Formato, NodeFilhoDtSql, varPaginaAtual, varTotalPaginas)
                xmlDestino.WriteElementString("Conteudo", varLocalConteudo)
            End If

            ' ConteudoOrigem is a column name looked up in row i, so it only works where a table
            ' is passed, as for grid Coluna elements. A DBNull cell comes out as an empty string
            ' through ToString.
            If NodeFilhoDtSql.Name.ToString = "ConteudoOrigem" Then
                Dim varLocalConteudoDt As String = NodeFilhoDtSql.Value.ToString
                Dim varLocalConteudo As String = varDataTableDados.Rows(i)(varLocalConteudoDt).ToString

                varLocalConteudo = Pega_ConteudoTextoTAG(form, varLocalConteudo, varTxt_Formato, NodeFilhoDtSql, varPaginaAtual, varTotalPaginas)
                xmlDestino.WriteElementString("Conteudo", varLocalConteudo)
            End If

        Next

        xmlDestino.WriteEndElement()

    End Sub

    ''' <summary>
    ''' Writes one IMAGEM with a resolved position and its size copied. ConteudoOrigem names a file
    ''' under Relatorios\Imagens in the application folder, appended as is, so it must begin with
    ''' the separator. A Path is written only when that file exists, and the renderers draw only
    ''' when the Path they read points to an existing file.
    ''' </summary>
    Private Sub Escreve_ImagemTAG(ByRef xmlDestino As XmlTextWriter, ByRef NodeFilhoDtSql As XElement, ByRef varGlobalPosY As Short, ByRef varGlobalPosX As Short)
        'Atribui a string para o XMLDestino
        xmlDestino.WriteStartElement("IMAGEM")

        For Each NodeFilhoDtSql2 As XElement In NodeFilhoDtSql.Descendants
            If NodeFilhoDtSql2.Name.ToString = "PosX" Then
                'Tratamento  aqui
                Dim varLocalPosicaoX As String = NodeFilhoDtSql2.Value.ToString

                Calcula_PosX(varLocalPosicaoX, varGlobalPosX)

                'Grava a tag
                xmlDestino.WriteElementString("PosX", varGlobalPosX.ToString)
            End If

            'Pega as informações da tabela
            If NodeFilhoDtSql2.Name.ToString = "PosY" Then

                'Tratamento  aqui
                Dim varLocalPosicaoY As String = NodeFilhoDtSql2.Value.ToString

                Calcula_PosY(varLocalPosicaoY, varGlobalPosY)

                'Grava a tag
                xmlDestino.WriteElementString("PosY", varGlobalPosY.ToString)


            End If

            If NodeFilhoDtSql2.Name.ToString = "Height" Then
                Dim varLocalHeight As String = NodeFilhoDtSql2.Value.ToString
                xmlDestino.WriteElementString("Height", varLocalHeight.ToString)
            End If

            If NodeFilhoDtSql2.Name.ToString = "Width" Then
                Dim varLocalWidth As String = NodeFilhoDtSql2.Value.ToString
                xmlDestino.WriteElementString("Width", varLocalWidth.ToString)
            End If

            If NodeFilhoDtSql2.Name.ToString = "ConteudoOrigem" Then

                If System.IO.File.Exists(Path_Local(App_Path() & "\Relatorios\Imagens" & NodeFilhoDtSql2.Value.ToString)) Then
                    Dim nomePathImg As String = App_Path() & "\Relatorios\Imagens" & NodeFilhoDtSql2.Value.ToString
                    xmlDestino.WriteElementString("Path", nomePathImg)
                End If
            End If

        Next
        xmlDestino.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Writes one LINHA whose start and end points are resolved against the shared cursor. Each
    ''' coordinate accepts "A", "A+n", "A-n" or a plain number, and each one moves the cursor before
    ''' the next is read, so the end point is relative to the start. Example: from X 50, PosXI "A"
    ''' and PosXF "A+200" draw from 50 to 250 and leave X at 250.
    ''' </summary>
    Private Sub Escreve_LinhaTAG(ByRef xmlDestino As XmlTextWriter, ByRef TagNode As XElement, ByRef varGlobalPosY As Short,
                                 ByRef varGlobalPosX As Short, ByRef varPaginaAtual As String, ByRef varTotalPaginas As String)
        xmlDestino.WriteStartElement("LINHA")

        For Each NodeFilhoDtSql As XElement In TagNode.Descendants

            ''Trata as coordenadas
            If NodeFilhoDtSql.Name.ToString = "PosXI" Then
                Dim varLocalXI As String = NodeFilhoDtSql.Value.ToString

                ' A value starting with A but neither "A+" nor "A-", such as "A5", writes no
                ' PosXI, so the renderers use their default of 0 for it.
                If varLocalXI.Length > 1 And varLocalXI.Substring(0, 1) = "A" Then
                    If varLocalXI.Substring(0, 2) = "A+" Then
                        Dim varContador As Short = 0
                        Dim varStringAux As String = ""
                        For Each item As Char In varLocalXI
                            If varContador >= 2 Then
                                varStringAux = varStringAux & item
                            End If
                            varContador += 1
                        Next
                        varLocalXI = varStringAux
                        varGlobalPosX = varGlobalPosX + Convert.ToInt16(varLocalXI)
                        xmlDestino.WriteElementString("PosXI", varGlobalPosX.ToString)

                    Else
                        If varLocalXI.Substring(0, 2) = "A-" Then
                            Dim varContador As Short = 0
                            Dim varStringAux As String = ""
                            For Each item As Char In varLocalXI
                                If varContador >= 2 Then
                                    varStringAux = varStringAux & item
                                End If
                                varContador += 1
                            Next

                            varLocalXI = varStringAux

                            varGlobalPosX = varGlobalPosX - Convert.ToInt16(varLocalXI)
                            xmlDestino.WriteElementString("PosXI", varGlobalPosX.ToString)
                        End If

                    End If

                ElseIf varLocalXI.Length = 1 And varLocalXI.Substring(0, 1) = "A" Then

                    xmlDestino.WriteElementString("PosXI", varGlobalPosX.ToString)
                Else
                    ' A plain number sets the cursor through an implicit String-to-Short
                    ' conversion and is written exactly as given.
                    varGlobalPosX = varLocalXI
                    xmlDestino.WriteElementString("PosXI", varLocalXI)
                End If
            End If

            'Trata as coordenadas
            If NodeFilhoDtSql.Name.ToString = "PosYI" Then
                Dim varLocalYI As String = NodeFilhoDtSql.Value.ToString

                If varLocalYI.Length > 1 And varLocalYI.Substring(0, 1) = "A" Then
                    If varLocalYI.Substring(0, 2) = "A+" Then
                        Dim varContador As Short = 0
                        Dim varStringAux As String = ""
                        For Each item As Char In varLocalYI
                            If varContador >= 2 Then
                                varStringAux = varStringAux & item
                            End If
                            varContador += 1
                        Next
                        varLocalYI = varStringAux
                        varGlobalPosY = varGlobalPosY + Convert.ToInt16(varLocalYI)
                        xmlDestino.WriteElementString("PosYI", varGlobalPosY.ToString)

                    Else
                        If varLocalYI.Substring(0, 2) = "A-" Then
                            Dim varContador As Short = 0
                            Dim varStringAux As String = ""
                            For Each item As Char In varLocalYI
                                If varContador >= 2 Then
                                    varStringAux = varStringAux & item
                                End If
                                varContador += 1
                            Next

                            varLocalYI = varStringAux

                            varGlobalPosY = varGlobalPosY - Convert.ToInt16(varLocalYI)
                            xmlDestino.WriteElementString("PosYI", varGlobalPosY.ToString)
                        End If

                    End If

                ElseIf varLocalYI.Length = 1 And varLocalYI.Substring(0, 1) = "A" Then

                    xmlDestino.WriteElementString("PosYI", varGlobalPosY.ToString)
                Else
                    varGlobalPosY = varLocalYI
                    xmlDestino.WriteElementString("PosYI", varLocalYI)
                End If

            End If

            ' On pages after the first, Y2 only moves the cursor and writes nothing. It therefore
            ' affects only relative PosYI or PosYF values that come after it.
            If NodeFilhoDtSql.Name.ToString = "Y2" And Convert.ToInt64(varPaginaAtual) > 1 Then
                'será o sub cabeçalho a ser impresso
                'Tratamento  aqui
                Dim varLocalPosicaoY2 As String = NodeFilhoDtSql.Value.ToString
                varGlobalPosY = varLocalPosicaoY2
            End If

            ''Trata as coordenadas
            If NodeFilhoDtSql.Name.ToString = "PosXF" Then
                Dim varLocalXF As String = NodeFilhoDtSql.Value.ToString

                If varLocalXF.Length > 1 And varLocalXF.Substring(0, 1) = "A" Then
                    If varLocalXF.Substring(0, 2) = "A+" Then
                        Dim varContador As Short = 0
                        Dim varStringAux As String = ""
                        For Each item As Char In varLocalXF
                            If varContador >= 2 Then
                                varStringAux = varStringAux & item
                            End If
                            varContador += 1
                        Next
                        varLocalXF = varStringAux
                        varGlobalPosX = varGlobalPosX + Convert.ToInt16(varLocalXF)
                        xmlDestino.WriteElementString("PosXF", varGlobalPosX.ToString)

                    Else
                        If varLocalXF.Substring(0, 2) = "A-" Then
                            Dim varContador As Short = 0
                            Dim varStringAux As String = ""
                            For Each item As Char In varLocalXF
                                If varContador >= 2 Then
                                    varStringAux = varStringAux & item
                                End If
                                varContador += 1
                            Next

                            varLocalXF = varStringAux

                            varGlobalPosX = varGlobalPosX - Convert.ToInt16(varLocalXF)
                            xmlDestino.WriteElementString("PosXF", varGlobalPosX.ToString)
                        End If

                    End If

                ElseIf varLocalXF.Length = 1 And varLocalXF.Substring(0, 1) = "A" Then

                    xmlDestino.WriteElementString("PosXF", varGlobalPosX.ToString)
                Else
                    varGlobalPosX = varLocalXF
                    xmlDestino.WriteElementString("PosXF", varLocalXF)
                End If
            End If

            'Trata as coordenadas
            If NodeFilhoDtSql.Name.ToString = "PosYF" Then
                Dim varLocalYF As String = NodeFilhoDtSql.Value.ToString

                If varLocalYF.Length > 1 And varLocalYF.Substring(0, 1) = "A" Then
                    If varLocalYF.Substring(0, 2) = "A+" Then
                        Dim varContador As Short = 0
                        Dim varStringAux As String = ""
                        For Each item As Char In varLocalYF
                            If varContador >= 2 Then
                                varStringAux = varStringAux & item
                            End If
                            varContador += 1
                        Next
                        varLocalYF = varStringAux
                        varGlobalPosY = varGlobalPosY + Convert.ToInt16(varLocalYF)
                        xmlDestino.WriteElementString("PosYF", varGlobalPosY.ToString)

                    Else
                        If varLocalYF.Substring(0, 2) = "A-" Then
                            Dim varContador As Short = 0
                            Dim varStringAux As String = ""
                            For Each item As Char In varLocalYF
                                If varContador >= 2 Then
                                    varStringAux = varStringAux & item
                                End If
                                varContador += 1
                            Next

                            varLocalYF = varStringAux

                            varGlobalPosY = varGlobalPosY - Convert.ToInt16(varLocalYF)
                            xmlDestino.WriteElementString("PosYF", varGlobalPosY.ToString)
                        End If

                    End If

                ElseIf varLocalYF.Length = 1 And varLocalYF.Substring(0, 1) = "A" Then

                    xmlDestino.WriteElementString("PosYF", varGlobalPosY.ToString)
                Else
                    varGlobalPosY = varLocalYF
                    xmlDestino.WriteElementString("PosYF", varLocalYF)
                End If

            End If


            If NodeFilhoDtSql.Name.ToString = "Cor" Then
                Dim varLocalCor As String = NodeFilhoDtSql.Value.ToString
                xmlDestino.WriteElementString("Cor", varLocalCor)
            End If

            If NodeFilhoDtSql.Name.ToString = "Caneta" Then
                Dim varLocalCaneta As String = NodeFilhoDtSql.Value.ToString
                xmlDestino.WriteElementString("Caneta", varLocalCaneta)
            End If
        Next
        xmlDestino.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Writes one QUADRADO as two corners, following Escreve_LinhaTAG's cursor rules except that
    ''' there is no "A-n" form and no Y2. A value like "A-5" writes nothing for that coordinate.
    ''' Only ImpressaoPdfSharp reads QUADRADO elements.
    ''' </summary>
    Private Sub Escreve_QuadradoTAG(ByRef xmlDestino As XmlTextWriter, ByRef TagNode As XElement, ByRef varGlobalPosY As Short, ByRef varGlobalPosX As Short)
        xmlDestino.WriteStartElement("QUADRADO")

        For Each NodeFilhoDtSql As XElement In TagNode.Descendants

            ''Trata as coordenadas
            If NodeFilhoDtSql.Name.ToString = "PosXI" Then
                Dim varLocalXI As String = NodeFilhoDtSql.Value.ToString

                If varLocalXI.Length > 1 And varLocalXI.Substring(0, 1) = "A" Then
                    If varLocalXI.Substring(0, 2) = "A+" Then
                        Dim varContador As Short = 0
                        Dim varStringAux As String = ""
                        For Each item As Char In varLocalXI
                            If varContador >= 2 Then
                                varStringAux = varStringAux & item
                            End If
                            varContador += 1
                        Next
                        varLocalXI = varStringAux
                        varGlobalPosX = varGlobalPosX + Convert.ToInt16(varLocalXI)
                        xmlDestino.WriteElementString("PosXI", varGlobalPosX.ToString)
                    End If

                ElseIf varLocalXI.Length = 1 And varLocalXI.Substring(0, 1) = "A" Then

                    xmlDestino.WriteElementString("PosXI", varGlobalPosX.ToString)
                Else
                    varGlobalPosX = varLocalXI
                    xmlDestino.WriteElementString("PosXI", varLocalXI)
                End If
            End If

            'Trata as coordenadas
            If NodeFilhoDtSql.Name.ToString = "PosYI" Then
                Dim varLocalYI As String = NodeFilhoDtSql.Value.ToString

                If varLocalYI.Length > 1 And varLocalYI.Substring(0, 1) = "A" Then
                    If varLocalYI.Substring(0, 2) = "A+" Then
                        Dim varContador As Short = 0
                        Dim varStringAux As String = ""
                        For Each item As Char In varLocalYI
                            If varContador >= 2 Then
                                varStringAux = varStringAux & item
                            End If
                            varContador += 1
                        Next
                        varLocalYI = varStringAux
                        varGlobalPosY = varGlobalPosY + Convert.ToInt16(varLocalYI)
                        xmlDestino.WriteElementString("PosYI", varGlobalPosY.ToString)

                    End If

                ElseIf varLocalYI.Length = 1 And varLocalYI.Substring(0, 1) = "A" Then

                    xmlDestino.WriteElementString("PosYI", varGlobalPosY.ToString)

                Else
                    varGlobalPosY = varLocalYI
                    xmlDestino.WriteElementString("PosYI", varLocalYI)
                End If

            End If

            ''Trata as coordenadas
            If NodeFilhoDtSql.Name.ToString = "PosXF" Then
                Dim varLocalXF As String = NodeFilhoDtSql.Value.ToString

                If varLocalXF.Length > 1 And varLocalXF.Substring(0, 1) = "A" Then
                    If varLocalXF.Substring(0, 2) = "A+" Then
                        Dim varContador As Short = 0
                        Dim varStringAux As String = ""
                        For Each item As Char In varLocalXF
                            If varContador >= 2 Then
                                varStringAux = varStringAux & item
                            End If
                            varContador += 1
                        Next
                        varLocalXF = varStringAux
                        varGlobalPosX = varGlobalPosX + Convert.ToInt16(varLocalXF)
                        xmlDestino.WriteElementString("PosXF", varGlobalPosX.ToString)
                    End If

                ElseIf varLocalXF.Length = 1 And varLocalXF.Substring(0, 1) = "A" Then
                    xmlDestino.WriteElementString("PosXF", varGlobalPosX.ToString)
                Else
                    varGlobalPosX = varLocalXF
                    xmlDestino.WriteElementString("PosXF", varLocalXF)
                End If
            End If

            'Trata as coordenadas
            If NodeFilhoDtSql.Name.ToString = "PosYF" Then
                Dim varLocalYF As String = NodeFilhoDtSql.Value.ToString

                If varLocalYF.Length > 1 And varLocalYF.Substring(0, 1) = "A" Then
                    If varLocalYF.Substring(0, 2) = "A+" Then
                        Dim varContador As Short = 0
                        Dim varStringAux As String = ""
                        For Each item As Char In varLocalYF
                            If varContador >= 2 Then
                                varStringAux = varStringAux & item
                            End If
                            varContador += 1
                        Next
                        varLocalYF = varStringAux
                        varGlobalPosY = varGlobalPosY + Convert.ToInt16(varLocalYF)
                        xmlDestino.WriteElementString("PosYF", varGlobalPosY.ToString)

                    End If
                ElseIf varLocalYF.Length = 1 And varLocalYF.Substring(0, 1) = "A" Then
                    xmlDestino.WriteElementString("PosYF", varGlobalPosY.ToString)
                Else
                    varGlobalPosY = varLocalYF
                    xmlDestino.WriteElementString("PosYF", varLocalYF)
                End If

            End If

            If NodeFilhoDtSql.Name.ToString = "Cor" Then
                Dim varLocalCor As String = NodeFilhoDtSql.Value.ToString
                xmlDestino.WriteElementString("Cor", varLocalCor)
            End If

            If NodeFilhoDtSql.Name.ToString = "Caneta" Then
                Dim varLocalCaneta As String = NodeFilhoDtSql.Value.ToString
                xmlDestino.WriteElementString("Caneta", varLocalCaneta)
            End If
        Next
        xmlDestino.WriteEndElement()
    End Sub

    Private Sub Escreve_Retangulo(varTipoModo As String)
        If varTipoModo = "Testes" Then
            Dim rect As Rectangle = New Rectangle(0, 0, 200, 200)
        End If
    End Sub

    ''' <summary>
    ''' Resolves the content of a text. Exact #tokens become company data from varVG_Empresa, the
    ''' current date and time, or page numbers. A value starting with "$" becomes the text of the
    ''' form control with that name. Formato "Moeda" then formats the result as currency. Tokens
    ''' must match the whole value, so "Data: #Data" is printed as written.
    ''' </summary>
    Private Function Pega_ConteudoTextoTAG(ByRef form As Form, varConteudo As String, varFormato As String, NodeElementos As XElement,
                                           ByRef varPaginaAtual As String, ByRef varTotalPaginas As String) As String

        If varConteudo = "#Empresa.Loja" Then
            varConteudo = varVG_Empresa.CodigoLoja
        End If
        If varConteudo = "#Empresa.RazaoSocial" Then
            varConteudo = varVG_Empresa.Nome
        End If
        If varConteudo = "#Empresa.NomeFantasia" Then
            varConteudo = varVG_Empresa.NomeFantasia
        End If
        If varConteudo = "#Empresa.Endereco" Then
            ' Endereco joins street and number with ", ", and Municipio joins city and state with
            ' " - ".
            varConteudo = varVG_Empresa.End_Rua & ", " & varVG_Empresa.End_Numero
        End If
        If varConteudo = "#Empresa.Municipio" Then
            varConteudo = varVG_Empresa.Municipio & " - " & varVG_Empresa.UF
        End If
        If varConteudo = "#Empresa.CEP" Then
            varConteudo = varVG_Empresa.CEP
        End If
        If varConteudo = "#Empresa.Telefone" Then
            varConteudo = varVG_Empresa.Telefone
        End If
        If varConteudo = "#Empresa.CNPJ" Then
            varConteudo = varVG_Empresa.CNPJ
        End If
        If varConteudo = "#Empresa.IE" Then
            varConteudo = varVG_Empresa.InscricaoEstadual
        End If
        If varConteudo = "#Empresa.Site" Then
            varConteudo = varVG_Empresa.Site
        End If
        If varConteudo = "#Empresa.Email" Then
            varConteudo = varVG_Empresa.E_mail
        End If

        If varConteudo = "#DataExtenso" Then
            ' ToLongDateString follows the current culture, unlike the fixed dd/MM/yyyy and
            ' HH:mm:ss patterns below, which use a 24-hour clock.
            varConteudo = Date.Now.ToLongDateString
        End If

        If varConteudo = "#Data" Then
            varConteudo = Format(DateTime.Now, "dd/MM/yyyy")
        End If

        If varConteudo = "#DataHora" Then
            varConteudo = Format(DateTime.Now, "dd/MM/yyyy HH:mm:ss")
        End If

        If varConteudo = "#Hora" Then
            varConteudo = Format(DateTime.Now, "HH:mm:ss")
        End If

        ' On the third page, #PaginaFormatada gives "Página 3" and #PaginaAtual gives "3".
        ' #TotalPaginas gives the count from the counting call, or 0 when that call did not run.
        If varConteudo = "#PaginaFormatada" Then
            varConteudo = "Página " & varPaginaAtual
        End If
        If varConteudo = "#PaginaAtual" Then
            varConteudo = varPaginaAtual
        End If
        If varConteudo = "#TotalPaginas" Then
            varConteudo = varTotalPaginas
        End If

        If varConteudo <> "" Then
            ' Replace strips every "$" in the value, not only the first, before the control
            ' lookup. If no control has that name, the name itself is printed. A control of a type
            ' not listed below also leaves the bare name.
            If varConteudo.Substring(0, 1) = "$" Then
                varConteudo = varConteudo.Replace("$", "")


                Dim objeto As Control = Procura_Control(form, varConteudo)

                If objeto IsNot Nothing Then

                    If TypeOf objeto Is TextBox Then
                        varConteudo = objeto.Text
                    End If

                    If TypeOf objeto Is Label Then
                        varConteudo = objeto.Text
                    End If

                    If TypeOf objeto Is ComboBox Then
                        varConteudo = objeto.Text
                    End If

                    If TypeOf objeto Is DateTimePicker Then
                        Dim objeto2 As DateTimePicker = objeto
                        ' The DateTimePicker's Value is converted to a string in the current
                        ' culture, date and time included.
                        varConteudo = objeto2.Value
                    End If

                End If


            End If

        End If

        ' Formatting runs after token and control resolution, so a "$" field's value can be shown
        ' as currency. Any "R$" in FormatMoeda's result is removed, leaving only the number.
        If varFormato = "Moeda" Then
            varConteudo = FormatMoeda(varConteudo, "").Replace("R$", "")
        End If

        Return varConteudo

    End Function

    ''' <summary>
    ''' Renders the page currently in xmlPathDestino. Modes 0 and 2 print it as its own
    ''' PrintDocument job; modes 1 and 2 append it to the PDF; any other mode, such as the counting
    ''' call's -1, does nothing. A printing error is shown and does not stop the PDF page in mode 2.
    ''' </summary>
    Private Sub ImprimePagina(varFormaImpressao As Short, varArquivoPDF As String)
        If varFormaImpressao = 0 Or varFormaImpressao = 2 Then 'Imprimindo direto na impressora
            Try
                Dim p As New PrintDocument
                AddHandler p.PrintPage, AddressOf ImpressaoDireta
                p.Print()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            If varFormaImpressao = 2 Then
                ImpressaoPdfSharp(varArquivoPDF)
            End If
        ElseIf varFormaImpressao = 1 Then 'Imprimindo para PDF

            ImpressaoPdfSharp(varArquivoPDF)

        End If
    End Sub

    ''' <summary>
    ''' PrintPage handler that draws the current page file onto the printer's Graphics. Each element
    ''' resets its own defaults before reading its children. Coordinates are used as written,
    ''' without the scaling factor of the PDF path.
    ''' </summary>
    Private Sub ImpressaoDireta(sender As Object, varWriter As PrintPageEventArgs)
        Dim varPosY As String = "0"
        Dim varPosX As String = "0"
        Dim varHeight As String = "20" 'default 20
        Dim varWidth As String = "150" 'default 150
        Dim varConteudo As String = ""
        Dim varFonteFamilia As String = "Arial"
        Dim varTamanho As String = "10" 'default 10
        Dim varEstilo As String = "Regular" 'default regular

        Dim varPosXI As String = "0"
        Dim varPosYI As String = "0"
        Dim varPosXF As String = "0"
        Dim varPosYF As String = "0"
        Dim varCor As String = ""
        Dim varCaneta As String = ""
        Dim varPathImagem As String = ""

        Dim sf As New StringFormat()
        Dim backBrush As SolidBrush
        Dim fonte As Font
        Dim rect As Rectangle
        Dim pen As Pen
        Dim xml As XDocument = New XDocument
        xml = XDocument.Load(xmlPathDestino)


        Dim rootXmlDestino As XElement = xml.Root


        ' PaperSize takes hundredths of an inch, so this requests a 4 by 3 inch page.
        Dim pageSize As PaperSize = New PaperSize("Custom Paper Size", 400, 300)
        varWriter.PageSettings.PaperSize = pageSize

        For Each NodeFilho As XElement In rootXmlDestino.Descendants
            If NodeFilho.Name.ToString = "TEXTO" Then

                varPosY = "0"
                varPosX = "0"
                varHeight = "20" 'default 20
                varWidth = "150" 'default 150
                varConteudo = ""
                varFonteFamilia = "Arial"
                varTamanho = "10" 'default 10
                varEstilo = "Regular" 'default regular


                ' sf is shared by all texts, so its alignment is reset to Near before each one.
                ' Only Esquerda and Direita change it.
                sf.Alignment = StringAlignment.Near
                backBrush = New SolidBrush(Color.Black)

                For Each NodeFilhoDtSql As XElement In NodeFilho.Descendants

                    If NodeFilhoDtSql.Name.ToString = "Conteudo" Then
                        varConteudo = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "FonteFamilia" Then
                        varFonteFamilia = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Tamanho" Then
                        varTamanho = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Estilo" Then
                        varEstilo = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Alinhamento" Then
                        If NodeFilhoDtSql.Value.ToString = "Esquerda" Then
                            sf.Alignment = StringAlignment.Near
                        End If
                        If NodeFilhoDtSql.Value.ToString = "Direita" Then
                            sf.Alignment = StringAlignment.Far
                        End If
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Cor" Then
                        backBrush = New SolidBrush(Color.FromName(NodeFilhoDtSql.Value.ToString))
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosY" Then
                        varPosY = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosX" Then
                        varPosX = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Height" Then
                        varHeight = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Width" Then
                        varWidth = NodeFilhoDtSql.Value.ToString
                    End If


                Next

                ' Rectangle takes Integers, so the strings are converted implicitly and must be
                ' whole numbers.
                rect = New Rectangle(varPosX, varPosY, varWidth, varHeight)

                ' Only Regular, Bold and Italic create a font; any other Estilo keeps the font of
                ' the previous TEXTO. Tamanho goes through ToInt16 here, so it must be a whole
                ' number, while the PDF path accepts decimals.
                If varEstilo = "Regular" Then
                    fonte = New Font(varFonteFamilia, Convert.ToInt16(varTamanho), FontStyle.Regular)
                ElseIf varEstilo = "Bold" Then
                    fonte = New Font(varFonteFamilia, Convert.ToInt16(varTamanho), FontStyle.Bold)
                ElseIf varEstilo = "Italic" Then
                    fonte = New Font(varFonteFamilia, Convert.ToInt16(varTamanho), FontStyle.Italic)
                End If

                If varTipoModo = "Testes" Then
                    pen = New Pen(Brushes.Black, 1)
                    varWriter.Graphics.DrawRectangle(pen, rect)
                End If

                ' DrawString lays the text out inside rect, wrapping long text at the rectangle's
                ' width.
                varWriter.Graphics.DrawString(varConteudo, fonte, backBrush, rect, sf)


            End If

            If NodeFilho.Name.ToString = "IMAGEM" Then

                varPosY = "0"
                varPosX = "0"
                varHeight = "20" 'default 20
                varWidth = "150" 'default 150
                varPathImagem = ""
                For Each NodeFilhoDtSql As XElement In NodeFilho.Descendants

                    If NodeFilhoDtSql.Name.ToString = "PosX" Then
                        varPosX = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosY" Then
                        varPosY = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Height" Then
                        varHeight = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Width" Then
                        varWidth = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Path" Then
                        varPathImagem = NodeFilhoDtSql.Value.ToString
                    End If
                Next

                rect = New Rectangle(varPosX, varPosY, varWidth, varHeight)

                If System.IO.File.Exists(Path_Local(varPathImagem)) Then
                    ' DrawImage stretches the picture to fill rect, whatever its own proportions.
                    varWriter.Graphics.DrawImage(System.Drawing.Image.FromFile(Path_Local(varPathImagem)), rect)
                End If

            End If

            If NodeFilho.Name.ToString = "LINHA" Then
                varPosXI = "0"
                varPosYI = "0"
                varPosXF = "0"
                varPosYF = "0"
                varCor = ""
                varCaneta = ""
                pen = New Pen(Brushes.Black, 1)
                For Each NodeFilhoDtSql As XElement In NodeFilho.Descendants
                    If NodeFilhoDtSql.Name.ToString = "PosXI" Then
                        varPosXI = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosYI" Then
                        varPosYI = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosXF" Then
                        varPosXF = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosYF" Then
                        varPosYF = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Cor" Then
                        varCor = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Caneta" Then
                        varCaneta = NodeFilhoDtSql.Value.ToString
                    End If

                Next

                ' A custom pen needs both Cor and Caneta; with either missing, the line is black
                ' and 1 wide. Cor is a color name for Color.FromName, and Caneta must be a whole
                ' number.
                If (varCor <> "" And varCaneta <> "") Then
                    pen = New Pen(Color.FromName(varCor), Convert.ToInt32(varCaneta))
                End If
                varWriter.Graphics.DrawLine(pen, Convert.ToInt32(varPosXI), Convert.ToInt32(varPosYI), Convert.ToInt32(varPosXF), Convert.ToInt32(varPosYF))

            End If
        Next

        TempoMilisec(1000, True)
    End Sub

    ''' <summary>
    ''' Adds the current page file as one new page of the PDF at varPathPDFSave, opening the file
    ''' when it exists. Calling it once per page therefore builds the document page by page. Every
    ''' coordinate and size is multiplied by varFator before drawing.
    ''' </summary>
    Private Sub ImpressaoPdfSharp(varPathPDFSave As String)

        Dim document As PdfDocument
        If System.IO.File.Exists(Path_Local(varPathPDFSave)) Then
            document = PdfReader.Open(varPathPDFSave)
        Else
            document = New PdfDocument()
        End If
        Dim page As PdfPage = document.AddPage()
        ' Example: PosX 200 and Width 100 become 145 and 72.5 on the PDF page.
        Dim varFator As Double = 0.725


        Dim varMargemTopo As String = "" 'pontos
        Dim varMargemEsquerda As String = "" 'pontos
        Dim varHeight As String = "" '20 Default
        Dim varWidth As String = "" '200 Default
        Dim varConteudo As String = ""
        Dim varFonteFamilia As String = ""
        Dim varTamanho As String = ""
        Dim varEstilo As String = ""
        ' varAlinhamento goes back to Esquerda for each TEXTO, as tf.Alignment goes back to Left,
        ' so an element without Alinhamento gets its own box, left-aligned.
        Dim varAlinhamento As String 'Esquerda, Direita
        Dim varPathImagem As String = ""
        Dim brush As XSolidBrush
        Dim font As XFont
        Dim pen As XPen
        Dim xRect As XRect
        Dim rect As Rectangle

        ' gfx and tf draw on the page just added, so every element in the page file lands on this
        ' one PDF page.
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
        Dim tf As XTextFormatter = New XTextFormatter(gfx)

        Dim xml As XDocument = New XDocument
        xml = XDocument.Load(xmlPathDestino)
        Dim rootXmlDestino As XElement = xml.Root

        'criar varrios tamanhos de fonte para o pdfsharp
        Dim font5 As New XFont("Nunito-Regular", 5)
        Dim font5b As New XFont("Nunito-Bold", 5, XFontStyleEx.Bold)
        Dim font5i As New XFont("Nunito-Italic", 5, XFontStyleEx.Italic)

        Dim font6 As New XFont("Nunito-Regular", 6)
        Dim font6b As New XFont("Nunito-Bold", 6, XFontStyleEx.Bold)
        Dim font6i As New XFont("Nunito-Italic", 6, XFontStyleEx.Italic)

        Dim font7 As New XFont("Nunito-Regular", 7)
        Dim font7b As New XFont("Nunito-Bold", 7, XFontStyleEx.Bold)
        Dim font7i As New XFont("Nunito-Italic", 7, XFontStyleEx.Italic)

        Dim font8 As New XFont("Nunito-Regular", 8)
        Dim font8b As New XFont("Nunito-Bold", 8, XFontStyleEx.Bold)
        Dim font8i As New XFont("Nunito-Italic", 8, XFontStyleEx.Italic)

        Dim font9 As New XFont("Nunito-Regular", 9)
        Dim font9b As New XFont("Nunito-Bold", 9, XFontStyleEx.Bold)
        Dim font9i As New XFont("Nunito-Italic", 9, XFontStyleEx.Italic)

        Dim font10 As New XFont("Nunito-Regular", 10)
        Dim font10b As New XFont("Nunito-Bold", 10, XFontStyleEx.Bold)
        Dim font10i As New XFont("Nunito-Italic", 10, XFontStyleEx.Italic)

        Dim font11 As New XFont("Nunito-Regular", 11)
        Dim font11b As New XFont("Nunito-Bold", 11, XFontStyleEx.Bold)
        Dim font11i As New XFont("Nunito-Italic", 11, XFontStyleEx.Italic)

        Dim font12 As New XFont("Nunito-Regular", 12)
        Dim font12b As New XFont("Nunito-Bold", 12, XFontStyleEx.Bold)
        Dim font12i As New XFont("Nunito-Italic", 12, XFontStyleEx.Italic)

        Dim font13 As New XFont("Nunito-Regular", 13)
        Dim font13b As New XFont("Nunito-Bold", 13, XFontStyleEx.Bold)
        Dim font13i As New XFont("Nunito-Italic", 13, XFontStyleEx.Italic)

        For Each NodeFilho As XElement In rootXmlDestino.Descendants
            If NodeFilho.Name.ToString = "TEXTO" Then

                varMargemEsquerda = "0"
                varMargemTopo = "0"
                varHeight = "20"
                varWidth = "150"
                varConteudo = ""
                varFonteFamilia = "Nunito-Regular"
                varTamanho = "10"
                varEstilo = "Regular"
                varAlinhamento = "Esquerda"
                tf.Alignment = XParagraphAlignment.Left
                ' Only Black and Gray are recognised for Cor; any other name keeps the black brush
                ' set here.
                brush = New XSolidBrush(XBrushes.Black)

                For Each NodeFilhoDtSql As XElement In NodeFilho.Descendants
                    If NodeFilhoDtSql.Name.ToString = "Conteudo" Then
                        varConteudo = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "FonteFamilia" Then
                        varFonteFamilia = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Tamanho" Then
                        varTamanho = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Estilo" Then
                        varEstilo = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Alinhamento" Then
                        varAlinhamento = NodeFilhoDtSql.Value.ToString
                        If varAlinhamento = "Esquerda" Then
                            tf.Alignment = XParagraphAlignment.Left
                        End If
                        If varAlinhamento = "Direita" Then
                            tf.Alignment = XParagraphAlignment.Right
                        End If
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Cor" Then
                        If NodeFilhoDtSql.Value.ToString = "Black" Then
                            brush = New XSolidBrush(XBrushes.Black)
                        End If

                        If NodeFilhoDtSql.Value.ToString = "Gray" Then
                            brush = New XSolidBrush(XBrushes.Gray)
                        End If
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosY" Then
                        varMargemTopo = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosX" Then
                        varMargemEsquerda = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Height" Then
                        varHeight = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Width" Then
                        varWidth = NodeFilhoDtSql.Value.ToString
                    End If
                Next

                'trata retangulo para a posição necessária
                If varAlinhamento = "Esquerda" Then
                    ' This branch parses with ToInt64, so positions and sizes must be whole
                    ' numbers. rect is the same box rounded to Integers and is used only for the
                    ' Testes outline.
                    xRect = New XRect(Convert.ToInt64(varMargemEsquerda) * varFator, Convert.ToInt64(varMargemTopo) * varFator, Convert.ToInt64(varWidth) * varFator, Convert.ToInt64(varHeight) * varFator)
                    rect = New Rectangle(Convert.ToInt32(varMargemEsquerda) * varFator, Convert.ToInt32(varMargemTopo) * varFator, Convert.ToInt32(varWidth) * varFator, Convert.ToInt32(varHeight) * varFator)
                ElseIf varAlinhamento = "Direita" Then
                    ' Direita moves the left edge 2 to the left and narrows the box by 2 after
                    ' scaling, so the right edge ends up 4 further in. Example: PosX 400 and Width
                    ' 100 give 288 to 358.5 instead of 290 to 362.5. Only this branch and Esquerda
                    ' build xRect; any other Alinhamento reuses the previous text's rectangle.
                    xRect = New XRect((Convert.ToInt32(varMargemEsquerda) * varFator) - 2, Convert.ToDouble(varMargemTopo) * varFator, (Convert.ToInt32(varWidth) * varFator) - 2, Convert.ToDouble(varHeight) * varFator)
                    rect = New Rectangle(Convert.ToInt32(varMargemEsquerda) * varFator - 2, Convert.ToInt32(varMargemTopo) * varFator, Convert.ToInt32(varWidth) * varFator - 2, Convert.ToInt32(varHeight) * varFator)
                End If

                'trata estilo e font
                If varEstilo = "Bold" Then
                    font = New XFont(varFonteFamilia, Convert.ToDouble(varTamanho), XFontStyleEx.Bold)
                ElseIf varEstilo = "Italic" Then
                    font = New XFont(varFonteFamilia, Convert.ToDouble(varTamanho), XFontStyleEx.Italic)
                Else
                    font = New XFont(varFonteFamilia, Convert.ToDouble(varTamanho), XFontStyleEx.Regular)
                End If

                ' In Testes mode, the rounded rect is outlined before the text is drawn. The text
                ' itself goes through XTextFormatter, which breaks it into lines within xRect's
                ' width using tf.Alignment.
                If varTipoModo = "Testes" Then
                    pen = New XPen(XColors.Black, 1)
                    gfx.DrawRectangle(pen, New XRect(rect.X, rect.Y, rect.Width, rect.Height))
                End If

                'desenha conteudo do texto
                tf.DrawString(varConteudo, font, brush, xRect)


            End If

            'escreve imagem na relatório pdf
            If NodeFilho.Name.ToString = "IMAGEM" Then

                varMargemEsquerda = "0"
                varMargemTopo = "0"
                varHeight = "20"
                varWidth = "150"

                varPathImagem = ""

                For Each NodeFilhoDtSql As XElement In NodeFilho.Descendants
                    If NodeFilhoDtSql.Name.ToString = "PosX" Then
                        varMargemEsquerda = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosY" Then
                        varMargemTopo = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Height" Then
                        varHeight = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Width" Then
                        varWidth = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Path" Then
                        varPathImagem = NodeFilhoDtSql.Value.ToString
                    End If
                Next

                ' The image box passes through a Rectangle, so the scaled values are rounded to
                ' whole numbers, unlike text boxes. The picture is then drawn stretched to xRect.
                Dim rectImg As New Rectangle(Convert.ToDouble(varMargemEsquerda) * varFator, Convert.ToDouble(varMargemTopo) * varFator, Convert.ToDouble(varWidth) * varFator, Convert.ToDouble(varHeight) * varFator)
                xRect = New XRect(rectImg.X, rectImg.Y, rectImg.Width, rectImg.Height)
                If System.IO.File.Exists(Path_Local(varPathImagem)) Then
                    gfx.DrawImage(XImagem(System.Drawing.Image.FromFile(Path_Local(varPathImagem))), xRect)
                End If
            End If

            'escreve uma linha na relatório
            If NodeFilho.Name.ToString = "LINHA" Then
                Dim varPosXI As String = "0"
                Dim varPosYI As String = "0"
                Dim varPosXF As String = "0"
                Dim varPosYF As String = "0"
                Dim varCor As String = ""
                Dim varCaneta As String = ""

                pen = New XPen(XColors.Black, 1)

                For Each NodeFilhoDtSql As XElement In NodeFilho.Descendants
                    If NodeFilhoDtSql.Name.ToString = "PosXI" Then
                        varPosXI = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosYI" Then
                        varPosYI = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosXF" Then
                        varPosXF = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosYF" Then
                        varPosYF = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Cor" Then
                        varCor = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Caneta" Then
                        varCaneta = NodeFilhoDtSql.Value.ToString
                    End If

                Next

                If (varCor <> "" And varCaneta <> "") Then
                    ' Cor goes through Color.FromName and its ARGB value into XColor. The pen
                    ' width from Caneta is not multiplied by varFator, so a width of 2 stays 2
                    ' while the coordinates shrink.
                    pen = New XPen(XColor.FromArgb(Color.FromName(varCor).ToArgb()), Convert.ToInt32(varCaneta))
                End If

                ' Both end points are scaled. Example: a line from 0,100 to 800,100 is drawn from
                ' 0,72.5 to 580,72.5.
                gfx.DrawLine(pen, Convert.ToInt32(varPosXI) * varFator, Convert.ToInt32(varPosYI) * varFator, Convert.ToInt32(varPosXF) * varFator, Convert.ToInt32(varPosYF) * varFator)
            End If

            If NodeFilho.Name.ToString = "QUADRADO" Then
                Dim varPosXI As String = "0"
                Dim varPosYI As String = "0"
                Dim varPosXF As String = "0"
                Dim varPosYF As String = "0"
                Dim varCor As String = ""
                Dim varCaneta As String = ""

                pen = New XPen(XColors.Black, 1)

                For Each NodeFilhoDtSql As XElement In NodeFilho.Descendants
                    If NodeFilhoDtSql.Name.ToString = "PosXI" Then
                        varPosXI = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosYI" Then
                        varPosYI = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosXF" Then
                        varPosXF = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "PosYF" Then
                        varPosYF = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Cor" Then
                        varCor = NodeFilhoDtSql.Value.ToString
                    End If

                    If NodeFilhoDtSql.Name.ToString = "Caneta" Then
                        varCaneta = NodeFilhoDtSql.Value.ToString
                    End If

                Next

                If (varCor <> "" And varCaneta <> "") Then
                    pen = New XPen(XColor.FromArgb(Color.FromName(varCor).ToArgb()), Convert.ToInt32(varCaneta))
                End If

                ' PosXF and PosYF are the opposite corner (Escreve_QuadradoTAG writes them as page
                ' coordinates, like a LINHA's end), so the rectangle runs between the two points.
                gfx.DrawRectangle(pen, New XRect(New XPoint(Convert.ToInt32(varPosXI) * varFator, Convert.ToInt32(varPosYI) * varFator), New XPoint(Convert.ToInt32(varPosXF) * varFator, Convert.ToInt32(varPosYF) * varFator)))

            End If

        Next

        ' Saving after each page leaves a complete file on disk, which the next call opens to
        ' append its page.
        document.Save(varPathPDFSave)
    End Sub

End Module
