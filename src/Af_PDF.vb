' Turns an HTML report template into a PDF with PDFsharp, filling it from the controls and
' DataGridView rows of an open WinForms form. GeraPDF is the entry point: it parses the template
' through Af_HtmlLeitor, may first run PDF_GetHPDF as a dry layout pass to learn the body height
' and page count, draws the header with Imprime_Cabecalho, then walks the elements after the div
' with id corpo, placing rules, labels, images, boxes, forced page breaks and tables. TableColunas
' reads a table's column, title, grouping and subtotal rows into module-level arrays that the row
' loops then read, so it must run before each table's rows are placed. Positions are PDF points
' read from inline styles through PDFGetStyle, and varTopG carries the running vertical position
' between elements, tables and calls. The Procura_Control_* functions find a named control by
' walking nested containers, and XImagem converts images for drawing.
Option Explicit On
Imports System.IO
Imports PdfSharp

Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Partial Public Module Af_PDF

    ''' <summary>
    ''' X position of the group total and grand total text; TableColunas sets it from the left style
    ''' of a TD in the subtotal row of the table definition, and each total is drawn right-aligned
    ''' in a 200-point box starting there.
    ''' </summary>
    Private varColunaTotalLeft As Integer
    ''' <summary>
    ''' Name of a grid column checked on every record; when its formatted value is the text False
    ''' that record is skipped. TableColunas clears it on each call and fills it from a TD with id
    ''' sel, and PDF_GetHPDF clears it before measuring.
    ''' </summary>
    Private varColunaSel As String
    ''' <summary>
    ''' Vertical step between table lines when no multi-line cell makes a line taller. It is set to
    ''' the table's font-size plus 2 by the callers, replaced by the table's line-height inside
    ''' TableColunas, and taken as 15 while still zero; only PDF_GetHPDF resets it to zero, so in
    ''' GeraPDF a value from an earlier table carries over.
    ''' </summary>
    Private varTabLineHeight As Integer
    ''' <summary>
    ''' Grid column whose value, when it changes from one record to the next, closes a group and
    ''' prints its subtotal; empty means no grouping. TableColunas fills it from the TD of the third
    ''' definition row and clears it on each call.
    ''' </summary>
    Private varColunaAgrupador As String
    ''' <summary>
    ''' Running y position shared by all layout code: relative tops of 999000 and above are offsets
    ''' from it, labels, images and tables push it down, TableColunas leaves it just below a table's
    ''' titles, and PDF_GetHPDF returns it as the measured body height.
    ''' </summary>
    Private varTopG As Int64
    ''' <summary>
    ''' Column layout of the current table: the first index is the line of a record (a BR in the
    ''' column row starts the next line, at most 6 lines), the second is the slot order within that
    ''' line (at most 26 slots); empty slots are skipped when printing.
    ''' </summary>
    Private varColunasNome(5, 25) As String
    Private varColunasTitulo(5, 25) As String
    ''' <summary>
    ''' Explicit width from the TD's width style for the same line and slot; 0 means the grid
    ''' column's own Width is used for both the title and the cells.
    ''' </summary>
    Private varColunasWidth(5, 25) As Integer
    ''' <summary>
    ''' True when the TD has word-wrap: break-word; such cells are measured with MeasureHeight at
    ''' their width and can make the whole record line taller.
    ''' </summary>
    Private varColunasMultiLine(5, 25) As Boolean
    ''' <summary>
    ''' Set from the table's className in TableColunas: a 1 as its second character turns on
    ''' varTabBorder2, a rule drawn along the title area, and a 1 as its fourth turns on
    ''' varTabBorder4, a rule under each record line. Example: className 0101 sets both.
    ''' </summary>
    Private varTabBorder2 As Boolean = False
    Private varTabBorder4 As Boolean = False
    ''' <summary>
    ''' Names of grid columns to total, in the order of the TDs of the subtotal row; the row loops
    ''' sum only the first entry, into varSubTotais(0) and varTotais(0).
    ''' </summary>
    Private varColunasSubtotaisNome(25) As String
    Private varColunasTotaisNome(25) As String

    ''' <summary>
    ''' Manual drawing check: opens an existing PDF for modification, outlines a box and the
    ''' measured wrapped height of a sample text on page 1, draws the text, appends a copy of page 1
    ''' with its own height, and saves the result under another name before opening it with
    ''' Abre_Documento.
    ''' </summary>
    Public Function PDF_Teste()
        Dim varPA As String

        varPA = "C:\TESTE.pdf"
        Dim document As PdfSharp.Pdf.PdfDocument

        ' Modify mode lets the loaded pages be drawn on and the document saved again; Open throws
        ' when the file cannot be read.
        document = PdfSharp.Pdf.IO.PdfReader.Open(varPA, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Modify)
        document.Info.Title = "Relatório"

        'define a primeira página
        Dim page As PdfSharp.Pdf.PdfPage = document.Pages(0)

        'define o objeto desenho no pdf
        Dim gfx As XGraphics

        'pincel 
        Dim pen As New XPen(XColors.Blue, 0.1)
        'retangulo
        Dim rect As XRect

        rect = New XRect(2, 2, 100, 100)

        'carrega o objeto desenho ( página )
        gfx = XGraphics.FromPdfPage(page)

        'desenha o retangulo
        gfx.DrawRectangle(pen, rect)

        Dim varTexto As String = "Measure String Measure String Measure String Measure String Measure String"
        Dim varFontOpt As New XPdfFontOptions(PdfFontEncoding.WinAnsi, PdfFontEmbedding.Always)
        Dim fnt As XFont = New XFont("Arial", 16, XFontStyleEx.Regular, varFontOpt)

        ' The string arguments are converted to the Integer width parameters: the wrapped height
        ' is measured for a 120-point width, and the font size is the one that would fit the text
        ' on one 40-point line.
        Dim varFontHeight As Double = MeasureHeight(gfx, varTexto, fnt, "120")
        Dim varFontSize As Double = MeasureFont(gfx, varTexto, fnt, "40")

        ' The red outline starts at the page origin with the measured wrapped height, so it can be
        ' compared by eye with the text drawn next.
        rect = New XRect(0, 0, 100, varFontHeight)
        pen = New XPen(XColors.Red, 0.1)
        gfx.DrawRectangle(pen, rect)

        gfx.DrawString(varTexto, fnt, XBrushes.Black, New XPoint(0, 0))

        ' A clone of the first page becomes page 2; it then gets its own graphics object and a
        ' height of 500 points, leaving page 1 at its original size.
        document.AddPage(CType(document.Pages(0).Clone, PdfSharp.Pdf.PdfPage))

        page = document.Pages(1)

        gfx = XGraphics.FromPdfPage(page)
        gfx.Save()

        page.Height = 500

        'grava o arquivo
        Dim varArq_Final As String = "C:\TEste2.pdf"
        document.Save(varArq_Final)
        Abre_Documento(varArq_Final)

    End Function
    Public Function PDFPrint()
    End Function

    ''' <summary>
    ''' Estimates how tall text becomes when word-wrapped to width points: words are appended to a
    ''' line until the measured line would exceed width, and that word starts the next line. Each
    ''' line adds the font's measured line height h, and the last one adds 2 more points, so n lines
    ''' give n × h + 2. Example: with h = 11.5, text that fits on one line gives 13.5 and text
    ''' needing three lines gives 36.5. Spaces are the only break points, and empty or blank text
    ''' gives 0.
    ''' </summary>
    Public Function MeasureHeight(ByVal gfx As XGraphics, ByVal text As String, ByVal font As XFont, ByVal width As Integer) As Double
        Dim words As String() = text.Split(New Char() {" "c})
        Dim varTotalHeight As Double = 0
        Dim txt As String = text
        Dim varCharRs As String = ""

        ' Each pass of this loop accounts for one line, with txt holding the words not yet placed.
        Do While Trim(txt) <> ""
            ' The inner Do exists so Exit Do can leave the word loop; it repeats only after every
            ' word of txt has fitted, and by then txt is empty.
            Do
                words = txt.Split(New Char() {" "c})
                varCharRs = ""
                For Each varChar As String In words
                    varCharRs = varCharRs & varChar & " "

                    Dim size As XSize = gfx.MeasureString(varCharRs, font)
                    Dim varSize As Double = size.Width
                    ' The word that makes the line too wide is not yet removed from txt (that
                    ' happens at 113), so it begins the next line. A first word wider than the
                    ' line is kept and fills the line alone.
                    If varSize > width And varCharRs <> varChar & " " Then
                        Exit Do
                    End If
                    ' Reached with txt empty only on that repeat pass, where splitting yields a
                    ' single empty word, so the 2-point end allowance is added and the line height
                    ' follows below.
                    If Trim(txt) = "" Then
                        If varChar <> "" Then
                            varTotalHeight += size.Height
                        Else
                            varTotalHeight += 2
                        End If
                        Exit Do
                    End If
                    ' Drops the placed word and the single space after it from txt; an empty word
                    ' from a double space removes just that one space.
                    txt = Mid(txt, varChar.Length + 2, txt.Length)

                Next
            Loop
            ' Height of the finished line; varCharRs may include the word that overflowed, which
            ' changes the width but not the one-line height.
            Dim size2 As XSize = gfx.MeasureString(varCharRs, font, XStringFormats.TopLeft)
            Dim varSize2 As Double = size2.Height
            varTotalHeight += varSize2

            ' No space left means txt is one last word: it becomes the final line, adding one line
            ' height plus the 2-point allowance, and measuring ends.
            If InStr(txt, " ") = 0 Then
                If txt <> "" Then
                    varTotalHeight += varSize2
                    varTotalHeight += 2
                End If
                Exit Do

            End If

        Loop

        Return varTotalHeight

    End Function

    ''' <summary>
    ''' Tamanho da fonte para o texto caber em uma linha de width pontos. A largura medida cresce
    ''' na proporção do tamanho, por isso o tamanho é reduzido na mesma razão; texto que já cabe
    ''' mantém o tamanho da fonte.
    ''' </summary>
    Public Function MeasureFont(ByVal gfx As XGraphics, ByVal text As String, ByVal font As XFont, ByVal width As Integer) As Double
        Dim varLargura As Double = gfx.MeasureString(text, font).Width
        If varLargura <= width Then Return font.Size
        ' The size is scaled by the ratio of the allowed width to the measured width. Example: a
        ' 16-point font whose text measures 200 wide, with width 40, gives 16 × 40 / 200 = 3.2.
        Return font.Size * width / varLargura
    End Function

    ''' <summary>
    ''' Looks up one property in an inline style of name: value pairs separated by semicolons,
    ''' ignoring case, and returns its value trimmed with every px removed, or an empty string when
    ''' the style is empty or the property is absent. Example: style TOP: 999030px; LEFT: 15px asked
    ''' for left skips the top pair and returns 15. The name must end right at the colon. The result
    ''' has no declared type, so callers convert it to numbers implicitly, and callers that pass
    ''' False test it for an empty string first.
    ''' </summary>
    Public Function PDFGetStyle(ByVal varStyle As String, ByVal varAtt As String, Optional ByVal varMsgErro As Boolean = True)
        If varStyle = "" Then Return ""

        ' A request for padding reads padding-top from the style, so one value stands for the
        ' padding on both sides of a rule.
        If varAtt = "padding" Then varAtt = "padding-top"

        varStyle = varStyle.ToLower
        varAtt = varAtt.ToLower

        ' Each pass compares the name before the first colon with the requested one and otherwise
        ' drops the leading pair; the pair after the last semicolon has none and is checked after
        ' the loop.
        Do While InStr(varStyle, ";") <> 0
            If Mid(varStyle, 1, InStr(varStyle, ":") - 1) = varAtt Then
                varStyle = Mid(varStyle, InStr(varStyle, ":") + 1, 999)
                varStyle = Mid(varStyle, 1, InStr(varStyle, ";") - 1)
                varStyle = varStyle.ToString.Replace("px", "")
                Return Trim(varStyle)
            End If
            ' Trim removes the space after the semicolon, so the next pair's name starts the
            ' string and can match exactly.
            varStyle = Trim(Mid(varStyle, InStr(varStyle, ";") + 1, 999))
        Loop

        ' Last or only pair, which has no closing semicolon; its value runs to the end of the
        ' string.
        If Mid(varStyle, 1, InStr(varStyle, ":") - 1) = varAtt Then
            varStyle = Mid(varStyle, InStr(varStyle, ":") + 1, 999)
            varStyle = Mid(varStyle, 1, 999)
            varStyle = varStyle.ToString.Replace("px", "")
            Return Trim(varStyle)
        End If

        Return ""

    End Function

    ''' <summary>
    ''' Dry run of GeraPDF's body layout: it repeats the element walk and table row placement on its
    ''' own document, which is neither saved nor returned, to learn how far down the body reaches
    ''' and how many pages tables need. It returns the final varTopG and reports the page count
    ''' through varPaginas. Rules and labels only move varTopG here, each relative one by its offset
    ''' plus 15, images are ignored, and group totals advance the position without printing. A
    ''' template page height of 999 is measured on a 99999-point page.
    ''' </summary>
    Private Function PDF_GetHPDF(ByRef varForm As Form, ByVal varPathOrigem As String, ByRef varPaginas As Integer)

        Dim varPaginaH As Int64
        Dim varPaginaW As Int64
        Dim varColunaAgrupador_Valor As String


        ' These values are module-level and keep what the previous report left, so they are reset
        ' before measuring.
        varTopG = 0
        varColunaSel = ""
        varTabLineHeight = 0

        If varPathOrigem = "" Then
            ' Without a template path the report uses Modelo.html under the application's
            ' Relatorios folder, the same default as GeraPDF.
            varPathOrigem = App_Path() & "/Relatorios/Modelo.html"
        End If

        ' The template is read with Encoding.Default and parsed separately here, so this run does
        ' not share a reader with GeraPDF.
        Dim varHtmlModelo As String = System.IO.File.ReadAllText(varPathOrigem, System.Text.Encoding.Default)


        'navegador que será usado para ler o conteudo do html
        Dim varHtmlReader As New Af_HtmlLeitor
        ' Navigate(String.Empty) gives the reader a blank document so that Write can load the
        ' template. The reader (Af_HtmlLeitor) is used to parse the HTML and walk Document.All in document order.
        varHtmlReader.Navigate(String.Empty)
        varHtmlReader.Document.Write(varHtmlModelo)


        'define o objeto geral do PDF
        Dim document As New PdfDocument
        document.Info.Title = "Relatório"

        'pega tamanho e margem
        varPaginaH = 0
        varPaginaW = 0
        ' Page size and bottom margin come from the template through HTML_GetValue; missing or
        ' non-numeric values keep 0, which leaves A4 in place, and 120 points for the margin,
        ' larger than GeraPDF's default of 60.
        If IsNumeric(HTML_GetValue(varHtmlModelo, "#paginaH")) Then varPaginaH = HTML_GetValue(varHtmlModelo, "#paginaH")
        If IsNumeric(HTML_GetValue(varHtmlModelo, "#paginaW")) Then varPaginaW = HTML_GetValue(varHtmlModelo, "#paginaW")
        Dim varMargemR As Integer = 120
        If IsNumeric(HTML_GetValue(varHtmlModelo, "#margemR")) Then varMargemR = HTML_GetValue(varHtmlModelo, "#margemR")

        'adiciona a primeira pagina
        Dim page As PdfPage = document.AddPage
        varPaginas = 1
        'define o tamanho e orientação da pagina
        page.Size = PageSize.A4
        If varPaginaW <> 0 Then page.Width = varPaginaW
        If varPaginaH <> 0 Then page.Height = varPaginaH
        ' With a template height of 999 the measuring page becomes 99999 points tall, so table
        ' rows practically never reach the break test and varTopG ends at the full body height.
        If varPaginaH = "999" Then page.Height = 99999


        'define o objeto desenho no pdf
        Dim gfx As XGraphics
        gfx = XGraphics.FromPdfPage(page)

        Dim varTexto As String
        Dim varFontSize As Double

        'pincel 
        Dim pen As New XPen(XColors.Blue, 0.1)
        Dim pen2 As XPen

        Dim varFontOpt As New XPdfFontOptions(PdfFontEncoding.WinAnsi, PdfFontEmbedding.Always)


        Dim varFont As String = "Arial"   'padrão do pdf
        Dim varFontTam As Int64 = 10   'padrão do pdfs
        Dim varFontSt As String = "regular"   'padrão do pdfs
        Dim varFontAlg As String = "left"   'padrão do pdfs
        Dim varFont2 As New PdfSharp.Drawing.Layout.XTextFormatter(gfx)
        Dim Centro As New XStringFormat
        Centro.Alignment = XStringAlignment.Center

        'define um font generico para não funcionar nenhum objeto
        Dim varFonte As XFont = New XFont(varFont, varFontTam, XFontStyleEx.Regular, varFontOpt)

        'definirá a variavei quando começar o corpo
        Dim varCordenadaLinha As Int64 = 0
        Dim varColunaBorderLeft As Int64 = 0

        Dim varDiv_Corpo As Boolean = False
        Dim varDiv_Corpo_Visible As Boolean = True
        Dim varDiv_Corpo_IF As Af_HtmlElemento
        'loop no corpo design html á procura de divs
        For Each element As Af_HtmlElemento In varHtmlReader.Document.All

            ' Font settings go back to Arial 10 regular for every element, so a table's font-size
            ' only applies while that table element is handled.
            varFontTam = 10
            varFontSt = "regular"
            varFontAlg = "left"
            varFonte = New XFont(varFont, varFontTam, XFontStyleEx.Regular, varFontOpt)

            ' Every DIV first makes content visible again; a div with id if may then hide its
            ' direct children, depending on a control of the form.
            If element.TagName = "DIV" Then
                varDiv_Corpo_Visible = True
                Select Case element.Id
                    Case "corpo"
                        varDiv_Corpo = True

                    Case "if"
                        ' The control name runs from the second character to the first dot.
                        ' Example: inner text [ChkAtivo.Visible=1] names ChkAtivo, the property
                        ' read is visible, and the character after = gives True.
                        Dim varObjeto As String = Mid(element.InnerText, 2, InStr(element.InnerText, ".") - 2)
                        Dim varObjCT As Control = Procura_Control(varForm, varObjeto)
                        If IsNothing(varObjCT) Then
                            ' A control that is not found is only reported; the rest of the div's
                            ' handling is skipped and its children stay visible.
                            MsgBox("<DIV 'if'> Objeto : " & varObjeto & Chr(13) & Chr(10) & "não encontrado nesta tela.", vbInformation, "Aviso")
                            Continue For
                        End If


                        ' The single character after = is converted to Boolean, so 1 means True
                        ' and 0 False. For a visible test the div is hidden when the control's
                        ' Visible differs from that value; a text test hides it when the control's
                        ' Text is blank.
                        Dim varProprie As Boolean = Mid(element.InnerText, InStr(element.InnerText, "=") + 1, 1)
                        Dim varInterObjeto As String = Mid(element.InnerText, 1, InStr(element.InnerText, "=") - 1)
                        varInterObjeto = Mid(varInterObjeto, InStr(element.InnerText, ".") + 1, 999).ToLower

                        If varInterObjeto = "visible" Then
                            If varObjCT.Visible <> varProprie Then
                                varDiv_Corpo_Visible = False
                                varDiv_Corpo_IF = element
                            End If
                        End If
                        If varInterObjeto = "text" Then
                            If Trim(varObjCT.Text) = "" Then
                                varDiv_Corpo_Visible = False
                                varDiv_Corpo_IF = element
                            End If
                        End If

                End Select
            End If


            'controla a exibição das linhas conforme o valor do controle do form

            'se esta dentro de um div que ja não deve imprimir então esquece
            If IsNothing(varDiv_Corpo_IF) = False Then
                ' Only elements whose direct parent has the id of the recorded if div are skipped,
                ' and only until another DIV resets visibility; because such divs share the id if,
                ' the test matches by id, not by the element itself.
                If element.Parent.Id = varDiv_Corpo_IF.Id AndAlso varDiv_Corpo_Visible = False Then
                    'está dentro mas não deve exibir, desconsidera ele
                    Continue For
                End If
            End If


            ' Nothing is laid out until the div with id corpo is seen; every element after it in
            ' document order is treated as body.
            If varDiv_Corpo Then

                If element.TagName = "HR" Then
                    ' A top of 999000 or more is relative: the element lands at varTopG plus (top
                    ' − 999015) and reserves 15 points after it. Example: varTopG 200 and top
                    ' 999035 place it at 220 and move varTopG to 235.
                    Dim varCordenada As Int64 = PDFGetStyle(element.Style, "top")
                    If varCordenada >= 999000 Then
                        varCordenada = varCordenada - 999015
                        varCordenada = varTopG + varCordenada
                        varTopG = varCordenada + 15
                    End If
                End If


                If element.TagName = "LABEL" Then
                    ' Same relative rule as for rules; label height does not count here, while in
                    ' GeraPDF a drawn label then moves varTopG to its own bottom.
                    Dim varCordenada As Int64 = PDFGetStyle(element.Style, "top")
                    If varCordenada >= 999000 Then
                        varCordenada = varCordenada - 999015
                        varCordenada = varTopG + varCordenada
                        varTopG = varCordenada + 15
                    End If
                End If

                If element.TagName = "TABLE" Then
                    Dim varCordenadaTop As Int64 = PDFGetStyle(element.Style, "top")
                    Dim varCordenadaLeft As Int64 = PDFGetStyle(element.Style, "left")
                    ' A font-size on the table sets the cell font and a row step of size + 2
                    ' before TableColunas runs, which may then replace the step with the table's
                    ' line-height. Example: font-size 8px gives a 10-point step.
                    Dim varFont_TABS As Object = PDFGetStyle(element.Style, "font-size", False)
                    If varFont_TABS <> "" Then
                        varFonte = New XFont(varFont, varFont_TABS, XFontStyleEx.Regular, varFontOpt)
                        varTabLineHeight = varFont_TABS + 2
                    End If
                    If varCordenadaTop >= 999000 Then
                        varCordenadaTop = varCordenadaTop - 999015
                        varCordenadaTop = varTopG + varCordenadaTop
                    End If
                    varCordenadaTop += 5
                    ' Left edge of the table; each record line restarts its columns from here.
                    varColunaBorderLeft = varCordenadaLeft

                    Dim varLarguraDefault As Int64 = 10
                    Dim varLarguraAutoR As Int64 = 100

                    Dim varTableId As String = element.Id

                    ' TableColunas reads the definition rows into the module arrays, draws the
                    ' titles and leaves varTopG just below them; the row loop below depends on all
                    ' of that state.
                    Dim varObjTable As DataGridView = Procura_DataGridView(varForm, varTableId)
                    TableColunas(varPathOrigem, varTableId, gfx, varObjTable)
                    If varTabLineHeight = 0 Then varTabLineHeight = 15

                    ' Without the grid the measuring run ends here and returns nothing, with
                    ' varPaginas at the count reached so far.
                    If IsNothing(varObjTable) Then
                        MsgBox("Não foi possível encontrar na tela a datagridview solicitada : " & vbCrLf & varTableId, MsgBoxStyle.Critical, "Erro no relatório")
                        Exit Function
                    End If

                    'guarda os valores de subtoais por coluna
                    Dim varSubTotais(10) As Double
                    Dim varTotais(10) As Double
                    varColunaAgrupador_Valor = Nothing
                    Dim varColunas As Integer = 0
                    ' Counts the record lines defined: consecutive lines whose first slot has a
                    ' name, starting at index 0, at most 6.
                    For varNr As Integer = 0 To 5
                        Try
                            If varColunasNome(varNr, 0) = "" Then
                                Exit For
                            End If
                            varColunas += 1
                        Catch ex As Exception
                            Exit For
                        End Try
                    Next


                    ' Rows start one step below the position TableColunas left in varTopG;
                    ' varCordenadaLinha keeps that start so a new page restarts rows at the same
                    ' height.
                    varCordenadaTop = varTopG + varTabLineHeight
                    varCordenadaLinha = varTopG + varTabLineHeight

                    'loop no corpo da grid
                    For varRow As Integer = 0 To varObjTable.Rows.Count - 1

                        'loop nas colunas processadas no tableColunas
                        For varColunaC As Integer = 0 To varColunas - 1

                            ' Each record line restarts at the table's left edge; a grid row is
                            ' printed as varColunas such lines before the page-end test, so a
                            ' record is never split across pages.
                            varCordenadaLeft = varColunaBorderLeft

                            'se tiver sido definido uma coluna de controle de quais linhas (baseado em campo boolean) devem aparecer
                            If varColunaSel <> "" Then
                                ' The formatted text is compared with False as a string, so only a
                                ' cell showing False skips; the same test skips every line of that
                                ' record.
                                If varObjTable.Rows(varRow).Cells(varColunaSel).FormattedValue.ToString = False Then
                                    'não deve desenhar esta linha
                                    Continue For
                                End If
                            End If

                            ' Grouping compares each record's text in varColunaAgrupador with the
                            ' current group value; the first record opens the first group with its
                            ' value as both subtotal and grand total.
                            If varColunaAgrupador <> "" Then
                                'se foi definido uma coluna para agrupar valores
                                If varColunaAgrupador_Valor Is Nothing Then
                                    'nunca processou, então este é o primeiro valor do agrupamento
                                    'grava o primeiro valor de agrupamento
                                    varColunaAgrupador_Valor = varObjTable.Rows(varRow).Cells(varColunaAgrupador).FormattedValue.ToString
                                    ' The multiplication by 1 converts the formatted cell text to
                                    ' a number; text that is not numeric makes it throw.
                                    varSubTotais(0) = varObjTable.Rows(varRow).Cells(varColunasSubtotaisNome(0)).FormattedValue.ToString * 1
                                    varTotais(0) = varObjTable.Rows(varRow).Cells(varColunasSubtotaisNome(0)).FormattedValue.ToString * 1

                                Else
                                    ' A change of group value closes the previous group: here its
                                    ' total is not printed but two row steps are skipped, the same
                                    ' space GeraPDF uses to print it, and the new group starts
                                    ' from this record's value while the grand total keeps adding.
                                    If varColunaAgrupador_Valor <> varObjTable.Rows(varRow).Cells(varColunaAgrupador).FormattedValue.ToString Then

                                        'imprime o valor do agrupamento
                                        varTexto = "TOTAL : " & Format(varSubTotais(0), "#,##0.00")
                                        Dim varRectStr As New XRect(varColunaTotalLeft, varCordenadaTop, 200, 10)
                                        Centro = New XStringFormat
                                        Centro.Alignment = XStringAlignment.Far
                                        varCordenadaTop += varTabLineHeight

                                        varCordenadaTop += varTabLineHeight


                                        'pula uma linha para o proximo valor de agrupamento
                                        varColunaAgrupador_Valor = varObjTable.Rows(varRow).Cells(varColunaAgrupador).FormattedValue.ToString
                                        varSubTotais(0) = varObjTable.Rows(varRow).Cells(varColunasSubtotaisNome(0)).FormattedValue.ToString * 1
                                        varTotais(0) += varObjTable.Rows(varRow).Cells(varColunasSubtotaisNome(0)).FormattedValue.ToString * 1
                                    Else
                                        'é o mesmo então só acumula
                                        varSubTotais(0) += varObjTable.Rows(varRow).Cells(varColunasSubtotaisNome(0)).FormattedValue.ToString * 1
                                        varTotais(0) += varObjTable.Rows(varRow).Cells(varColunasSubtotaisNome(0)).FormattedValue.ToString * 1
                                    End If
                                End If
                            End If

                            ' Columns are placed in slot order: for each slot the grid is searched
                            ' for a column of that name, the cell is placed and x moves by its
                            ' width plus 3; a slot naming no grid column is passed over without
                            ' moving x. Example: left 20 with widths 50 and 80 places cells at 20
                            ' and 73, and a third at 156.
                            Dim varLinhaMaiorHeight As Double = 0
                            Dim varLinhaImprimiu As Boolean = False
                            ' loop nas colunas da grid para achar o valor correspondente
                            For varColunaId As Integer = 0 To 25

                                For varColunaTab As Integer = 0 To varObjTable.Columns.Count - 1
                                    'percorre todas as colunas do form relatorio
                                    If varColunasNome(varColunaC, varColunaId) = "" Then
                                        Continue For
                                    End If

                                    If varObjTable.Columns(varColunaTab).Name = varColunasNome(varColunaC, varColunaId) Then


                                        'se ela existir e sua ordem for igual no html então faz o posicionamento
                                        varLarguraAutoR = varObjTable.Columns(varColunaTab).Width
                                        If varColunasWidth(varColunaC, varColunaId) > 0 Then
                                            varLarguraAutoR = varColunasWidth(varColunaC, varColunaId)
                                        End If

                                        ' Cells are 10 points tall unless multi-line; left-aligned
                                        ' text goes through XTextFormatter, while right and center
                                        ' alignments only set the format here and draw nothing.
                                        Dim varRect As New XRect(varCordenadaLeft, varCordenadaTop, varLarguraAutoR, varLarguraDefault)
                                        varTexto = varObjTable.Rows(varRow).Cells(varColunaTab).FormattedValue.ToString
                                        If varTexto <> "" Then varLinhaImprimiu = True
                                        varFontAlg = "left"
                                        If varObjTable.Columns(varColunaTab).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then varFontAlg = "center"
                                        If varObjTable.Columns(varColunaTab).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then varFontAlg = "right"
                                        ' Multi-line cells are measured with MeasureHeight at the
                                        ' cell width; the tallest one decides the record line's
                                        ' height, and in Testes mode its box is outlined in blue.
                                        If varColunasMultiLine(varColunaC, varColunaId) Then
                                            'se for alocação do texto deve recalcular o tamanho do retangulo com o multiline
                                            'retorna e aplica o multiline
                                            Dim varRectHeight As Double = MeasureHeight(gfx, varTexto, varFonte, varRect.Width)
                                            If varRectHeight > varLinhaMaiorHeight Then varLinhaMaiorHeight = varRectHeight
                                            varRect = New XRect(varRect.X, varRect.Y, varRect.Width, varRectHeight)
                                            If My.Forms.f_Sobre.LblModo.Text = "Testes" Then
                                                gfx.DrawRectangle(pen, varRect)
                                            End If
                                        End If
                                        If varFontAlg = "left" Then varFont2.DrawString(varTexto, varFonte, XBrushes.Black, varRect, XStringFormats.TopLeft)
                                        If varFontAlg = "right" Then
                                            Centro = New XStringFormat
                                            Centro.Alignment = XStringAlignment.Far
                                        End If
                                        If varFontAlg = "center" Then
                                            Centro = New XStringFormat
                                            Centro.Alignment = XStringAlignment.Center
                                        End If
                                        varCordenadaLeft = varCordenadaLeft + (3 + varLarguraAutoR)
                                        Exit For
                                    End If
                                Next
                            Next
                            ' A line advances by its tallest multi-line cell, otherwise by one row
                            ' step only if some cell had text, so a line of blank cells takes no
                            ' space.
                            If varLinhaMaiorHeight > 0 Then
                                varCordenadaTop = varCordenadaTop + varLinhaMaiorHeight
                            Else
                                If varLinhaImprimiu Then varCordenadaTop = varCordenadaTop + varTabLineHeight
                            End If
                        Next

                        'verifica se a pagina já ta chegando ao fim
                        If varCordenadaTop >= page.Height - varMargemR Then
                            ' A record that ends at or below page height minus margin closes the
                            ' page; rows restart at varCordenadaLinha on a new page that gets the
                            ' template size.
                            varCordenadaTop = varCordenadaLinha
                            'página acabou então cria nova pagina
                            varPaginas += 1
                            ' varPaginas counts the pages for the caller, which GeraPDF later
                            ' shows as #Paginas.
                            page = document.AddPage
                            page.Size = PageSize.A4
                            'define o tamanho e orientação da pagina
                            If varPaginaW <> 0 Then page.Width = varPaginaW
                            If varPaginaH <> 0 Then page.Height = varPaginaH

                            'define o objeto desenho no pdf
                            gfx = XGraphics.FromPdfPage(page)
                            varFont2 = New PdfSharp.Drawing.Layout.XTextFormatter(gfx)

                            ' DoEvents processes pending window messages so the form keeps
                            ' responding during long reports.
                            Application.DoEvents()

                            ' The header is redrawn on the new page with page numbers 0, since the
                            ' total is not known during this run; TableColunas then reparses the
                            ' template and draws the column titles again.
                            Imprime_Cabecalho(gfx, varHtmlReader, varForm, 0, 0)
                            'copia o conteudo da coluna (string) para o vetor

                            TableColunas(varPathOrigem, varTableId, gfx, varObjTable)
                        End If

                    Next

                    ' The last group's subtotal and the grand total are not printed here, but the
                    ' same two row steps are added so the measured height matches GeraPDF's
                    ' layout.
                    If varColunaAgrupador <> "" Then
                        'imprime o valor do ultimo agrupamento
                        varTexto = "TOTAL : " & Format(varSubTotais(0), "#,##0.00")
                        Dim varRectStr As New XRect(varColunaTotalLeft, varCordenadaTop, 200, 10)
                        Centro = New XStringFormat
                        Centro.Alignment = XStringAlignment.Far

                        varTexto = "TOTAL GERAL : " & Format(varTotais(0), "#,##0.00")
                        varCordenadaTop += varTabLineHeight
                        varCordenadaTop += varTabLineHeight
                        varRectStr = New XRect(varColunaTotalLeft, varCordenadaTop, 200, 10)
                        Centro.Alignment = XStringAlignment.Far

                    End If

                    'define a coordenada top como a work gerar
                    varTopG = varCordenadaTop - varTabLineHeight

                End If
            End If
        Next

        'termina o for de colunas para pegar o top gerado
        Return varTopG


    End Function

    ''' <summary>
    ''' Builds the report PDF for varForm from an HTML template (Modelo.html under the application
    ''' folder when none is given), saves it beside the template with html replaced by PDF, and then
    ''' opens it or, for the default template only, sends it to PDF_Print2. A template height of 999
    ''' first runs PDF_GetHPDF to size the page to the body, and a second dry run counts pages for
    ''' #Paginas before the first header is drawn. Body elements are handled in document order after
    ''' the corpo div, with varTopG linking relative positions.
    ''' </summary>
    Public Function GeraPDF(ByRef varForm As Form, ByVal varPathOrigem As String, ByVal varVisualizar As Boolean)
        Dim varPaginaH As Int64
        Dim varPaginaW As Int64
        Dim varColunaAgrupador_Valor As String

        If varPathOrigem = "" Then
            varPathOrigem = App_Path() & "/Relatorios/Modelo.html"
        End If


        ' A missing template is reported and nothing is generated; the function returns nothing.
        If File.Exists(Path_Local(varPathOrigem)) = False Then
            MsgBox("Não foi possível encontrar o modelo de relatório : " & vbCrLf & varPathOrigem, MsgBoxStyle.Critical, "Erro no relatório")
            Exit Function
        End If


        ' The template is read with Encoding.Default and written into a blank reader document, as
        ' in the other readers of this module.
        Dim varHtmlModelo As String = System.IO.File.ReadAllText(varPathOrigem, System.Text.Encoding.Default)


        'navegador que será usado para ler o conteudo do html
        Dim varHtmlReader As New Af_HtmlLeitor
        varHtmlReader.Navigate(String.Empty)
        varHtmlReader.Document.Write(varHtmlModelo)


        'define o objeto geral do PDF
        Dim document As New PdfDocument
        document.Info.Title = "Relatório"

        'pega tamanho e margem
        varPaginaH = 0
        varPaginaW = 0
        ' Zero height or width keeps A4 for that dimension, and the bottom margin defaults to 60
        ' points.
        If IsNumeric(HTML_GetValue(varHtmlModelo, "#paginaH")) Then varPaginaH = HTML_GetValue(varHtmlModelo, "#paginaH")
        If IsNumeric(HTML_GetValue(varHtmlModelo, "#paginaW")) Then varPaginaW = HTML_GetValue(varHtmlModelo, "#paginaW")
        Dim varMargemR As Integer = 60
        If IsNumeric(HTML_GetValue(varHtmlModelo, "#margemR")) Then varMargemR = HTML_GetValue(varHtmlModelo, "#margemR")

        'adiciona a primeira pagina
        'define o objeto desenho no pdf
        Dim gfx As XGraphics
        Dim page As PdfPage
        Dim varOculta_RodeTotais As Boolean = False

        page = document.AddPage
        'define o tamanho e orientação da pagina
        page.Size = PageSize.A4

        If varPaginaW <> 0 Then page.Width = varPaginaW
        If varPaginaH <> 0 Then page.Height = varPaginaH

        gfx = XGraphics.FromPdfPage(page)

        ' With a template height of 999 the measured body end from PDF_GetHPDF replaces
        ' varPaginaH. When BancoDados.varSistemaVersao is prime, a body taller than 270 + margin +
        ' 75 gets a 270-point first page and later pages every 270 points, otherwise one page of
        ' body + margin + 75; with other values the page keeps its 999-point height. Example:
        ' margin 60 and a body of 300 give one page of 435 points.
        If varPaginaH = 999 Then

            ' The literal 0 is passed ByRef through a temporary, so this run's page count is
            ' discarded and only the height is kept.
            varPaginaH = PDF_GetHPDF(varForm, varPathOrigem, 0)
            If BancoDados.varSistemaVersao = "prime" Then
                If varPaginaH > (270 + varMargemR + 75) Then
                    page.Height = 270
                Else
                    page.Height = varPaginaH + varMargemR + 75
                End If
                ' Set only in that sized mode; the table loop then breaks pages every 270 points
                ' without headers instead of testing the page height.
                varOculta_RodeTotais = True
            End If
        End If

        Dim varTexto As String
        Dim varFontSize As Double

        'pincel 
        Dim pen As New XPen(XColors.Blue, 0.1)
        Dim pen2 As XPen

        Dim varFontOpt As New XPdfFontOptions(PdfFontEncoding.WinAnsi, PdfFontEmbedding.Always)


        Dim varFont As String = "Arial"   'padrão do pdfs
        Dim varFontTam As Int64 = 10   'padrão do pdfs
        Dim varFontSt As String = "regular"   'padrão do pdfs
        Dim varFontAlg As String = "left"   'padrão do pdfs
        Dim varFont2 As New PdfSharp.Drawing.Layout.XTextFormatter(gfx)
        Dim Centro As New XStringFormat
        Centro.Alignment = XStringAlignment.Center

        'define um font generico para não funcionar nenhum objeto
        Dim varFonte As XFont = New XFont(varFont, varFontTam, XFontStyleEx.Regular, varFontOpt)

        'definirá a variavei quando começar o corpo
        Dim varCordenadaLinha As Int64 = 0
        Dim varColunaBorderLeft As Int64 = 0

        ' varPaginaAtual numbers pages as they are created; varPaginasAuto receives the total from
        ' the dry run below.
        Dim varPaginaAtual As Integer = 1
        Dim varPaginasAuto As Integer = 1

        ' This second dry run only fills varPaginasAuto for "#Paginas", so it must run before the
        ' header is drawn. It leaves varTopG at the measured body end, so the body starts again
        ' from 0, as the dry run did.
        PDF_GetHPDF(varForm, varPathOrigem, varPaginasAuto)
        varTopG = 0
        ' The first page's header gets page 1 of the counted total; later headers are drawn only
        ' when a table overflows in normal paging.
        Imprime_Cabecalho(gfx, varHtmlReader, varForm, varPaginaAtual, varPaginasAuto)

        Dim varDiv_Corpo As Boolean = False
        Dim varDiv_Corpo_Visible As Boolean = True

        ' Same if-div visibility rules as in PDF_GetHPDF: a hidden if div skips its direct
        ' children until the next DIV.
        Dim varDiv_Corpo_IF As Af_HtmlElemento
        'loop no corpo design html á procura de divs
        For Each element As Af_HtmlElemento In varHtmlReader.Document.All

            ' Font settings go back to Arial 10 regular for each element, so label and table fonts
            ' never carry over.
            varFontTam = 10
            varFontSt = "regular"
            varFontAlg = "left"
            varFonte = New XFont(varFont, varFontTam, XFontStyleEx.Regular, varFontOpt)

            If element.TagName = "DIV" Then
                varDiv_Corpo_Visible = True
                Select Case element.Id
                    Case "corpo"
                        varDiv_Corpo = True

                    Case "if"
                        Dim varObjeto As String = Mid(element.InnerText, 2, InStr(element.InnerText, ".") - 2)
                        Dim varObjCT As Control = Procura_Control(varForm, varObjeto)
                        If IsNothing(varObjCT) Then
                            MsgBox("<DIV 'if'> Objeto : " & varObjeto & Chr(13) & Chr(10) & "não encontrado nesta tela.", vbInformation, "Aviso")
                            Continue For
                        End If


                        Dim varProprie As Boolean = Mid(element.InnerText, InStr(element.InnerText, "=") + 1, 1)
                        Dim varInterObjeto As String = Mid(element.InnerText, 1, InStr(element.InnerText, "=") - 1)
                        varInterObjeto = Mid(varInterObjeto, InStr(element.InnerText, ".") + 1, 999).ToLower

                        If varInterObjeto = "visible" Then
                            If varObjCT.Visible <> varProprie Then
                                varDiv_Corpo_Visible = False
                                varDiv_Corpo_IF = element
                            End If
                        End If
                        If varInterObjeto = "text" Then
                            If Trim(varObjCT.Text) = "" Then
                                varDiv_Corpo_Visible = False
                                varDiv_Corpo_IF = element
                            End If
                        End If

                End Select
            End If


            'controla a exibição das linhas conforme o valor do controle do form

            'se esta dentro de um div que ja não deve imprimir então esquece
            If IsNothing(varDiv_Corpo_IF) = False Then
                If element.Parent.Id = varDiv_Corpo_IF.Id AndAlso varDiv_Corpo_Visible = False Then
                    'está dentro mas não deve exibir, desconsidera ele
                    Continue For
                End If
            End If


            If varDiv_Corpo Then

                If element.TagName = "HR" Then
                    'desenha a linha
                    pen2 = New XPen(XColors.Black, 0.1)
                    ' A relative rule uses the shared rule: offset from varTopG, then 15 points
                    ' reserved below it.
                    Dim varCordenada As Int64 = PDFGetStyle(element.Style, "top")
                    If varCordenada >= 999000 Then
                        varCordenada = varCordenada - 999015
                        varCordenada = varTopG + varCordenada
                        varTopG = varCordenada + 15
                    End If

                    ' The rule spans the page width minus the padding on both sides, starting at
                    ' the padding, 0.1 point tall; padding defaults to 15. Example: an A4 page 595
                    ' wide with padding 20 gives a rule from 20 that is 555 long.
                    Dim varPadding As String = PDFGetStyle(element.Style, "padding", False)
                    If varPadding = "" Then varPadding = "15"
                    Dim varRectHR As New XRect(varPadding * 1, varCordenada, gfx.PageSize.Width - (varPadding * 2), 0.1)
                    gfx.DrawRectangle(pen2, varRectHR)

                End If


                ' Label text comes from a placeholder id (#Empresa.* from varVG_Empresa, or #Data,
                ' #DataHora, #Hora and #DataExtenso from the current time), from the element's own
                ' text when the id is text, or from a form control when the id starts with &; any
                ' other id gives no text, and the label is then neither drawn nor moves varTopG.
                If element.TagName = "LABEL" Then

                    Dim varCordenada As Int64 = PDFGetStyle(element.Style, "top")

                    ' A relative top follows the shared rule; a drawn label later moves varTopG to
                    ' its own bottom, replacing the 15-point reservation.
                    If varCordenada >= 999000 Then
                        varCordenada = varCordenada - 999015
                        varCordenada = varTopG + varCordenada
                        varTopG = varCordenada + 15

                    End If

                    Dim varCordenadaLeft As Int64 = PDFGetStyle(element.Style, "left")
                    Dim varAltura As Int64 = PDFGetStyle(element.Style, "height")
                    Dim varLargura As Int64 = PDFGetStyle(element.Style, "width")
                    Dim varRect As New XRect(varCordenadaLeft, varCordenada, varLargura, varAltura)

                    'pega o testo de exibição
                    Dim varTextoLabel As String = ""

                    If element.Id = "#Empresa.Loja" Then varTextoLabel = varVG_Empresa.CodigoLoja
                    If element.Id = "#Empresa.RazaoSocial" Then varTextoLabel = varVG_Empresa.Nome
                    If element.Id = "#Empresa.NomeFantasia" Then varTextoLabel = varVG_Empresa.NomeFantasia
                    If element.Id = "#Empresa.Endereco" Then varTextoLabel = varVG_Empresa.End_Rua & ", " & varVG_Empresa.End_Numero
                    If element.Id = "#Empresa.Municipio" Then varTextoLabel = varVG_Empresa.Municipio & " - " & varVG_Empresa.UF
                    If element.Id = "#Empresa.CEP" Then varTextoLabel = varVG_Empresa.CEP
                    If element.Id = "#Empresa.Telefone" Then varTextoLabel = varVG_Empresa.Telefone
                    If element.Id = "#Empresa.CNPJ" Then varTextoLabel = varVG_Empresa.CNPJ
                    If element.Id = "#Empresa.IE" Then varTextoLabel = varVG_Empresa.InscricaoEstadual
                    If element.Id = "#Empresa.Site" Then varTextoLabel = varVG_Empresa.Site
                    If element.Id = "#Empresa.Email" Then varTextoLabel = varVG_Empresa.E_mail

                    If element.Id = "#DataExtenso" Then varTextoLabel = Date.Now.ToLongDateString
                    If element.Id = "#Data" Then varTextoLabel = Format(Date.Now, "dd/MM/yyyy")
                    If element.Id = "#DataHora" Then varTextoLabel = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
                    If element.Id = "#Hora" Then varTextoLabel = Format(Date.Now, "HH:mm:ss")
                    If element.Id = "text" Then varTextoLabel = element.OuterText

                    ' The control name is the part between & and the first dot, found with
                    ' Procura_Control. Example: &GrdPre.pre_ven looks up GrdPre and, since it is a
                    ' grid, reads column pre_ven of its current row.
                    If LeftPN(element.Id, 1) = "&" Then
                        'se for label de controle terá a instrução entre & e .
                        'ex.: &PortExe.Text
                        'As instruções podem ser de input / label / combo / master / grade
                        'a label será substituido pelo valor do input, 
                        'pode ser Text / SelectedValue / ButtonTitle ( ex. nas comaos da master que podem mudar o titulo ) 

                        Dim varObjetoNome As String = Mid(element.Id, 2, 99)

                        If InStr(varObjetoNome, ".") Then
                            varObjetoNome = LeftPN(varObjetoNome, (InStr(varObjetoNome, ".") - 1))
                        End If

                        ' A control of none of the handled types, or no control at all, leaves the
                        ' label text empty, so nothing is drawn.
                        Dim varCtrlObj As Control = Procura_Control(varForm, varObjetoNome)
                        ' An unchecked DateTimePicker prints --/--/----; a Custom format uses
                        ' CustomFormat, otherwise Value is converted to text by Visual Basic's
                        ' date conversion. Any error prints the control name and shows a message.
                        If TypeOf varCtrlObj Is DateTimePicker Then
                            Dim varObjCtrl As DateTimePicker = varCtrlObj

                            Try
                                If varObjCtrl.Checked Then
                                    If varObjCtrl.Format = DateTimePickerFormat.Custom Then
                                        varTextoLabel = Format(varObjCtrl.Value, varObjCtrl.CustomFormat)
                                    Else
                                        varTextoLabel = varObjCtrl.Value
                                    End If
                                Else
                                    varTextoLabel = "--/--/----"
                                End If
                            Catch ex As Exception
                                varTextoLabel = varObjetoNome
                                MsgBox("Objeto : " & varObjetoNome & " não encontrado na tela.", vbInformation, "Aviso")
                            End Try
                        End If
                        ' Label, TextBox, MaskedTextBox and ComboBox controls give their Text; a
                        ' failure prints the control name instead.
                        If TypeOf varCtrlObj Is Label Or TypeOf varCtrlObj Is TextBox Or TypeOf varCtrlObj Is MaskedTextBox Or TypeOf varCtrlObj Is ComboBox Then
                            Try
                                varTextoLabel = varCtrlObj.Text
                            Catch ex As Exception
                                varTextoLabel = varObjetoNome
                                MsgBox("Objeto : " & varObjetoNome & " não encontrado na tela.", vbInformation, "Aviso")
                            End Try
                            ' Text from the ◘ character on is cut off and the rest trimmed, so
                            ' only the part before it is printed.
                            If InStr(varTextoLabel, "◘") Then varTextoLabel = Trim(Mid(varTextoLabel, 1, InStr(varTextoLabel, "◘") - 1))
                        End If
                        If TypeOf varCtrlObj Is DataGridView Then
                            'se for grade deve vir o nome da coluna
                            'ex.: &GrdPre.pre_ven
                            'será significa que está pegando o valor de pre_ven da linha corrente na grade GrdPre
                            Try
                                Dim varCelulaNome As String = Mid(element.Id, InStr(element.Id, ".") + 1, 99)

                                Dim varObjGrid As DataGridView = varCtrlObj
                                ' Reads the named cell of the grid's current row; with no current
                                ' row or an unknown column the error is caught, the control name
                                ' is printed and the missing column is reported.
                                varTextoLabel = varObjGrid.Rows(varObjGrid.CurrentRow.Index).Cells(varCelulaNome).FormattedValue
                            Catch ex As Exception
                                varTextoLabel = varObjetoNome
                                MsgBox("Coluna : " & Mid(element.Id, InStr(element.Id, ".") + 1, 99) & " não encontrado na grade.", vbInformation, "Aviso")
                            End Try
                        End If
                    End If

                    ' font-size and font-weight come from the label's style; only the value bold
                    ' gives a bold font.
                    varFontTam = PDFGetStyle(element.Style, "font-size")
                    varFontSt = PDFGetStyle(element.Style, "font-weight")

                    If varFontSt = "bold" Then
                        varFonte = New XFont(varFont, varFontTam, XFontStyleEx.Bold, varFontOpt)
                    Else
                        varFonte = New XFont(varFont, varFontTam, XFontStyleEx.Regular, varFontOpt)
                    End If

                    If varTextoLabel <> "" Then
                        'novo codigo para controlar o quadro corpo que da estouro na pagina
                        If PDFGetStyle(element.Style, "word-wrap", False) = "break-word" Then
                            ' A label with word-wrap: break-word gets its box height from
                            ' MeasureHeight, so the varTopG set below reflects the wrapped text;
                            ' otherwise the style height is kept.
                            Dim varRectHeight As Double = MeasureHeight(gfx, varTextoLabel, varFonte, varRect.Width)
                            varRect = New XRect(varRect.X, varRect.Y, varRect.Width, varRectHeight)
                        End If
                        If My.Forms.f_Sobre.LblModo.Text = "Testes" Then

                            gfx.DrawRectangle(pen, varRect)
                        End If

                        ' Only left, right and center draw; a label with no text-align, or another
                        ' value, prints nothing yet still moves varTopG. Left uses XTextFormatter,
                        ' which wraps within the box width, while right and center use a single
                        ' DrawString with the shared XStringFormat.
                        varFontAlg = PDFGetStyle(element.Style, "text-align")
                        If varFontAlg = "left" Then varFont2.DrawString(varTextoLabel, varFonte, XBrushes.Black, varRect, XStringFormats.TopLeft)
                        If varFontAlg = "right" Then
                            Centro.Alignment = XStringAlignment.Far
                            gfx.DrawString(varTextoLabel, varFonte, XBrushes.Black, varRect, Centro)
                        End If
                        If varFontAlg = "center" Then
                            Centro.Alignment = XStringAlignment.Center
                            gfx.DrawString(varTextoLabel, varFonte, XBrushes.Black, varRect, Centro)
                        End If

                        ' varTopG becomes the label's bottom. Example: top 120 and a box 14 tall
                        ' leave varTopG at 134, so the next relative element is measured from
                        ' there.
                        varTopG = varRect.Top + varRect.Height
                    End If


                End If


                If element.TagName = "IMG" Then


                    Dim varCordenada As Int64 = PDFGetStyle(element.Style, "top")
                    Dim varCordenadaLeft As Int64 = PDFGetStyle(element.Style, "left")
                    Dim varAltura As Int64 = PDFGetStyle(element.Style, "height")
                    Dim varLargura As Int64 = PDFGetStyle(element.Style, "width")

                    ' A relative image reserves its own height below it instead of 15 points.
                    ' Example: varTopG 300, top 999025 and height 40 place it at 310 and move
                    ' varTopG to 350.
                    If varCordenada >= 999000 Then
                        varCordenada = varCordenada - 999015
                        varCordenada = varTopG + varCordenada

                        varTopG = varCordenada + (varAltura)
                    End If

                    ' The src attribute is used as a file path after removing about: and replacing
                    ' ..\ with the application folder.
                    Dim varSrcFile As String = element.GetAttribute("src").ToString.Replace("about:", "")
                    varSrcFile = varSrcFile.Replace("..\", App_Path() & "\")

                    ' Only images with id #file are loaded and drawn; a file that fails to load is
                    ' skipped with no message, and a loaded image is disposed right after drawing.
                    If element.Id = "#file" Then
                        'se for o importador então só importa uma vez
                        Dim varImg As Image = Nothing
                        Try
                            varImg = Image.FromFile(varSrcFile)
                        Catch ex As Exception
                        End Try
                        If IsNothing(varImg) = False Then
                            gfx.DrawImage(XImagem(varImg), varCordenadaLeft, varCordenada, varLargura, varAltura)
                        End If
                        If IsNothing(varImg) = False Then
                            varImg.Dispose()
                        End If
                        varImg = Nothing


                    End If


                    Dim varRect As New XRect(varCordenadaLeft, varCordenada, varLargura, varAltura)
                    If My.Forms.f_Sobre.LblModo.Text = "Testes" Then
                        gfx.DrawRectangle(pen, varRect)
                    End If

                End If


                'pega os retangulos criados
                If element.TagName = "DIV" Then
                    'desenha o quadrado

                    If element.Id = "#quadro" Then

                        ' A #quadro div draws an outlined box at its absolute style position with
                        ' the stock black pen; it does not move varTopG.
                        Dim varCordenadaTop As Int64 = PDFGetStyle(element.Style, "top")
                        Dim varCordenadaLeft As Int64 = PDFGetStyle(element.Style, "left")
                        Dim varAltura As Int64 = PDFGetStyle(element.Style, "height")
                        Dim varLargura As Int64 = PDFGetStyle(element.Style, "width")

                        Dim varRect As New XRect(varCordenadaLeft, varCordenadaTop, varLargura, varAltura)
                        gfx.DrawRectangle(XPens.Black, varRect)

                    End If

                    'controla por div nova pagina
                    If element.Id = "#NovaPagina" And BancoDados.varSistemaVersao <> "gold" And BancoDados.varSistemaVersao <> "silver" And BancoDados.varSistemaVersao <> "bronze" Then
                        'área de controle de quebra de pagina
                        'aqui o sistema reduz a altura de cada pagina em 270 (altura padrao de controle)

                        varPaginaH = varPaginaH - 270
                        ' A #NovaPagina div, unless BancoDados.varSistemaVersao is gold, silver or
                        ' bronze, forces a break: the remaining height drops by 270 (kept at least
                        ' 270), numbering advances and y restarts at 0. The new page is 280 tall
                        ' while more than 270 remains, else remaining + margin + 75, and gets no
                        ' header. Example: body 700 and margin 60 give 430 left (280 tall), then
                        ' 160 left (295 tall).
                        If varPaginaH <= 0 Then varPaginaH = 270

                        'soma mais um no contador de página
                        varPaginaAtual += 1
                        varTopG = 0
                        'cria nova pagina com topo para iniciar impressão
                        page = document.AddPage
                        page.Size = PageSize.A4
                        'define o tamanho e orientação da pagina
                        'se a ultima pagina tiver menos de 270 então soma mais o rodape+90 que sobrou
                        If varPaginaH > 270 Then
                            page.Height = 280
                        Else
                            page.Height = varPaginaH + varMargemR + 75
                        End If
                        If varPaginaW <> 0 Then page.Width = varPaginaW

                        'define o objeto desenho no pdf
                        gfx = XGraphics.FromPdfPage(page)
                        varFont2 = New PdfSharp.Drawing.Layout.XTextFormatter(gfx)
                    End If

                End If

                ' Table placement mirrors PDF_GetHPDF, but here right and center cells, group
                ' totals and the record-line rules are drawn as well.
                If element.TagName = "TABLE" Then

                    Dim varCordenadaTop As Int64 = PDFGetStyle(element.Style, "top")
                    Dim varCordenadaLeft As Int64 = PDFGetStyle(element.Style, "left")

                    ' A font-size on the table sets the cell font and a row step of size + 2
                    ' before TableColunas, whose line-height, when present, replaces the step.
                    Dim varFont_TABS As Object = PDFGetStyle(element.Style, "font-size", False)
                    If varFont_TABS <> "" Then
                        varFonte = New XFont(varFont, varFont_TABS, XFontStyleEx.Regular, varFontOpt)
                        varTabLineHeight = varFont_TABS + 2
                    End If

                    If varCordenadaTop >= 999000 Then
                        varCordenadaTop = varCordenadaTop - 999015
                        varCordenadaTop = varTopG + varCordenadaTop

                    End If

                    varCordenadaTop += 5
                    ' Left edge of the table; each record line restarts its columns here, and the
                    ' record-line rule starts here too.
                    varColunaBorderLeft = varCordenadaLeft

                    Dim varLarguraDefault As Int64 = 10
                    Dim varLarguraAutoR As Int64 = 100

                    Dim varTableId As String = element.Id

                    Dim varObjTable As DataGridView = Procura_DataGridView(varForm, varTableId)
                    ' TableColunas runs before the grid is checked; it fills the column arrays,
                    ' draws the titles at the table's position and leaves varTopG just below them.
                    TableColunas(varPathOrigem, varTableId, gfx, varObjTable)

                    ' The line height defaults to 15 only when nothing set it. varTabLineHeight is
                    ' module-level, so a value from an earlier table carries over (PDF_GetHPDF
                    ' starts each report from nothing).
                    If varTabLineHeight = 0 Then varTabLineHeight = 15

                    ' A missing grid ends the whole report: nothing is saved or opened.
                    If IsNothing(varObjTable) Then
                        MsgBox("Não foi possível encontrar na tela a datagridview solicitada : " & vbCrLf & varTableId, MsgBoxStyle.Critical, "Erro no relatório")
                        Exit Function
                    End If

                    'guarda os valores de subtoais por coluna
                    Dim varSubTotais(10) As Double
                    Dim varTotais(10) As Double
                    varColunaAgrupador_Valor = Nothing
                    Dim varColunas As Integer = 0
                    For varNr As Integer = 0 To 5
                        Try
                            If varColunasNome(varNr, 0) = "" Then
                                Exit For
                            End If
                            varColunas += 1
                        Catch ex As Exception
                            Exit For
                        End Try
                    Next

                    ' Rows start one step below where TableColunas left varTopG; varCordenadaLinha
                    ' keeps this start so a new page in normal paging restarts rows at the same
                    ' height.
                    varCordenadaTop = varTopG + varTabLineHeight
                    varCordenadaLinha = varTopG + varTabLineHeight

                    'loop no corpo da grid
                    For varRow As Integer = 0 To varObjTable.Rows.Count - 1
                        'loop nas colunas processadas no tableColunas
                        For varColunaC As Integer = 0 To varColunas - 1


                            varCordenadaLeft = varColunaBorderLeft

                            'se tiver sido definido uma coluna de controle de quais linhas (baseado em campo boolean) devem aparecer
                            If varColunaSel <> "" Then
                                If varObjTable.Rows(varRow).Cells(varColunaSel).FormattedValue.ToString = False Then
                                    'não deve desenhar esta linha
                                    Continue For
                                End If
                            End If


                            ' A change of group value prints TOTAL with the finished subtotal,
                            ' right-aligned in a 200-point box at varColunaTotalLeft, skips two
                            ' row steps and restarts the subtotal, while the grand total keeps
                            ' adding. Example: values 10 and 5 in group A and 7 in B print TOTAL :
                            ' 15.00 before B, then TOTAL : 7.00 and TOTAL GERAL : 22.00 after the
                            ' last record (separators follow the current culture).
                            If varColunaAgrupador <> "" Then
                                'se foi definido uma coluna para agrupar valores
                                If varColunaAgrupador_Valor Is Nothing Then
                                    'nunca processou, então este é o primeiro valor do agrupamento
                                    'grava o primeiro valor de agrupamento
                                    varColunaAgrupador_Valor = varObjTable.Rows(varRow).Cells(varColunaAgrupador).FormattedValue.ToString
                                    ' The multiplication by 1 converts the formatted cell text to
                                    ' a number; text that is not numeric makes it throw.
                                    varSubTotais(0) = varObjTable.Rows(varRow).Cells(varColunasSubtotaisNome(0)).FormattedValue.ToString * 1
                                    varTotais(0) = varObjTable.Rows(varRow).Cells(varColunasSubtotaisNome(0)).FormattedValue.ToString * 1

                                Else
                                    If varColunaAgrupador_Valor <> varObjTable.Rows(varRow).Cells(varColunaAgrupador).FormattedValue.ToString Then

                                        'imprime o valor do agrupamento
                                        varTexto = "TOTAL : " & Format(varSubTotais(0), "#,##0.00")
                                        Dim varRectStr As New XRect(varColunaTotalLeft, varCordenadaTop, 200, 10)
                                        Centro = New XStringFormat
                                        Centro.Alignment = XStringAlignment.Far
                                        gfx.DrawString(varTexto, varFonte, XBrushes.Black, varRectStr, Centro)

                                        varCordenadaTop += varTabLineHeight

                                        varCordenadaTop += varTabLineHeight

                                        'pula uma linha para o proximo valor de agrupamento
                                        varColunaAgrupador_Valor = varObjTable.Rows(varRow).Cells(varColunaAgrupador).FormattedValue.ToString
                                        varSubTotais(0) = varObjTable.Rows(varRow).Cells(varColunasSubtotaisNome(0)).FormattedValue.ToString * 1
                                        varTotais(0) += varObjTable.Rows(varRow).Cells(varColunasSubtotaisNome(0)).FormattedValue.ToString * 1
                                    Else
                                        'é o mesmo então só acumula
                                        varSubTotais(0) += varObjTable.Rows(varRow).Cells(varColunasSubtotaisNome(0)).FormattedValue.ToString * 1
                                        varTotais(0) += varObjTable.Rows(varRow).Cells(varColunasSubtotaisNome(0)).FormattedValue.ToString * 1
                                    End If
                                End If
                            End If

                            ' Same slot-order placement as in PDF_GetHPDF: each matched grid
                            ' column is drawn at the current x, which then moves by its width plus
                            ' 3.
                            Dim varLinhaMaiorHeight As Double = 0
                            Dim varLinhaImprimiu As Boolean = False
                            ' loop nas colunas da grid para achar o valor correspondente
                            For varColunaId As Integer = 0 To 25

                                For varColunaTab As Integer = 0 To varObjTable.Columns.Count - 1
                                    'percorre todas as colunas do form relatorio
                                    If varColunasNome(varColunaC, varColunaId) = "" Then
                                        Continue For
                                    End If

                                    If varObjTable.Columns(varColunaTab).Name = varColunasNome(varColunaC, varColunaId) Then


                                        'se ela existir e sua ordem for igual no html então faz o posicionamento
                                        varLarguraAutoR = varObjTable.Columns(varColunaTab).Width
                                        If varColunasWidth(varColunaC, varColunaId) > 0 Then
                                            varLarguraAutoR = varColunasWidth(varColunaC, varColunaId)
                                        End If

                                        Dim varRect As New XRect(varCordenadaLeft, varCordenadaTop, varLarguraAutoR, varLarguraDefault)
                                        varTexto = varObjTable.Rows(varRow).Cells(varColunaTab).FormattedValue.ToString
                                        If varTexto <> "" Then varLinhaImprimiu = True
                                        varFontAlg = "left"
                                        If varObjTable.Columns(varColunaTab).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then varFontAlg = "center"
                                        If varObjTable.Columns(varColunaTab).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then varFontAlg = "right"
                                        If varColunasMultiLine(varColunaC, varColunaId) Then
                                            'se for alocação do texto deve recalcular o tamanho do retangulo com o multiline
                                            'retorna e aplica o multiline
                                            Dim varRectHeight As Double = MeasureHeight(gfx, varTexto, varFonte, varRect.Width)
                                            If varRectHeight > varLinhaMaiorHeight Then varLinhaMaiorHeight = varRectHeight
                                            varRect = New XRect(varRect.X, varRect.Y, varRect.Width, varRectHeight)
                                            If My.Forms.f_Sobre.LblModo.Text = "Testes" Then
                                                gfx.DrawRectangle(pen, varRect)
                                            End If
                                        End If

                                        ' Left alignment goes through XTextFormatter, which wraps
                                        ' within the cell width; right and center use the shared
                                        ' XStringFormat with a single DrawString.
                                        If varFontAlg = "left" Then varFont2.DrawString(varTexto, varFonte, XBrushes.Black, varRect, XStringFormats.TopLeft)
                                        If varFontAlg = "right" Then
                                            Centro = New XStringFormat
                                            Centro.Alignment = XStringAlignment.Far


                                            gfx.DrawString(varTexto, varFonte, XBrushes.Black, varRect, Centro)
                                        End If
                                        If varFontAlg = "center" Then
                                            Centro = New XStringFormat
                                            Centro.Alignment = XStringAlignment.Center
                                            gfx.DrawString(varTexto, varFonte, XBrushes.Black, varRect, Centro)
                                        End If
                                        varCordenadaLeft = varCordenadaLeft + (3 + varLarguraAutoR)
                                        Exit For
                                    End If
                                Next
                            Next

                            ' With the fourth class flag, a 0.1-point rule is drawn under each
                            ' record line at its top plus font size plus 2, from the table's left
                            ' edge, using the x reached after the last column as its width.
                            If varTabBorder4 Then
                                Dim varRect As New XRect(varColunaBorderLeft, varCordenadaTop + varFonte.Size + 2, varCordenadaLeft, 0.1)

                                Dim pen_Tab As New XPen(XColors.Black, 0.1)
                                gfx.DrawRectangle(pen_Tab, varRect)
                            End If


                            ' A multi-line height is applied only when some cell printed text, so
                            ' a line of blank cells takes no space either way.
                            If varLinhaMaiorHeight > 0 Then
                                If varLinhaImprimiu Then varCordenadaTop = varCordenadaTop + varLinhaMaiorHeight
                            Else
                                If varLinhaImprimiu Then varCordenadaTop = varCordenadaTop + varTabLineHeight
                            End If
                        Next

                        'verifica se a pagina já ta chegando ao fim
                        If varOculta_RodeTotais = False Then

                            ' Normal paging: a record ending at or below page height minus margin
                            ' closes the page, and the new page gets the template size, a header
                            ' with this page number and the dry-run total, and the column titles
                            ' again; rows resume at varCordenadaLinha. Example: an A4 page (842
                            ' points) with margin 60 breaks once a record ends at y 782 or more.
                            If varCordenadaTop >= page.Height - varMargemR Then
                                varCordenadaTop = varCordenadaLinha
                                'página acabou então cria nova pagina
                                varPaginaAtual += 1
                                page = document.AddPage
                                page.Size = PageSize.A4
                                'define o tamanho e orientação da pagina
                                If varPaginaW <> 0 Then page.Width = varPaginaW
                                If varPaginaH <> 0 Then page.Height = varPaginaH

                                'define o objeto desenho no pdf
                                gfx = XGraphics.FromPdfPage(page)
                                varFont2 = New PdfSharp.Drawing.Layout.XTextFormatter(gfx)

                                Application.DoEvents()

                                ' The header gets the current page number and the total counted
                                ' earlier, so #Pagina and #Paginas read as this page of all pages.
                                Imprime_Cabecalho(gfx, varHtmlReader, varForm, varPaginaAtual, varPaginasAuto)
                                'copia o conteudo da coluna (string) para o vetor

                                TableColunas(varPathOrigem, varTableId, gfx, varObjTable)
                            End If

                        Else
                            ' Sized paging: every 270 points of rows starts a page with y back at
                            ' 0 and no header or titles; it is 280 tall while the remaining height
                            ' is above 270 + margin + 75, else remaining + margin + 75. Example:
                            ' 600 measured and margin 60 leave 330 after the first break, giving a
                            ' 465-point page.
                            If varCordenadaTop >= 270 Then
                                varPaginaH = varPaginaH - 270
                                If varPaginaH <= 0 Then varPaginaH = 270

                                varCordenadaTop = 0
                                'página acabou então cria nova pagina
                                varPaginaAtual += 1
                                page = document.AddPage
                                page.Size = PageSize.A4
                                'define o tamanho e orientação da pagina
                                If varPaginaH > (270 + varMargemR + 75) Then
                                    page.Height = 280
                                Else
                                    page.Height = varPaginaH + varMargemR + 75
                                End If
                                If varPaginaW <> 0 Then page.Width = varPaginaW

                                'define o objeto desenho no pdf
                                gfx = XGraphics.FromPdfPage(page)
                                varFont2 = New PdfSharp.Drawing.Layout.XTextFormatter(gfx)


                                Application.DoEvents()
                            End If

                        End If
                    Next

                    ' After the last record the final subtotal is printed at the current y, and
                    ' the grand total two row steps lower.
                    If varColunaAgrupador <> "" Then
                        'imprime o valor do ultimo agrupamento
                        varTexto = "TOTAL : " & Format(varSubTotais(0), "#,##0.00")
                        Dim varRectStr As New XRect(varColunaTotalLeft, varCordenadaTop, 200, 10)
                        Centro = New XStringFormat
                        Centro.Alignment = XStringAlignment.Far
                        gfx.DrawString(varTexto, varFonte, XBrushes.Black, varRectStr, Centro)

                        varTexto = "TOTAL GERAL : " & Format(varTotais(0), "#,##0.00")
                        varCordenadaTop += varTabLineHeight
                        varCordenadaTop += varTabLineHeight
                        varRectStr = New XRect(varColunaTotalLeft, varCordenadaTop, 200, 10)
                        Centro.Alignment = XStringAlignment.Far
                        gfx.DrawString(varTexto, varFonte, XBrushes.Black, varRectStr, Centro)

                    End If

                    'define a coordenada top como a work gerar
                    varTopG = varCordenadaTop - varTabLineHeight

                End If
            End If
        Next

        'grava o arquivo
        Dim varArq_Final As String = varPathOrigem
        ' The output path is the template path with every "html" (any case) replaced, in the same
        ' folder the callers print from. Example: "...\Relatorios\Vendas.html" becomes "...\Relatorios\Vendas.PDF".
        varArq_Final = System.Text.RegularExpressions.Regex.Replace(varArq_Final, "html", "PDF", System.Text.RegularExpressions.RegexOptions.IgnoreCase)

        ' Save writes the file at the derived path, replacing any file already there.
        document.Save(varArq_Final)
        ' With varVisualizar the PDF is opened with Abre_Documento; otherwise it is printed
        ' through PDF_Print2 only when the lowercased path contains relatorios\modelo.pdf, and
        ' other reports are only saved.
        If varVisualizar Then
            Abre_Documento(varArq_Final)
        Else
            If InStr(varArq_Final.ToLower, "relatorios\modelo.pdf") Then
                PDF_Print2(App_Path() & "\Relatorios\Modelo.PDF", "")
            End If
        End If

    End Function

    ''' <summary>
    ''' Draws the template's header section on the page behind Cgfx: the elements after the div with
    ''' id cabecalho up to the div with id corpo. Positions are absolute style values, with no
    ''' relative tops and no change to varTopG, so each page that gets a header repeats it at the
    ''' same place. Labels resolve the same placeholders as the body plus #Pagina and #Paginas, and
    ''' images with id #file or #PNIcon are drawn.
    ''' </summary>
    Private Sub Imprime_Cabecalho(ByRef Cgfx As XGraphics, ByRef Cwb As Af_HtmlLeitor, ByRef varForm As Form, ByVal varPagina As Integer, ByVal varPaginas As Integer)
        Dim varFont As String = "Arial"
        Dim varFontOpt As New XPdfFontOptions(PdfFontEncoding.WinAnsi, PdfFontEmbedding.Always)
        Dim varFontTam As Int64 = 10
        Dim varFontSt As String = "regular"
        Dim varFontAlg As String = "left"   'padrão do pdfs
        Dim varFont2 As New PdfSharp.Drawing.Layout.XTextFormatter(Cgfx)
        Dim varFonte As XFont = New XFont(varFont, varFontTam, XFontStyleEx.Regular, varFontOpt)
        Dim Centro As New XStringFormat
        Centro.Alignment = XStringAlignment.Center

        Dim varIniCabecalho As Boolean = False

        ' Visibility rules for if divs are not applied in the header; every header element is
        ' drawn.
        For Each element As Af_HtmlElemento In Cwb.Document.All
            If element.TagName = "DIV" Then
                Select Case element.Id
                    Case "cabecalho"
                        varIniCabecalho = True

                    ' Exit For stops the walk at corpo, so body elements are never drawn here; a
                    ' template without a corpo div is walked to its end.
                    Case "corpo"
                        'se achou outro identificador é porque terminou o cabeçalho
                        Exit For

                End Select
            End If

            If varIniCabecalho Then

                If element.TagName = "HR" Then
                    'desenha a linha
                    Dim pen2 As New XPen(XColors.Black, 0.1)
                    ' Header rules use their top as given; padding defaults to 15 and the rule
                    ' spans the page width minus the padding on both sides.
                    Dim varCordenada As Int64 = PDFGetStyle(element.Style, "top")
                    Dim varPadding As String = PDFGetStyle(element.Style, "padding", False)

                    If varPadding = "" Then varPadding = "15"

                    Dim varRectHR As New XRect(varPadding * 1, varCordenada, Cgfx.PageSize.Width - (varPadding * 2), 0.1)
                    Cgfx.DrawRectangle(pen2, varRectHR)
                End If


                If element.TagName = "LABEL" Then

                    Dim varCordenadaTop As Int64 = PDFGetStyle(element.Style, "top")
                    Dim varCordenadaLeft As Int64 = PDFGetStyle(element.Style, "left")
                    Dim varAltura As Int64 = PDFGetStyle(element.Style, "height")
                    Dim varLargura As Int64 = PDFGetStyle(element.Style, "width")
                    Dim varRect As New XRect(varCordenadaLeft, varCordenadaTop, varLargura, varAltura)

                    'pega o testo de exibição
                    Dim varTextoLabel As String = ""
                    varTextoLabel = ""
                    If element.Id = "#Empresa.Loja" Then varTextoLabel = varVG_Empresa.CodigoLoja
                    If element.Id = "#Empresa.RazaoSocial" Then varTextoLabel = varVG_Empresa.Nome
                    If element.Id = "#Empresa.NomeFantasia" Then varTextoLabel = varVG_Empresa.NomeFantasia
                    If element.Id = "#Empresa.Endereco" Then varTextoLabel = varVG_Empresa.End_Rua & ", " & varVG_Empresa.End_Numero
                    If element.Id = "#Empresa.Municipio" Then varTextoLabel = varVG_Empresa.Municipio & " - " & varVG_Empresa.UF
                    If element.Id = "#Empresa.CEP" Then varTextoLabel = varVG_Empresa.CEP
                    If element.Id = "#Empresa.Telefone" Then varTextoLabel = varVG_Empresa.Telefone
                    If element.Id = "#Empresa.CNPJ" Then varTextoLabel = varVG_Empresa.CNPJ
                    If element.Id = "#Empresa.IE" Then varTextoLabel = varVG_Empresa.InscricaoEstadual
                    If element.Id = "#Empresa.Site" Then varTextoLabel = varVG_Empresa.Site
                    If element.Id = "#Empresa.Email" Then varTextoLabel = varVG_Empresa.E_mail

                    If element.Id = "#DataExtenso" Then varTextoLabel = Date.Now.ToLongDateString
                    If element.Id = "#Data" Then varTextoLabel = Format(Date.Now, "dd/MM/yyyy")
                    If element.Id = "#DataHora" Then varTextoLabel = Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
                    If element.Id = "#Hora" Then varTextoLabel = Format(Date.Now, "HH:mm:ss")
                    ' #Pagina and #Paginas use the numbers passed in, with two digits: page 3 of
                    ' 12 prints 03 and 12, and the zeros passed by PDF_GetHPDF print 00.
                    If element.Id = "#Pagina" Then varTextoLabel = Format(varPagina, "00")
                    If element.Id = "#Paginas" Then varTextoLabel = Format(varPaginas, "00")
                    ' A label with id text prints the element's own text.
                    If element.Id = "text" Then varTextoLabel = element.OuterText
                    If LeftPN(element.Id, 1) = "&" Then
                        'se for label de controle terá a instrução entre & e .
                        'ex.: &PortExe.Text
                        'As instruções podem ser de input / label / combo / master / grade
                        'a label será substituido pelo valor do input, 
                        'pode ser Text / SelectedValue / ButtonTitle ( ex. nas comaos da master que podem mudar o titulo ) 
                        Dim varObjetoNome As String = Mid(element.Id, 2, 99)
                        If InStr(varObjetoNome, ".") Then
                            varObjetoNome = LeftPN(varObjetoNome, (InStr(varObjetoNome, ".") - 1))
                        End If
                        Dim varCtrlObj As Control = Procura_Control(varForm, varObjetoNome)
                        If TypeOf varCtrlObj Is DateTimePicker Then
                            Dim varObjCtrl As DateTimePicker = varCtrlObj

                            Try
                                If varObjCtrl.Checked Then
                                    If varObjCtrl.Format = DateTimePickerFormat.Custom Then
                                        varTextoLabel = Format(varObjCtrl.Value, varObjCtrl.CustomFormat)
                                    Else
                                        varTextoLabel = varObjCtrl.Value
                                    End If
                                Else
                                    varTextoLabel = "--/--/----"
                                End If
                            Catch ex As Exception
                                varTextoLabel = varObjetoNome
                                MsgBox("Objeto : " & varObjetoNome & " não encontrado na tela.", vbInformation, "Aviso")
                            End Try
                        End If
                        ' In the header only Label, TextBox and MaskedTextBox text is read, with
                        ' no cut at the ◘ character.
                        If TypeOf varCtrlObj Is Label Or TypeOf varCtrlObj Is TextBox Or TypeOf varCtrlObj Is MaskedTextBox Then
                            Try
                                varTextoLabel = varCtrlObj.Text
                            Catch ex As Exception
                                varTextoLabel = varObjetoNome
                                MsgBox("Objeto : " & varObjetoNome & " não encontrado na tela.", vbInformation, "Aviso")
                            End Try
                        End If
                        If TypeOf varCtrlObj Is DataGridView Then
                            'se for grade deve vir o nome da coluna
                            'ex.: &GrdPre.pre_ven
                            'será significa que está pegando o valor de pre_ven da linha corrente na grade GrdPre
                            Try
                                Dim varCelulaNome As String = Mid(element.Id, InStr(element.Id, ".") + 1, 99)

                                Dim varObjGrid As DataGridView = varCtrlObj
                                varTextoLabel = varObjGrid.Rows(varObjGrid.CurrentRow.Index).Cells(varCelulaNome).FormattedValue
                            Catch ex As Exception
                                varTextoLabel = varObjetoNome
                                MsgBox("Coluna : " & Mid(element.Id, InStr(element.Id, ".") + 1, 99) & " não encontrado na grade.", vbInformation, "Aviso")
                            End Try
                        End If
                    End If
                    varFontTam = PDFGetStyle(element.Style, "font-size")
                    varFontSt = PDFGetStyle(element.Style, "font-weight")

                    If varFontSt = "bold" Then
                        varFonte = New XFont(varFont, varFontTam, XFontStyleEx.Bold, varFontOpt)
                    Else
                        varFonte = New XFont(varFont, varFontTam, XFontStyleEx.Regular, varFontOpt)
                    End If

                    If varTextoLabel <> "" Then
                        'novo codigo para controlar a ultima label que vem com tamanho da fonte automatica
                        'isso resolve o problema de labels muito longas

                        Dim varFontSizeAuto As String = PDFGetStyle(element.Style, "font-size-adjust", False)
                        ' font-size-adjust: inherit shrinks the font so the text fits the box
                        ' width on one line, through MeasureFont, keeping bold. Example: a
                        ' 12-point text measuring 300 in a box 200 wide is drawn at 8 points.
                        If varFontSizeAuto = "inherit" Then
                            Dim varFontSizeVar As Double = MeasureFont(Cgfx, varTextoLabel, varFonte, varRect.Width)

                            If varFontSt = "bold" Then
                                varFonte = New XFont(varFont, varFontSizeVar, XFontStyleEx.Bold, varFontOpt)
                            Else
                                varFonte = New XFont(varFont, varFontSizeVar, XFontStyleEx.Regular, varFontOpt)
                            End If
                        End If
                        Dim pen2 As New XPen(XColors.Blue, 0.1)
                        ' In Testes mode the box is outlined in blue, and a text label also gets a
                        ' red outline at its wrapped height from MeasureHeight, which is then the
                        ' box its text is drawn in.
                        If My.Forms.f_Sobre.LblModo.Text = "Testes" Then
                            Cgfx.DrawRectangle(pen2, varRect)
                            If element.Id = "text" Then
                                Dim varRectHeight As Double = MeasureHeight(Cgfx, varTextoLabel, varFonte, varRect.Width)
                                varRect = New XRect(varRect.X, varRect.Y, varRect.Width, varRectHeight)
                                pen2 = New XPen(XColors.Red, 0.1)
                                Cgfx.DrawRectangle(pen2, varRect)
                            End If
                        End If
                        ' Only left, right and center draw; a header label without text-align
                        ' prints nothing.
                        varFontAlg = PDFGetStyle(element.Style, "text-align")
                        If varFontAlg = "left" Then varFont2.DrawString(varTextoLabel, varFonte, XBrushes.Black, varRect, XStringFormats.TopLeft)
                        If varFontAlg = "right" Then
                            Centro.Alignment = XStringAlignment.Far
                            Cgfx.DrawString(varTextoLabel, varFonte, XBrushes.Black, varRect, Centro)
                        End If
                        If varFontAlg = "center" Then
                            Centro.Alignment = XStringAlignment.Center
                            Cgfx.DrawString(varTextoLabel, varFonte, XBrushes.Black, varRect, Centro)
                        End If
                    End If

                End If


                If element.TagName = "IMG" Then

                    Dim varCordenadaTop As Int64 = PDFGetStyle(element.Style, "top")
                    Dim varCordenadaLeft As Int64 = PDFGetStyle(element.Style, "left")
                    Dim varAltura As Int64 = PDFGetStyle(element.Style, "height")
                    Dim varLargura As Int64 = PDFGetStyle(element.Style, "width")

                    ' The src attribute becomes a file path after removing about: and replacing
                    ' ..\ with the application folder.
                    Dim varSrcFile As String = element.GetAttribute("src").ToString.Replace("about:", "")

                    varSrcFile = varSrcFile.Replace("..\", App_Path() & "\")

                    ' A #file image is loaded from that path; a load failure skips it silently,
                    ' and a loaded image is disposed after drawing.
                    If element.Id = "#file" Then
                        'se for o importador então só importa uma vez
                        Dim varImg As Image = Nothing
                        Try
                            varImg = Image.FromFile(varSrcFile)
                        Catch ex As Exception
                        End Try
                        If IsNothing(varImg) = False Then
                            Cgfx.DrawImage(XImagem(varImg), varCordenadaLeft, varCordenadaTop, varLargura, varAltura)
                        End If
                        If IsNothing(varImg) = False Then
                            varImg.Dispose()
                        End If
                        varImg = Nothing
                    End If

                    If element.Id = "#PNIcon" Then
                        ' #PNIcon draws the PNIConA bitmap from the application resources at the
                        ' style position, with no file involved.
                        Cgfx.DrawImage(XImagem(My.Resources.PNIConA), varCordenadaLeft, varCordenadaTop, varLargura, varAltura)
                    End If
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Reads the definition of the template table whose id equals varTableID and draws its titles
    ''' on Cgfx. After that TABLE each TR moves to the next phase: column names (TD text, width,
    ''' break-word, or the sel column), then titles (TH), then the group column, then subtotal
    ''' columns with their left position; later rows change nothing. A BR starts the next record
    ''' line in the column and title phases. The module arrays are cleared and refilled, and varTopG
    ''' is left just below the titles.
    ''' </summary>
    Private Sub TableColunas(ByVal varPathOrigem As String, ByVal varTableID As String, ByRef Cgfx As XGraphics, ByRef varObjgrd As DataGridView)

        Dim varTotColunas As Integer = 0
        Dim varTotColunas_Linha As Integer = 0

        Dim varIniColuna As Boolean = False
        Dim varDebug As String = ""

        Dim varCordenadaTop As Int64
        Dim varCordenadaLeft As Int64
        Dim varLeftOriginal As Int64
        Dim varFontArial As String = "Arial"
        Dim varFontOpt As New XPdfFontOptions(PdfFontEncoding.WinAnsi, PdfFontEmbedding.Always)
        Dim varFontTam As Int64 = 10
        Dim varFontSt As String = "regular"
        Dim varFontAlg As String = "left"   'padrão do pdfs
        Dim varFont2 As New PdfSharp.Drawing.Layout.XTextFormatter(Cgfx)
        ' Title line height, 15 unless the table or the title TR sets a font-size, which makes it
        ' size + 2.
        Dim varLinhaHeight As Integer = 15
        Dim varLinhaHeightPadrao As String = "15"
        Dim varFonte As XFont = New XFont(varFontArial, varFontTam, XFontStyleEx.Bold, varFontOpt)
        Dim Centro As New XStringFormat
        Dim varLarguraDefault As Int64 = 10
        Dim varLarguraAutoR As Int64 = 100
        Dim varPrimeiraLinha As Boolean = False

        ' Clearing first means that when no table has this id, no columns are defined and the row
        ' loops print nothing for it.
        For varc0 As Integer = 0 To 5
            For varc1 As Integer = 0 To 25
                varColunasNome(varc0, varc1) = ""
                varColunasSubtotaisNome(varc1) = ""
                varColunasWidth(varc0, varc1) = 0
                varColunasMultiLine(varc0, varc1) = False
            Next
        Next
        varColunaAgrupador = ""
        varColunaSel = ""

        ' Each call reads and parses the template again, so every page break repeats the file read
        ' before redrawing the titles.
        Dim varHtmlModelo As String = System.IO.File.ReadAllText(varPathOrigem, System.Text.Encoding.Default)


        'navegador que será usado para ler o conteudo do html
        Dim varHtmlReader As New Af_HtmlLeitor
        varHtmlReader.Navigate(String.Empty)
        varHtmlReader.Document.Write(varHtmlModelo)

        'loop no corpo design html á procura de divs
        For Each element As Af_HtmlElemento In varHtmlReader.Document.All
            If element.TagName = "TABLE" Then

                ' Only the table with this id starts the definition; its top and left position the
                ' titles.
                If element.Id = varTableID Then
                    varIniColuna = True
                    varCordenadaTop = PDFGetStyle(element.Style, "top")
                    varCordenadaLeft = PDFGetStyle(element.Style, "left")

                    Dim varClassName As String = element.GetAttribute("className")


                    varTabBorder2 = False
                    varTabBorder4 = False
                    Try
                        ' The flags come from the second and fourth characters of className; a
                        ' shorter or empty className leaves them off.
                        If Mid(varClassName, 2, 1) = "1" Then varTabBorder2 = True
                        If Mid(varClassName, 4, 1) = "1" Then varTabBorder4 = True
                    Catch ex As Exception
                    End Try

                    ' A table font-size sets the title font and a title line height of size + 2,
                    ' bold unless font-weight is normal. Example: 8px gives an 8-point bold font
                    ' and 10-point lines.
                    varLinhaHeightPadrao = PDFGetStyle(element.Style, "font-size", False)
                    Dim varFontWeig = PDFGetStyle(element.Style, "font-weight", False)
                    If varLinhaHeightPadrao <> "" Then

                        varLinhaHeight = varLinhaHeightPadrao + 2
                        If varFontWeig = "normal" Then
                            varFonte = New XFont(varFontArial, varLinhaHeightPadrao, XFontStyleEx.Regular, varFontOpt)
                        Else
                            varFonte = New XFont(varFontArial, varLinhaHeightPadrao, XFontStyleEx.Bold, varFontOpt)
                        End If
                    End If


                    ' A table line-height replaces the row step the caller set from font-size,
                    ' because this runs after that assignment.
                    Dim varlinheHeight As Object = PDFGetStyle(element.Style, "line-height", False)

                    If varlinheHeight <> "" Then
                        varTabLineHeight = varlinheHeight
                    End If

                    varLeftOriginal = varCordenadaLeft

                    ' A relative table top follows the shared offset rule, and varTopG becomes the
                    ' title start, without the 15-point reservation used for labels.
                    If varCordenadaTop >= 999000 Then
                        varCordenadaTop = varCordenadaTop - 999015
                        varCordenadaTop = varTopG + varCordenadaTop
                        varTopG = varCordenadaTop
                    End If
                End If
            End If

            If varIniColuna Then

                ' In the column phase a BR closes a record line, so the TDs after it fill the next
                ' line of varColunasNome.
                If element.TagName = "BR" And varDebug = "Colunas" Then
                    'termina uma linha de informações
                    'por ser um objeto auto ele não repete e nem sobescreve, então o id dele vai para a próxima coluna
                    varTotColunas += 1
                    varTotColunas_Linha = 0
                End If

                ' In the title phase a BR returns x to the table's left edge and starts the next
                ' title line, which pairs with the next line of columns.
                If element.TagName = "BR" And varDebug = "Titulos" Then
                    'termina a linha de titulos
                    varTotColunas += 1
                    varTotColunas_Linha = 0
                    varCordenadaLeft = varLeftOriginal

                    ' The title line moves y down only when at least one of its titles had text,
                    ' so an all-empty title line takes no space.
                    If varPrimeiraLinha Then
                        'identificada a coluna de tamanho então faz o calculo da ultima coluna
                        varCordenadaTop += varLinhaHeight
                    End If
                    varPrimeiraLinha = False
                End If

                ' This branch sees the TR that opens the title phase, because phases change at the
                ' end of the loop, so that row's font-size and font-weight set the title font;
                ' without font-size it falls back to the table's size, or 10. Titles are bold
                ' unless font-weight is normal.
                If element.TagName = "TR" And varDebug = "Colunas" Then
                    Dim varTamFonteLinha As Object = PDFGetStyle(element.Style, "font-size", False)

                    Dim varFontWeig = PDFGetStyle(element.Style, "font-weight", False)
                    If varTamFonteLinha <> "" Then
                        varLinhaHeight = varTamFonteLinha + 2
                        If varFontWeig = "normal" Then
                            varFonte = New XFont(varFontArial, varTamFonteLinha, XFontStyleEx.Regular, varFontOpt)
                        Else
                            varFonte = New XFont(varFontArial, varTamFonteLinha, XFontStyleEx.Bold, varFontOpt)
                        End If

                    Else
                        If varLinhaHeightPadrao <> "" Then
                            varTamFonteLinha = varLinhaHeightPadrao
                        Else
                            varTamFonteLinha = 10

                        End If
                        If varFontWeig = "normal" Then
                            varFonte = New XFont(varFontArial, varTamFonteLinha, XFontStyleEx.Regular, varFontOpt)
                        Else
                            varFonte = New XFont(varFontArial, varTamFonteLinha, XFontStyleEx.Bold, varFontOpt)
                        End If
                    End If


                End If

                If element.TagName = "TD" And varDebug = "Colunas" Then
                    ' A TD with id sel names the selection column instead of a printed one and
                    ' takes no slot.
                    If element.Id = "sel" Then
                        varColunaSel = element.OuterText
                        Continue For
                    End If
                    ' The column is appended to the first free slot of the current record line, so
                    ' slot order follows TD order.
                    For varColunaTab As Integer = 0 To 25
                        If varColunasNome(varTotColunas, varColunaTab) = "" Then
                            varColunasNome(varTotColunas, varColunaTab) = element.OuterText
                            varColunasWidth(varTotColunas, varColunaTab) = PDFGetStyle(element.Style, "width")
                            If PDFGetStyle(element.Style, "word-wrap", False) = "break-word" Then
                                varColunasMultiLine(varTotColunas, varColunaTab) = True
                            End If
                            Exit For
                        End If
                    Next
                End If

                If element.TagName = "TH" And varDebug = "Titulos" Then

                    Dim varTexto As String = element.InnerText

                    Centro.Alignment = XStringAlignment.Center

                    ' The title width comes from the grid column named in the same line and slot,
                    ' so titles pair with columns by position; a name absent from the grid is
                    ' reported and ends TableColunas at once, leaving later definition rows unread
                    ' and varTopG unchanged.
                    Try
                        varLarguraAutoR = varObjgrd.Columns(varColunasNome(varTotColunas, varTotColunas_Linha)).Width
                    Catch ex As Exception
                        MsgBox("Não encontrou a coluna : " & varColunasNome(varTotColunas, varTotColunas_Linha) & " na grade.", vbInformation, "Aviso")
                        Exit Sub
                    End Try

                    If varColunasWidth(varTotColunas, varTotColunas_Linha) > 0 Then
                        varLarguraAutoR = varColunasWidth(varTotColunas, varTotColunas_Linha)
                    End If

                    ' An empty title is not drawn, but x still advances below, so later titles
                    ' stay over their columns.
                    If varTexto <> "" Then

                        varPrimeiraLinha = True
                        Dim varRect As New XRect(varCordenadaLeft, varCordenadaTop, varLarguraAutoR, varLarguraDefault)

                        Dim pen2 As New XPen(XColors.Blue, 0.1)
                        varFontAlg = "left"
                        If varObjgrd.Columns(varColunasNome(varTotColunas, varTotColunas_Linha)).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then varFontAlg = "center"
                        If varObjgrd.Columns(varColunasNome(varTotColunas, varTotColunas_Linha)).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then varFontAlg = "right"
                        If My.Forms.f_Sobre.LblModo.Text = "Testes" Then
                            Cgfx.DrawRectangle(pen2, varRect)
                        End If
                        If varFontAlg = "left" Then varFont2.DrawString(varTexto, varFonte, XBrushes.Black, varRect, XStringFormats.TopLeft)
                        If varFontAlg = "right" Then
                            Centro.Alignment = XStringAlignment.Far
                            Cgfx.DrawString(varTexto, varFonte, XBrushes.Black, varRect, Centro)
                        End If
                        If varFontAlg = "center" Then
                            Centro.Alignment = XStringAlignment.Center
                            Cgfx.DrawString(varTexto, varFonte, XBrushes.Black, varRect, Centro)
                        End If
                    End If
                    ' Same spacing as the cells: each title advances x by its width plus 3.
                    varCordenadaLeft = varCordenadaLeft + (3 + varLarguraAutoR)
                    varTotColunas_Linha += 1

                End If

                ' With the second class flag a 0.1-point rule is drawn at the current title y for
                ' every element visited in the table, from the table's left edge with the current
                ' x as width, so it follows the title lines as they move down.
                If varTabBorder2 Then
                    Dim varRect As New XRect(varLeftOriginal, varCordenadaTop, varCordenadaLeft, 0.1)

                    Dim pen_Tab As New XPen(XColors.Black, 0.1)
                    Cgfx.DrawRectangle(pen_Tab, varRect)
                End If

                ' The TD of the third definition row names the grid column whose value changes
                ' close a group.
                If element.TagName = "TD" And varDebug = "Agrupador" Then
                    varColunaAgrupador = element.OuterText
                End If

                ' Each TD of the fourth definition row adds a subtotal column in the first free
                ' entry and sets varColunaTotalLeft from its left style, so the last such TD
                ' decides the total position.
                If element.TagName = "TD" And varDebug = "Subtotais" Then
                    'loop que identifica quais colunas serão totalizadas
                    varColunaTotalLeft = PDFGetStyle(element.Style, "left")
                    For varContTotal As Integer = 0 To varColunasSubtotaisNome.Count - 1
                        If varColunasSubtotaisNome(varContTotal) = "" Then
                            varColunasSubtotaisNome(varContTotal) = element.OuterText
                            Exit For
                        End If
                    Next
                End If

                ' Phase changes are tested after the element's own handling, so a TR's cells
                ' belong to the phase that TR opens.
                If element.TagName = "TR" And varDebug = "" Then
                    varDebug = "Colunas"

                ElseIf element.TagName = "TR" And varDebug = "Colunas" Then
                    varDebug = "Titulos"
                    varTotColunas = 0
                ElseIf element.TagName = "TR" And varDebug = "Titulos" Then
                    varDebug = "Agrupador"
                ElseIf element.TagName = "TR" And varDebug = "Agrupador" Then
                    varDebug = "Subtotais"
                ElseIf element.TagName = "TR" And varDebug = "Subtotais" Then
                    varDebug = "Totais"
                Else

                    ' A tag named /TABLE ends the definition without touching varTopG.
                    If element.TagName = "/TABLE" Then
                        varTotColunas = 0

                        Exit Sub
                    End If


                    ' Any tag not starting with t, other than BR, ! and unnamed ones, ends the
                    ' definition and leaves varTopG at the y reached by the titles.
                    If LeftPN(element.TagName.ToLower, 1) <> "t" And element.TagName <> "BR" And element.TagName <> "!" And element.TagName <> "" Then
                        'não deu para usar a table pois não foi possível encontrar o padrão de variaveis da tabela do pdf
                        'as condições para se ativar a table de colunhas é que sempre que ela comece o codigo tem que conter
                        '"<TR>" com tag >tr<
                        varTotColunas = 0
                        varTopG = varCordenadaTop
                        Exit Sub
                    End If
                End If
            End If
        Next

        ' Reached when the template ends inside the table; varTopG again takes the y reached by
        ' the titles.
        varTopG = varCordenadaTop
        varTotColunas = 0

    End Sub

    ''' <summary>
    ''' Finds a control on varForm by name, ignoring case, depth-first in Controls order: a Label,
    ''' TextBox, ComboBox, MaskedTextBox, DateTimePicker, DataGridView or Panel matches directly,
    ''' and the contents of TabControl, GroupBox, Panel and SplitContainer controls are searched
    ''' through the Procura_Control_* helpers. The first match wins; Nothing is returned when none
    ''' is found.
    ''' </summary>
    Public Function Procura_Controlx(ByRef varForm As Form, ByVal varControlName As String) As Control
        Dim varControl As Control   ' guarda o objeto selecionado

        For varItemRaiz As Integer = 0 To varForm.Controls.Count - 1
            If TypeOf varForm.Controls(varItemRaiz) Is Label Or TypeOf varForm.Controls(varItemRaiz) Is TextBox Or TypeOf varForm.Controls(varItemRaiz) Is ComboBox Or TypeOf varForm.Controls(varItemRaiz) Is MaskedTextBox Or TypeOf varForm.Controls(varItemRaiz) Is DateTimePicker _
                Or TypeOf varForm.Controls(varItemRaiz) Is DataGridView Or TypeOf varForm.Controls(varItemRaiz) Is Panel Then
                If LCase(varForm.Controls(varItemRaiz).Name) = varControlName.ToLower Then
                    Return varForm.Controls(varItemRaiz)
                End If
            End If
            If TypeOf varForm.Controls(varItemRaiz) Is TabControl Then
                'pega as abas
                Dim varCtrlTab As TabControl = varForm.Controls(varItemRaiz)
                varControl = Procura_Control_Tab(varCtrlTab, varControlName)
                If IsNothing(varControl) = False Then
                    Return varControl
                End If
            End If
            If TypeOf varForm.Controls(varItemRaiz) Is GroupBox Then
                'pega as groupbox
                Dim varCtrlTab As GroupBox = varForm.Controls(varItemRaiz)
                varControl = Procura_Control_Grp(varCtrlTab, varControlName)
                If IsNothing(varControl) = False Then
                    Return varControl
                End If
            End If
            ' A Panel whose own name does not match is searched inside, after the direct name test
            ' above.
            If TypeOf varForm.Controls(varItemRaiz) Is Panel Then
                Dim varCtrlTab As Panel = varForm.Controls(varItemRaiz)
                varControl = Procura_Control_Pnl(varCtrlTab, varControlName)
                If IsNothing(varControl) = False Then
                    Return varControl
                End If
            End If
            If TypeOf varForm.Controls(varItemRaiz) Is SplitContainer Then
                Dim varCtrlTab As SplitContainer = varForm.Controls(varItemRaiz)
                varControl = Procura_Control_Splt(varCtrlTab, varControlName)
                If IsNothing(varControl) = False Then
                    Return varControl
                End If
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Searches a TabControl: its Controls are TabPage objects, which derive from Panel and so are
    ''' searched through Procura_Control_Pnl. Panels are not matched by name at this level, so a tab
    ''' page's own name is never returned here.
    ''' </summary>
    Private Function Procura_Control_Tab(ByRef varTab As TabControl, ByVal varControlName As String) As Control
        Dim varControls As System.Windows.Forms.TabControl.ControlCollection = varTab.Controls

        For Each varControl As Control In varControls
            If TypeOf varControl Is Label Or TypeOf varControl Is TextBox Or TypeOf varControl Is ComboBox Or TypeOf varControl Is MaskedTextBox Or TypeOf varControl Is DateTimePicker Or TypeOf varControl Is DataGridView Then
                If LCase(varControl.Name) = varControlName.ToLower Then
                    Return varControl
                End If
            End If

            If TypeOf varControl Is TabControl Then
                'pega as abas
                Dim varCtrlTab As TabControl = varControl
                Dim varCtrlObj As Control = Procura_Control_Tab(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If

            If TypeOf varControl Is GroupBox Then
                'pega as groupbox
                Dim varCtrlTab As GroupBox = varControl
                Dim varCtrlObj As Control = Procura_Control_Grp(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If

            If TypeOf varControl Is Panel Then
                Dim varCtrlTab As Panel = varControl
                Dim varCtrlObj As Control = Procura_Control_Pnl(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If

            If TypeOf varControl Is SplitContainer Then
                Dim varCtrlTab As SplitContainer = varControl
                Dim varCtrlObj As Control = Procura_Control_Splt(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Same search over a GroupBox's children; here a Panel is matched by name before its contents
    ''' are searched, and nested containers are searched recursively in Controls order.
    ''' </summary>
    Private Function Procura_Control_Grp(ByRef varTab As GroupBox, ByVal varControlName As String) As Control
        Dim varControls As Control.ControlCollection = varTab.Controls

        For Each varControl As Control In varControls
            If TypeOf varControl Is Label Or TypeOf varControl Is TextBox Or TypeOf varControl Is ComboBox Or TypeOf varControl Is MaskedTextBox Or TypeOf varControl Is DateTimePicker Or TypeOf varControl Is DataGridView Or TypeOf varControl Is Panel Then
                If LCase(varControl.Name) = varControlName.ToLower Then
                    Return varControl
                End If
            End If

            If TypeOf varControl Is TabControl Then
                'pega as abas
                Dim varCtrlTab As TabControl = varControl
                Dim varCtrlObj As Control = Procura_Control_Tab(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If

            If TypeOf varControl Is GroupBox Then
                'pega as groupbox
                Dim varCtrlTab As GroupBox = varControl
                Dim varCtrlObj As Control = Procura_Control_Grp(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If

            If TypeOf varControl Is Panel Then
                Dim varCtrlTab As Panel = varControl
                Dim varCtrlObj As Control = Procura_Control_Pnl(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If

            If TypeOf varControl Is SplitContainer Then
                Dim varCtrlTab As SplitContainer = varControl
                Dim varCtrlObj As Control = Procura_Control_Splt(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If
        Next

        Return Nothing
    End Function


    ''' <summary>
    ''' Searches a Panel's children, also reached for tab pages and split panels; a matching Panel
    ''' is returned before its own children are searched.
    ''' </summary>
    Private Function Procura_Control_Pnl(ByRef varTab As Panel, ByVal varControlName As String) As Control
        Dim varControls As Control.ControlCollection = varTab.Controls

        For Each varControl As Control In varControls
            If TypeOf varControl Is Label Or TypeOf varControl Is TextBox Or TypeOf varControl Is ComboBox Or TypeOf varControl Is MaskedTextBox Or TypeOf varControl Is DateTimePicker Or TypeOf varControl Is DataGridView Or TypeOf varControl Is Panel Then
                If LCase(varControl.Name) = varControlName.ToLower Then
                    Return varControl
                End If
            End If

            If TypeOf varControl Is TabControl Then
                'pega as abas
                Dim varCtrlTab As TabControl = varControl
                Dim varCtrlObj As Control = Procura_Control_Tab(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If

            If TypeOf varControl Is GroupBox Then
                'pega as groupbox
                Dim varCtrlTab As GroupBox = varControl
                Dim varCtrlObj As Control = Procura_Control_Grp(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If

            If TypeOf varControl Is Panel Then
                Dim varCtrlTab As Panel = varControl
                Dim varCtrlObj As Control = Procura_Control_Pnl(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If

            If TypeOf varControl Is SplitContainer Then
                Dim varCtrlTab As SplitContainer = varControl
                Dim varCtrlObj As Control = Procura_Control_Splt(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' SplitContainer.Controls holds its two SplitterPanel objects, which derive from Panel, so
    ''' their contents are searched through Procura_Control_Pnl.
    ''' </summary>
    Private Function Procura_Control_Splt(ByRef varTab As SplitContainer, ByVal varControlName As String) As Control
        Dim varControls As Control.ControlCollection = varTab.Controls

        For Each varControl As Control In varControls
            If TypeOf varControl Is Label Or TypeOf varControl Is TextBox Or TypeOf varControl Is ComboBox Or TypeOf varControl Is MaskedTextBox Or TypeOf varControl Is DateTimePicker Or TypeOf varControl Is DataGridView Or TypeOf varControl Is Panel Then
                If LCase(varControl.Name) = varControlName.ToLower Then
                    Return varControl
                End If
            End If

            If TypeOf varControl Is TabControl Then
                'pega as abas
                Dim varCtrlTab As TabControl = varControl
                Dim varCtrlObj As Control = Procura_Control_Tab(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If

            If TypeOf varControl Is GroupBox Then
                'pega as groupbox
                Dim varCtrlTab As GroupBox = varControl
                Dim varCtrlObj As Control = Procura_Control_Grp(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If

            If TypeOf varControl Is Panel Then
                Dim varCtrlTab As Panel = varControl
                Dim varCtrlObj As Control = Procura_Control_Pnl(varCtrlTab, varControlName)
                varControl = varCtrlTab
                Dim varReturn As Control = varCtrlObj
                If IsNothing(varReturn) = False Then
                    Return varReturn
                End If
            End If

        Next

        Return Nothing
    End Function

    ' O PDFsharp 6 (netstandard) não recebe System.Drawing.Image: a imagem passa por PNG em memória.
    Public Function XImagem(ByVal varImagem As Image) As XImage
        Dim varStream As New MemoryStream
        varImagem.Save(varStream, System.Drawing.Imaging.ImageFormat.Png)
        ' Save leaves the stream at its end, so Position is rewound before XImage.FromStream reads
        ' the PNG data from the start.
        varStream.Position = 0
        Return XImage.FromStream(varStream)
    End Function

End Module
