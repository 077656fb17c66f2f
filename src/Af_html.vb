' Fills HTML report templates with values taken from a Windows Forms screen and its DataGridView
' grids, and writes the results to disk. Form_to_HTML reads a template, reads settings from
' elements whose ids start with "#", fills dates, company data and control texts through
' HTMLSetValue, and walks nested tab controls, group boxes and panels. For a listing template it
' hands the named grid to RelatorioGrade_to_HTML, which writes one file per page. Templates are
' parsed by loading them into an Af_HtmlLeitor and writing them through IHTMLDocument2. Module
' fields carry state between calls: varListagem, varHTMLMargens, the shared reader wbSet and the
' text writer used by ExpForm_to_HTML.
Option Explicit On
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports mshtml

Module Af_html
    ''' <summary>
    ''' Page margins read from the "#MargensTBLR" value in Form_to_HTML, which lists them as
    ''' top|bottom|left|right; "10|15|5|5" gives Top 10, Bottom 15, Left 5 and Right 5.
    ''' </summary>
    Public Structure tyHTMLMargens
        Dim Top As Integer
        Dim Bottom As Integer
        Dim Left As Integer
        Dim Right As Integer
    End Structure

    ''' <summary>
    ''' Target of the control listing; ExpForm_to_HTML overwrites it with a per-form path before
    ''' opening the file, so this starting value is replaced on every listing.
    ''' </summary>
    Private path As String = "C:\Form.TXT"
    ''' <summary>
    ''' Writer shared by ExpForm_to_HTML and the ExpFormTML_ walkers through ExportaLinha; it is
    ''' opened at the start of ExpForm_to_HTML and closed at its end, so ExportaLinha may be called
    ''' only in between.
    ''' </summary>
    Private varArqTXT As StreamWriter
    ''' <summary>
    ''' Line buffer: each caller fills it and then calls ExportaLinha, which may blank it before
    ''' writing.
    ''' </summary>
    Private varLinhaTXT As String
    ''' <summary>
    ''' Set at the start of each Form_to_HTML call from the template's "#tipo" value; while True,
    ''' the FormTML_ walkers skip every grid so the listing grid is left for RelatorioGrade_to_HTML.
    ''' </summary>
    Dim varListagem As Boolean = False

    ''' <summary>
    ''' One reader reused by every HTMLSetValue call; each call replaces its content, so one call's
    ''' result must be taken before the next call starts.
    ''' </summary>
    Dim wbSet As New Af_HtmlLeitor

    ''' <summary>
    ''' Written by Form_to_HTML only when the template has a "#MargensTBLR" value; otherwise it
    ''' keeps whatever an earlier call stored, and HTML_ImprimeFormTest reads it after the call.
    ''' </summary>
    Public varHTMLMargens As tyHTMLMargens = Nothing

    Private Sub Exemplo_GetValue()
    End Sub

    ''' <summary>
    ''' Sample use of HTML_Tag_Set_Style: appends a right alignment to the element with id "#Total"
    ''' and writes the result to varPathSave, deleting any existing file first; a failed delete or
    ''' write shows the message in a box instead of throwing.
    ''' </summary>
    Public Function TestSetStyle(ByVal varPathOrigem As String, ByVal varPathSave As String)
        ' The template is read and later written in the system's default ANSI code page, so
        ' accented characters keep the same bytes on the way out.
        Dim varHTMLOriginal As String = File.ReadAllText(varPathOrigem, System.Text.Encoding.Default)
        Dim varHTMLSet As String = varHTMLOriginal

        Dim varLocTag = "#Total"
        Dim varStyleBusca = "text-align: right;"

        varHTMLSet = HTML_Tag_Set_Style(varHTMLOriginal, varLocTag, varStyleBusca)
        Try
            If File.Exists(varPathSave) Then Kill(varPathSave)
            File.WriteAllText(varPathSave, varHTMLSet, System.Text.Encoding.Default)
        Catch ex As Exception
            MsgBox("Erro : " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' File of one page of a paged report, as written here and read by f_Relatorio and f_RelPDF:
    ''' "C:\rel\vendas.htm" and "003" give "C:\rel\vendas-P003.htm". A path without an extension
    ''' is returned unchanged.
    ''' </summary>
    Public Function ArquivoPagina(ByVal varArquivo As String, ByVal varNumero As String) As String
        Dim varExtensao As String = System.IO.Path.GetExtension(varArquivo)
        If varExtensao = "" Then Return varArquivo
        ' GetExtension includes the dot, so cutting its length off the end removes ".htm" and the
        ' suffix goes in front of it.
        Return varArquivo.Substring(0, varArquivo.Length - varExtensao.Length) & "-P" & varNumero & varExtensao
    End Function

    ''' <summary>
    ''' Appends varAddStyle to the inline style of the first element found whose id equals varTagId,
    ''' and returns the head section followed by the body markup. Direct body children are checked
    ''' in order; a child with children is handled by a recursive call on its inner HTML, whose
    ''' result replaces that inner HTML, so the search reaches nested elements.
    ''' RelatorioGrade_to_HTML uses it to hide "totalrelatorio" on all but the last page.
    ''' </summary>
    Public Function HTML_Tag_Set_Style(ByVal varHtmlString As String, ByVal varTagId As String, ByVal varAddStyle As String) As String
        Dim WKBrow As New Af_HtmlLeitor
        ' The markup is given as document text and then written again into a new document through
        ' IHTMLDocument2; the element walk below reads the DOM built by that write.
        WKBrow.DocumentText = varHtmlString
        WKBrow.Document.OpenNew(True)

        Dim varIHTMLDocument2 As IHTMLDocument2 = TryCast(WKBrow.Document.DomDocument, IHTMLDocument2)
        Try
            varIHTMLDocument2.write(varHtmlString)
        Finally
            ' close ends the write stream even when write throws; the DOM is read only after this.
            varIHTMLDocument2.close()
        End Try

        Dim varHtlmHead As String = ""
        ' Keeps the outer HTML of the head element, if any, so it can be put back in front of the
        ' body markup, which is all the method returns otherwise.
        For Each elm As Af_HtmlElemento In WKBrow.Document.All
            Select Case elm.TagName.ToLower
                Case "head" : varHtlmHead = CStr(elm.OuterHtml)
            End Select
        Next

        ' An empty head in exactly this uppercase form is dropped, so a recursive call on an inner
        ' fragment adds no head of its own into the parent element.
        If varHtlmHead = "<HEAD></HEAD>" Then varHtlmHead = ""


        ' Only direct children of the body are visited here; deeper levels are reached through the
        ' recursion below.
        For i = 0 To WKBrow.Document.Body.Children.Count - 1
            Dim varTagOH = WKBrow.Document.Body.Children.Item(i).OuterHtml
            ' Holds the child count as text; the CDbl below reads it back as a number.
            Dim varTaglHtml As String = WKBrow.Document.Body.Children.Item(i).Children.Count
            Dim varTagIDFind = WKBrow.Document.Body.Children.Item(i).Id
            ' A child without an id is skipped together with its descendants, so a target nested
            ' inside an element that has no id is not reached.
            If varTagIDFind = vbNullString Then Continue For

            If varTagIDFind = varTagId Then
                ' The new style goes after a semicolon, so it follows any existing declarations;
                ' with no prior style the result starts with ";".
                WKBrow.Document.Body.Children.Item(i).Style += ";" & varAddStyle
                ' The first match returns at once, with the head section and the same link
                ' cleanup as the end of the walk.
                Return varHtlmHead & WKBrow.Document.Body.OuterHtml.Replace("about:", "")
            End If

            If CDbl(varTaglHtml) > 0 Then
                Dim varTagOIH = WKBrow.Document.Body.Children.Item(i).InnerHtml
                ' The returned markup is written back as this child's inner HTML, and the walk
                ' continues with the next child.
                WKBrow.Document.Body.Children.Item(i).InnerHtml = HTML_Tag_Set_Style(varTagOIH, varTagId, varAddStyle)
            End If
        Next

        ' Reached after the whole walk, which includes the case where a nested call made the
        ' change. The Replace removes every "about:" in the serialized body, not only those in
        ' links.
        Return varHtlmHead & WKBrow.Document.Body.OuterHtml.Replace("about:", "")
    End Function

    ''' <summary>
    ''' Returns the inner text of the element whose id attribute equals varTagId, or "" when there
    ''' is none. Template settings use ids that include the "#" itself, such as "#tipo" or
    ''' "#linhasporpagina", so the id is matched as given. Any exception during the lookup, a
    ''' missing element included, leaves the result as "", and callers treat "" as not set.
    ''' </summary>
    Public Function HTML_GetValue(ByVal varHtmlString As String, ByVal varTagId As String)
        Dim WKBrow As New Af_HtmlLeitor
        WKBrow.DocumentText = varHtmlString
        WKBrow.Document.OpenNew(True)

        Dim varIHTMLDocument2 As IHTMLDocument2 = TryCast(WKBrow.Document.DomDocument, IHTMLDocument2)
        Try
            varIHTMLDocument2.write(varHtmlString)
        Finally
            varIHTMLDocument2.close()
        End Try

        Dim varret As String = ""
        Try
            varret = WKBrow.Document.GetElementById(varTagId).GetAttribute("innerText")
        Catch ex As Exception
        End Try

        releaseObject(varIHTMLDocument2)
        releaseObject(WKBrow)
        Try
            varIHTMLDocument2 = Nothing
            WKBrow = Nothing
        Catch ex As Exception

        End Try

        Return varret
    End Function

    ''' <summary>
    ''' Sets the text of the element whose id is varTagId and returns the whole document as markup.
    ''' The element's outer HTML is taken before and after the change and swapped in the serialized
    ''' document, so everything else keeps its serialized text. It works on the shared wbSet reader;
    ''' Form_to_HTML and the FormTML_ walkers call it once per placeholder, each time on the
    ''' previous result.
    ''' </summary>
    Public Function HTMLSetValue(ByVal varHtmlString As String, ByVal varTagId As String, ByVal varTexto As String) As String
        wbSet.DocumentText = varHtmlString
        wbSet.Document.OpenNew(True)
        Dim varIHTMLDocument2 As IHTMLDocument2 = TryCast(wbSet.Document.DomDocument, IHTMLDocument2)
        Dim varIHTMLOuterHtml As String, varOHAlterada As String, varRetorno As String
        Dim varEncontrou As Boolean = False
        Try
            varIHTMLDocument2.write(varHtmlString)
            ' The document is replaced by the serialization of its html element, so the return
            ' comes from the parser even when nothing changes, and anything before <html>, such as
            ' a doctype, is not part of it. Taking the search text from this same serialization is
            ' what lets the Replace below find the element's old markup.
            varHtmlString = varIHTMLDocument2.body.parentElement.outerHTML
            Dim varHTMLElement = wbSet.Document.GetElementById(varTagId)
            ' No element with this id: the normalized document is returned without a value set.
            If varHTMLElement Is Nothing Then
                varRetorno = varHtmlString
            Else
                varEncontrou = True
                varIHTMLOuterHtml = wbSet.Document.GetElementById(varTagId).GetAttribute("OuterHtml")
                With varHTMLElement
                    .InnerText = varTexto
                End With

                varOHAlterada = wbSet.Document.GetElementById(varTagId).GetAttribute("OuterHtml")
            End If
        Finally
            varIHTMLDocument2.close()
        End Try

        ' varEncontrou tells whether the outer HTML pair was captured; the replacement is done
        ' only then.
        If varEncontrou Then
            varRetorno = ReplaceRegex(varHtmlString, varIHTMLOuterHtml, varOHAlterada)
            ' String Replace swaps every occurrence of the old outer HTML; since that markup holds
            ' the id, a second occurrence only exists when the same id is repeated with the same
            ' content.
            varRetorno = Replace(varHtmlString, varIHTMLOuterHtml, varOHAlterada)
        End If
        releaseObject(varIHTMLDocument2)
        Try
            varIHTMLDocument2 = Nothing
        Catch ex As Exception

        End Try

        ' InnerText stores the value as text, so any < or > in it comes back as &lt; and &gt;.
        ' These replacements turn them back into markup, which lets a value carry HTML tags. They
        ' apply to the whole document, so literal &lt; or &gt; written in the template also become
        ' < and >.
        Return varRetorno.Replace("&lt;", "<").Replace("&gt;", ">")
    End Function

    ''' <summary>
    ''' Fills varTagId and then the same id with suffixes _2 to _9, so a value can appear in up to
    ''' nine places with unique ids: "#Empresa.RazaoSocial", "#Empresa.RazaoSocial_2" and so on. A
    ''' suffix not in the template leaves the document as HTMLSetValue normalizes it, at the cost of
    ''' one parse per suffix.
    ''' </summary>
    Public Function HTMLSetValue2(ByVal varHtmlString As String, ByVal varTagId As String, ByVal varTexto As String) As String
        Dim varHtmlStringR As String = varHtmlString
        varHtmlStringR = HTMLSetValue(varHtmlStringR, varTagId, varTexto)
        ' There is no _1 suffix; the plain id takes that place.
        For i = 2 To 9
            varHtmlStringR = HTMLSetValue(varHtmlStringR, varTagId & "_" & i, varTexto)
        Next
        Return varHtmlStringR
    End Function

    ''' <summary>
    ''' Builds table rows from a grid, optionally wrapped in &lt;table&gt; and preceded by a header
    ''' row of the visible columns' header texts. With no column list, each visible cell of each row
    ''' in the range becomes a cell, in grid column order; with a list, the cells follow the list.
    ''' Cell values are the formatted values written as they are, with no HTML encoding.
    ''' </summary>
    Public Function GridToHTML(ByVal dt As DataGridView, _
                               Optional ByVal varTagTable As Boolean = False, _
                               Optional ByVal varTagTH As Boolean = True, _
                               Optional ByVal varRowIni As Integer = 0, _
                               Optional ByVal varRowFim As Integer = 0, _
                               Optional ByVal varColunas As String = "") As String

        Dim varHTML As String = ""
        Dim varColunasR = varColunas

        If varTagTable Then varHTML &= "<table>"
        If varTagTH Then
            varHTML &= "<tr>"
            For ic = 0 To dt.Columns.Count - 1
                If dt.Columns(ic).Visible Then varHTML &= "<th>" & dt.Columns(ic).HeaderText & "</th>"
            Next ic
            varHTML &= "</tr>"
        End If

        ' An end row of 0 means the grid's last data row (the new-entry row left out), so 0 to 0
        ' gives every row. Both ends of the range are inclusive.
        If varRowFim = 0 Then varRowFim = dt.Rows.Count - IIf(dt.AllowUserToAddRows, 2, 1)
        '-------------------------------------------------------------------------
        'Percorrendo todas as colunas
        If varColunas = "" Then
            For il = varRowIni To varRowFim
                varHTML &= "<tr>"
                For ic = 0 To dt.Columns.Count - 1
                    'Verificar se coluna está visivel
                    If dt.Rows(il).Cells(ic).Visible Then
                        Dim varRowAlinha As String = ""
                        ' Only MiddleCenter and MiddleRight give an align attribute; every other
                        ' alignment, including top or bottom right, leaves the cell unaligned.
                        If dt.Columns(ic).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then varRowAlinha = " align='center' "
                        If dt.Columns(ic).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then varRowAlinha = " align='right' "
                        varHTML &= "<td" & varRowAlinha & ">"
                        varHTML &= dt.Rows(il).Cells(ic).FormattedValue.ToString
                        varHTML &= "</td>"
                    End If
                Next ic
                varHTML &= "</tr>"
            Next
            '-------------------------------------------------------------------------
            'Percorrendo somente as colunas informadas (para ordenação de exibição HTML)
        Else
            ' Column list mode: varColunas names grid columns in parentheses, such as
            ' "(Codigo)(Nome)", and cells come out in that order, matched against column Name and
            ' written whatever the column's visibility. Text outside parentheses is ignored, so
            ' "(Codigo)[Custo](Nome)" as written by ExpForm_to_HTML gives Codigo and Nome only. A
            ' name that matches no column adds no cell.
            For il = varRowIni To varRowFim
                varHTML &= "<tr>"
                ' The parse below consumes varColunas, so it is restored from the saved copy for
                ' each row.
                varColunas = varColunasR
                Do Until InStr(varColunas, ")") = 0
                    ' Takes up to 9999 characters after the first "(" and then cuts at the first
                    ' ")"; the remaining list continues after that ")".
                    Dim varCol As String = Mid$(varColunas, InStr(varColunas, "(") + 1, 9999)
                    varCol = Mid$(varCol, 1, InStr(varCol, ")") - 1)
                    varColunas = Mid$(varColunas, InStr(varColunas, ")") + 1, 9999)

                    For ic = 0 To dt.Columns.Count - 1
                        If dt.Columns(ic).Name = varCol Then
                            Dim varRowAlinha As String = ""
                            If dt.Columns(ic).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then varRowAlinha = " align='center' "
                            If dt.Columns(ic).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then varRowAlinha = " align='right' "
                            varHTML &= "<td" & varRowAlinha & ">"
                            varHTML &= dt.Rows(il).Cells(ic).FormattedValue.ToString
                            varHTML &= "</td>"
                        End If
                    Next

                Loop
                ' Rows in this mode end with a line break, unlike the rows of the all-columns
                ' mode.
                varHTML &= "</tr>" & vbNewLine
            Next
        End If

        If varTagTable Then varHTML &= "</table>"

        Return varHTML
    End Function

    ''' <summary>
    ''' Builds a comma-separated list of JavaScript object literals, one per visible column from
    ''' index 1 on; column 0 is never listed. Each gets type 'spline', the column Name and a stack
    ''' named "sr" plus the column index, so visible columns 1 and 3 named Jan and Mar give "{ type:
    ''' 'spline', name: 'Jan', stack: 'sr1' },{ type: 'spline', name: 'Mar', stack: 'sr3' }".
    ''' </summary>
    Public Function GridToHTML_Series(ByVal dt As DataGridView, _
                           Optional varColunas As String = "") As String
        Dim varHTML As String = ""

        For ic = 1 To dt.Columns.Count - 1
            If dt.Columns(ic).Visible Then
                varHTML &= "{ type: 'spline', name: '" & dt.Columns(ic).Name & "', stack: 'sr" & ic & "' },"
            End If
        Next ic
        ' The trailing comma is cut off; the length check leaves the "" of a grid with no visible
        ' series column as it is.
        If (varHTML.Length > 1) Then varHTML = LeftPN(varHTML, varHTML.Length - 1)

        Return varHTML
    End Function

    'Exporta grid para HTML com a primeira coluna como titulo
    Public Function GridToHTML_THinRow(ByVal dt As DataGridView, _
                           Optional ByVal varTagTable As Boolean = False, _
                           Optional ByVal varTagTH As Boolean = True, _
                           Optional ByVal varRowIni As Integer = 0, _
                           Optional ByVal varRowFim As Integer = 0, _
                           Optional ByVal varColunas As String = "", _
                           Optional varColunasOcultas As Boolean = True, _
                           Optional varConverterNegativoPositivo As Boolean = False, _
                           Optional ByVal varComprimentoMaximoTitulo As Integer = 9999) As String
        ' Writes one table row per grid row, with the row title in a header cell followed by the
        ' data cells. Column roles come from DefaultCellStyle.Format: columns formatted "F" are
        ' left out, and the column formatted "Titulo" gives the title, column 0 when none is
        ' marked and the last one when several are. Numbers are written with two decimals and a
        ' dot separator, inside <thead> and <tbody> sections.
        Dim varHTML As String = ""
        Dim varColTitulo As Integer = 0
        Dim varColunasR = varColunas

        If varTagTable Then varHTML &= "<table>"
        If varTagTH Then
            varHTML &= "<thead><tr>"
            For ic = 0 To dt.Columns.Count - 1
                If dt.Columns(ic).DefaultCellStyle.Format = "F" Then
                    Continue For
                End If
                If dt.Columns(ic).DefaultCellStyle.Format = "Titulo" Then
                    varColTitulo = ic
                Else
                    If varColunasOcultas = False Then
                        If dt.Columns(ic).Visible = False Then
                            Continue For
                        End If
                    End If
                    ' Header cells are written only for visible columns, whatever
                    ' varColunasOcultas says.
                    If dt.Columns(ic).Visible Then varHTML &= "<th>" & dt.Columns(ic).HeaderText & "</th>"
                End If
            Next ic
            varHTML &= "</tr></thead>"
        End If
        varHTML &= "<tbody>"

        ' An end of 0 means the last grid row; unlike GridToHTML, the new-entry row is not left
        ' out.
        If varRowFim = 0 Then varRowFim = dt.Rows.Count - 1
        '-------------------------------------------------------------------------
        'Percorrendo todas as colunas
        For r = varRowIni To varRowFim
            varHTML &= "<tr>"
            'Colocando o titulo da linha na primeira posição
            varHTML &= "<th>"
            ' An empty title shows the fixed text "** SemTit **"; a title is passed through LeftPN
            ' with varComprimentoMaximoTitulo, 9999 by default.
            If dt.Rows(r).Cells(varColTitulo).FormattedValue.ToString <> "" Then
                varHTML &= LeftPN(dt.Rows(r).Cells(varColTitulo).FormattedValue.ToString, varComprimentoMaximoTitulo)
            Else
                varHTML &= "** SemTit **"
            End If
            varHTML &= "</th>"
            ' Data cells start at column 1, so column 0 never gives a data cell even when the
            ' title comes from another column.
            For c = 1 To dt.Columns.Count - 1
                'Verificar se coluna está visivel
                If dt.Columns(c).DefaultCellStyle.Format = "F" Then
                    Continue For
                End If
                If dt.Columns(c).DefaultCellStyle.Format = "Titulo" Then
                    Continue For
                End If

                ' With varColunasOcultas True, the default, hidden columns are not skipped here
                ' and still get a data cell.
                If varColunasOcultas = False Then
                    If dt.Columns(c).Visible = False Then
                        Continue For
                    End If
                End If

                Dim varRowAlinha As String = ""
                varHTML &= "<td" & varRowAlinha & ">"
                ' N2 columns parse the displayed text with CDbl in the current culture, reformat
                ' it as "0.00" and change the comma to a dot: in a culture with comma decimals,
                ' "1.234,50" becomes 1234.5, then "1234,50", then "1234.50". With
                ' varConverterNegativoPositivo, negatives lose their sign. Text that is not a
                ' number makes CDbl throw.
                If (dt.Columns(c).DefaultCellStyle.Format = "N2") Then
                    If varConverterNegativoPositivo Then
                        If CDbl(dt.Rows(r).Cells(c).FormattedValue.ToString) * 1.0 < 0.0 Then
                            varHTML &= Format(CDbl(dt.Rows(r).Cells(c).FormattedValue.ToString) * -1.0, "0.00").Replace(",", ".")
                        Else
                            varHTML &= Format(CDbl(dt.Rows(r).Cells(c).FormattedValue.ToString) * 1.0, "0.00").Replace(",", ".")
                        End If
                    Else
                        varHTML &= Format(CDbl(dt.Rows(r).Cells(c).FormattedValue.ToString) * 1.0, "0.00").Replace(",", ".")
                    End If
                Else
                    ' Other columns get the same formatting when their text is numeric; any other
                    ' text, empty included, becomes "0".
                    If IsNumeric(dt.Rows(r).Cells(c).FormattedValue.ToString) Then
                        If varConverterNegativoPositivo Then
                            If CDbl(dt.Rows(r).Cells(c).FormattedValue.ToString) * 1.0 < 0.0 Then
                                varHTML &= Format(CDbl(dt.Rows(r).Cells(c).FormattedValue.ToString) * -1.0, "0.00").Replace(",", ".")
                            Else
                                varHTML &= Format(CDbl(dt.Rows(r).Cells(c).FormattedValue.ToString) * 1.0, "0.00").Replace(",", ".")
                            End If
                        Else
                            varHTML &= Format(CDbl(dt.Rows(r).Cells(c).FormattedValue.ToString) * 1.0, "0.00").Replace(",", ".")
                        End If
                    Else
                        varHTML &= "0"
                    End If
                End If
                varHTML &= "</td>"
            Next
            varHTML &= "</tr>" & vbNewLine
        Next
        varHTML &= "</tbody>"

        Return varHTML
    End Function

    'Exporta grid para HTML com a linha de titulo como coluna
    Public Function GridToHTML_THinRowVert(ByVal dt As DataGridView, _
                           Optional ByVal varTagTable As Boolean = False, _
                           Optional ByVal varTagTH As Boolean = True, _
                           Optional ByVal varColIni As Integer = 1, _
                           Optional ByVal varColFim As Integer = 1, _
                           Optional ByVal varColunas As String = "", _
                           Optional varColunasOcultas As Boolean = True, _
                           Optional varConverterNegativoPositivo As Boolean = False, _
                           Optional ByVal varComprimentoMaximoTitulo As Integer = 9999) As String
        ' Transposed layout: each grid column in the range becomes a table row and each grid row a
        ' cell. The header row starts with "-" and then holds, for each grid row, the formatted
        ' value in the column named "Titulo"; a grid without such a column makes that lookup
        ' throw. Each body row also starts with a "-" header cell. Only columns formatted "N2" get
        ' values; cells of other columns stay empty. Every grid row is included, the new-entry row
        ' too.
        Dim varHTML As String = ""
        Dim varColTitulo As Integer = 0
        Dim varColunasR = varColunas

        If varTagTable Then varHTML &= "<table>"
        If varTagTH Then
            varHTML &= "<thead><tr>"
            varHTML &= "<th>"
            varHTML &= "-"
            varHTML &= "</th>"
            For ic = 0 To dt.Rows.Count - 1
                varHTML &= "<th>" & dt.Rows(ic).Cells("Titulo").FormattedValue.ToString & "</th>"
            Next
            varHTML &= "</tr></thead>"
        End If
        varHTML &= "<tbody>"

        ' The default range 1 to 1 gives only column 1; an end of 0 runs to the last column.
        If varColFim = 0 Then varColFim = dt.Columns.Count - 1
        '-------------------------------------------------------------------------
        'Percorrendo todas as colunas
        For c = varColIni To varColFim
            varHTML &= "<tr>"
            'Colocando o titulo da linha na primeira posição
            varHTML &= "<th>"
            varHTML &= "-"
            varHTML &= "</th>"
            For r = 0 To dt.Rows.Count - 1
                Dim varRowAlinha As String = ""
                varHTML &= "<td" & varRowAlinha & ">"
                If (dt.Columns(c).DefaultCellStyle.Format = "N2") Then
                    If varConverterNegativoPositivo Then
                        If CDbl(dt.Rows(r).Cells(c).FormattedValue.ToString) * 1.0 < 0.0 Then
                            varHTML &= Format(CDbl(dt.Rows(r).Cells(c).FormattedValue.ToString) * -1.0, "0.00").Replace(",", ".")
                        Else
                            varHTML &= Format(CDbl(dt.Rows(r).Cells(c).FormattedValue.ToString) * 1.0, "0.00").Replace(",", ".")
                        End If
                    Else
                        varHTML &= Format(CDbl(dt.Rows(r).Cells(c).FormattedValue.ToString) * 1.0, "0.00").Replace(",", ".")
                    End If
                End If
                varHTML &= "</td>"
            Next
            varHTML &= "</tr>" & vbNewLine
        Next
        varHTML &= "</tbody>"

        Return varHTML
    End Function

    ''' <summary>
    ''' Fills a listing template with a grid, one file per page. The template's block between
    ''' "&lt;#GridName&gt;" and "&lt;/#GridName&gt;", found in any letter case, holds the column
    ''' list; each page replaces the whole block, markers included, with that page's rows from
    ''' GridToHTML, and sets "&lt;#pagina&gt;" and "&lt;#paginas&gt;". Every page starts from the
    ''' unchanged template. Nothing is returned; the pages are written under ArquivoPagina names
    ''' built from varPathSave.
    ''' </summary>
    Public Function RelatorioGrade_to_HTML(ByRef varGrid As DataGridView, _
                                           ByVal varPathOrigem As String, _
                                           ByVal varPathSave As String
                                      ) As String
        Dim varHTMLOriginal As String = File.ReadAllText(varPathOrigem, System.Text.Encoding.Default)
        Dim varHTMLCompleto As String = varHTMLOriginal
        Dim varHTMLSavePage As String
        ' Page size is 10 lines unless the template's "#linhasporpagina" element holds a value,
        ' which CInt converts; a non-numeric value makes CInt throw.
        Dim varLinhasPorPag = 10
        If HTML_GetValue(varHTMLOriginal, "#linhasporpagina") <> "" Then varLinhasPorPag = CInt(HTML_GetValue(varHTMLOriginal, "#linhasporpagina"))
        Dim varPagina As Integer, varPagIni As Integer, varPagFim As Integer

        Dim varHTML As String = ""

        Dim HTMLGrade As String = "<#" & varGrid.Name & ">"

        ' Data rows only: the new-entry row is subtracted when the grid shows one.
        Dim varRowTotal As Integer = varGrid.Rows.Count
        If varGrid.AllowUserToAddRows Then varRowTotal -= 1
        Dim varSoma1 As Integer = 0
        ' Rounds the page count up: 41 rows at 10 lines give 4.1, Int gives 4 and the fraction
        ' adds 1, so 5 pages; 40 rows give exactly 4. An empty grid gives 0 pages and no file is
        ' written.
        If (varRowTotal / varLinhasPorPag) - Int(varRowTotal / varLinhasPorPag) > 0 Then varSoma1 = 1
        'Calculando a partir de um arquivo
        Dim varPaginastotal As Integer = CInt(Int(varRowTotal / varLinhasPorPag) + varSoma1)

        For varPagina = 1 To varPaginastotal
            varHTMLCompleto = varHTMLOriginal
            ' InStr returns the marker's position, which counts as True when nonzero; without the
            ' marker only the page numbers and the total hiding are applied.
            If InStr(varHTMLOriginal.ToLower, HTMLGrade.ToLower) Then
                Dim HTMLGradeFim As String = "</#" & varGrid.Name & ">"
                ' The block runs from the opening marker through the closing one: for
                ' "<#dg>(A)</#dg>" the opening is at 1, the closing at 9 and the length 9 - 1 + 5
                ' + 1 = 14, the whole text, because the closing marker is one character longer
                ' than the opening one.
                Dim HTMLGradeSet As String = Mid$(varHTMLOriginal, InStr(varHTMLOriginal.ToLower, HTMLGrade.ToLower), InStr(varHTMLOriginal.ToLower, HTMLGradeFim.ToLower) - InStr(varHTMLOriginal.ToLower, HTMLGrade.ToLower) + Len(HTMLGrade) + 1)
                ' The column list starts one character after the end of the opening marker, so the
                ' character right after the marker is skipped; below, line feeds are removed and
                ' the ends trimmed.
                Dim varColunasSet As String = Mid$(varHTMLOriginal, InStr(varHTMLOriginal.ToLower, HTMLGrade.ToLower) + Len(HTMLGrade) + 1, 9999)
                varColunasSet = Trim(Mid$(varColunasSet, 1, InStr(varColunasSet.ToLower, HTMLGradeFim.ToLower) - 1).Replace(vbLf, ""))
                ' Zero-based row range of the page: page 2 at 10 lines covers rows 10 to 19.
                varPagIni = (varPagina - 1) * varLinhasPorPag
                varPagFim = varPagina * varLinhasPorPag - 1
                ' A page end past the data is clamped: to varRowTotal when the grid has a
                ' new-entry row, otherwise to varRowTotal - 1, so 25 rows on page 3 at 10 lines
                ' end at row 24.
                If varPagFim < varRowTotal Then
                Else
                    If varGrid.AllowUserToAddRows Then
                        varPagFim = varRowTotal
                    Else
                        varPagFim = varRowTotal - 1
                    End If
                End If
                varHTML = GridToHTML(varGrid, False, False, varPagIni, varPagFim, varColunasSet)
                ' Replace works on the original text, so the block is found again for each page.
                varHTMLCompleto = varHTMLOriginal.Replace(HTMLGradeSet, varHTML)
            End If
            ' Page numbers in the text use two digits, "03" of "05", while file names use three.
            varHTMLCompleto = varHTMLCompleto.Replace("<#pagina>", Format(varPagina, "00"))
            varHTMLCompleto = varHTMLCompleto.Replace("<#paginas>", Format(varPaginastotal, "00"))
            If varPagina <> varPaginastotal Then
                ' On every page but the last, the element with id "totalrelatorio" gets
                ' display:none; the page then holds the head and body markup rebuilt by
                ' HTML_Tag_Set_Style.
                varHTMLCompleto = HTML_Tag_Set_Style(varHTMLCompleto, "totalrelatorio", "display:none;")
            End If
            ' The dot before the extension gets the page suffix: "Rel.html" on page 3 becomes
            ' "Rel-P003.html".
            varHTMLSavePage = ArquivoPagina(varPathSave, Format(varPagina, "000"))
            ' With an empty save path the pages are built but none is written.
            If varPathSave <> "" Then
                Try
                    If File.Exists(varHTMLSavePage) Then Kill(varHTMLSavePage)
                    File.WriteAllText(varHTMLSavePage, varHTMLCompleto, System.Text.Encoding.Default)
                Catch ex As Exception
                    MsgBox("Erro : " & ex.Message)
                End Try
            End If
        Next

    End Function

    ''' <summary>
    ''' Fills the template at varPathOrigem with the form's data and saves it to varPathSave.
    ''' Settings come from template elements: "#tipo" equal to "listagem" turns on listing mode,
    ''' "#MargensTBLR" gives margins, "#grade" names the listing grid. Dates, company data and each
    ''' supported control are set by HTMLSetValue, using "#" plus the control Name as id. In listing
    ''' mode the saved file is then paged by RelatorioGrade_to_HTML and varPaginas gets the page
    ''' count.
    ''' </summary>
    Public Function Form_to_HTML(ByRef varForm As Form, _
                                ByVal varPathOrigem As String, _
                                ByVal varPathSave As String, _
                                Optional ByRef varPaginas As String = "", _
                                Optional ByRef varMargens As String = "") As String

        Dim varHTMLOriginal As String = File.ReadAllText(varPathOrigem, System.Text.Encoding.Default)
        ' Reset on every call, since the FormTML_ walkers read it while this call runs.
        varListagem = False
        If LCase(HTML_GetValue(varHTMLOriginal, "#tipo")) = "listagem" Then
            varListagem = True
        End If

        ' varMargens is consumed while parsing: after "10|15|5|5" it holds "5", still not empty,
        ' which is what HTML_ImprimeFormTest checks before reading varHTMLMargens. A value with
        ' fewer than three "|" gives Mid a negative length and the call throws.
        varMargens = HTML_GetValue(varHTMLOriginal, "#MargensTBLR")
        If varMargens <> "" Then
            varHTMLMargens.Top = CInt(Mid(varMargens, 1, InStr(varMargens, "|") - 1))
            varMargens = Mid$(varMargens, InStr(varMargens, "|") + 1, 999)

            varHTMLMargens.Bottom = CInt(Mid(varMargens, 1, InStr(varMargens, "|") - 1))
            varMargens = Mid$(varMargens, InStr(varMargens, "|") + 1, 999)

            varHTMLMargens.Left = CInt(Mid(varMargens, 1, InStr(varMargens, "|") - 1))
            varMargens = Mid$(varMargens, InStr(varMargens, "|") + 1, 999)

            varHTMLMargens.Right = CInt(Mid(varMargens, 1, 999))
        End If

        'Obtendo dados diversos 
        varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#DataExtenso", Date.Now.ToLongDateString)
        ' Each placeholder is filled on the result of the previous call; ids absent from the
        ' template leave the text as normalized. The long date follows the current culture, the
        ' others use fixed day/month/year and 24-hour patterns.
        varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#Data", Format$(Date.Now, "dd/MM/yyyy"))
        varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#DataHora", Format$(Date.Now, "dd/MM/yyyy HH:mm:ss"))
        varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#Hora", Format$(Date.Now, "HH:mm:ss"))

        'Obtendo dados da empresa
        varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#Empresa.Loja", varVG_Empresa.CodigoLoja)
        ' Names go through HTMLSetValue2, so they may appear several times with ids ending _2 to
        ' _9.
        varHTMLOriginal = HTMLSetValue2(varHTMLOriginal, "#Empresa.RazaoSocial", varVG_Empresa.Nome)
        varHTMLOriginal = HTMLSetValue2(varHTMLOriginal, "#Empresa.NomeFantasia", varVG_Empresa.NomeFantasia)
        varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#Empresa.Endereco", varVG_Empresa.End_Rua & ", " & varVG_Empresa.End_Numero)
        varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#Empresa.Municipio", varVG_Empresa.Municipio)
        ' The words "Comercial" and "Residencial" are removed from the phone text wherever they
        ' occur.
        varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#Empresa.Telefone", varVG_Empresa.Telefone.Replace("Comercial", "").Replace("Residencial", ""))
        varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#Empresa.CNPJ", varVG_Empresa.CNPJ)
        varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#Empresa.IE", varVG_Empresa.InscricaoEstadual)
        ' The register number is filled only when varGSerieNFCe is numeric; otherwise
        ' "#Empresa.Caixa" keeps the template's text.
        If IsNumeric(varGSerieNFCe) Then
            varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#Empresa.Caixa", varGSerieNFCe)
        End If
        'Obtendo os dados da tela

        For i = 0 To varForm.Controls.Count - 1
            ' A grid directly on the form is never filled here: in listing mode it is skipped,
            ' otherwise it only beeps. Grids inside panels are filled by FormTML_Pnl.
            If TypeOf varForm.Controls(i) Is DataGridView Then
                If varListagem Then
                    Continue For
                End If
                Beep()
            End If
            If TypeOf varForm.Controls(i) Is TabControl Then varHTMLOriginal = FormTML_Tab(CType(varForm.Controls(i), TabControl), varHTMLOriginal)
            If TypeOf varForm.Controls(i) Is GroupBox Then varHTMLOriginal = FormTML_Grp(CType(varForm.Controls(i), GroupBox), varHTMLOriginal)
            If TypeOf varForm.Controls(i) Is Panel Then varHTMLOriginal = FormTML_Pnl(CType(varForm.Controls(i), Panel), varHTMLOriginal)
            If TypeOf varForm.Controls(i) Is Label Then varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#" & varForm.Controls(i).Name, varForm.Controls(i).Text)
            If TypeOf varForm.Controls(i) Is TextBox Then varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#" & varForm.Controls(i).Name, varForm.Controls(i).Text)
            If TypeOf varForm.Controls(i) Is MaskedTextBox Then varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#" & varForm.Controls(i).Name, varForm.Controls(i).Text)
            'Teste datetime
            If TypeOf varForm.Controls(i) Is DateTimePicker Then
                ' An unchecked date picker fills its placeholder with "***" instead of a date.
                Dim varDateTime As DateTimePicker = CType(varForm.Controls(i), DateTimePicker)
                If varDateTime.Checked Then
                    varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#" & varForm.Controls(i).Name, Format$(varDateTime.Value, "dd/MM/yyyy"))
                Else
                    varHTMLOriginal = HTMLSetValue(varHTMLOriginal, "#" & varForm.Controls(i).Name, "***")
                End If
            End If
        Next

        'Salvando arquivo html com os dados ajustados
        If varPathSave <> "" Then
            ' The filled page must be written before the listing step below, which reads its
            ' template back from this same path.
            Try
                If File.Exists(varPathSave) Then Kill(varPathSave)
                File.WriteAllText(varPathSave, varHTMLOriginal, System.Text.Encoding.Default)
            Catch ex As Exception
                MsgBox("Erro : " & ex.Message)
            End Try
        End If

        'Chamando o relatório dos itens para relatório (gradview)
        If varListagem Then
            ' The listing grid is looked up by the name in "#grade", searching nested containers
            ' with names compared in lower case.
            Dim varGradName As String = HTML_GetValue(varHTMLOriginal, "#grade")
            Dim varDtGrd As DataGridView = Procura_DataGridView(varForm, varGradName)
            If IsNothing(varDtGrd) Then
                MsgBox("Não foi possível encontrar na tela a datagridview solicitada : " & vbNewLine & varGradName, MsgBoxStyle.Critical, "Erro no relatório")
            Else
                ' Template and save path are both varPathSave: the pages start from the already
                ' filled file and are written as its -P001, -P002 files.
                RelatorioGrade_to_HTML(varDtGrd, varPathSave, varPathSave)
                Dim varLinhasPorPag = 10
                If HTML_GetValue(varHTMLOriginal, "#linhasporpagina") <> "" Then varLinhasPorPag = CInt(HTML_GetValue(varHTMLOriginal, "#linhasporpagina"))
                Dim varRowTotal As Integer = varDtGrd.Rows.Count - IIf(varDtGrd.AllowUserToAddRows, 1, 0)
                ' The data rows (without the new-entry row) over the lines per page, rounded up, as
                ' RelatorioGrade_to_HTML wrote the pages: 41 rows at 40 lines give 2.
                varPaginas = Math.Ceiling(varRowTotal / varLinhasPorPag)
            End If
        End If

    End Function

    ''' <summary>
    ''' Fills placeholders from the controls inside a tab control and returns the updated markup. It
    ''' calls FormTML_Tab, FormTML_Grp and FormTML_Pnl for nested containers, so any nesting depth
    ''' is covered; since the pages are Panels, their contents are handled by FormTML_Pnl. Grids are
    ''' skipped in listing mode and not filled here otherwise.
    ''' </summary>
    Private Function FormTML_Tab(ByRef varTab As TabControl, ByVal varHTMLOrigem As String)
        Dim varCColl = varTab.Controls
        For Each varCtrl As Control In varCColl
            If TypeOf varCtrl Is DataGridView Then
                If varListagem Then
                    Continue For
                End If
            End If
            ' A nested container is processed before the placeholder tests below; a container is
            ' none of those control types, so it is never also set as a value.
            If TypeOf varCtrl Is TabControl Then varHTMLOrigem = FormTML_Tab(CType(varCtrl, TabControl), varHTMLOrigem)
            If TypeOf varCtrl Is GroupBox Then varHTMLOrigem = FormTML_Grp(CType(varCtrl, GroupBox), varHTMLOrigem)
            If TypeOf varCtrl Is Panel Then varHTMLOrigem = FormTML_Pnl(CType(varCtrl, Panel), varHTMLOrigem)
            If TypeOf varCtrl Is Label Then varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, varCtrl.Text)
            If TypeOf varCtrl Is TextBox Then varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, varCtrl.Text)
            If TypeOf varCtrl Is MaskedTextBox Then varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, varCtrl.Text)
            'Teste datetime
            If TypeOf varCtrl Is DateTimePicker Then
                Dim varDateTime As DateTimePicker = CType(varCtrl, DateTimePicker)
                If varDateTime.Checked Then
                    varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, Format$(varDateTime.Value, "dd/MM/yyyy"))
                Else
                    varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, "***")
                End If
            End If
        Next

        Return varHTMLOrigem
    End Function

    ''' <summary>
    ''' Same walk as FormTML_Tab for a group box; a grid outside listing mode only beeps and is not
    ''' filled.
    ''' </summary>
    Private Function FormTML_Grp(ByRef varGrp As GroupBox, ByVal varHTMLOrigem As String)
        Dim varCColl = varGrp.Controls
        For Each varCtrl As Control In varCColl
            If TypeOf varCtrl Is DataGridView Then
                If varListagem Then
                    Continue For
                End If
                Beep()
            End If
            If TypeOf varCtrl Is TabControl Then varHTMLOrigem = FormTML_Tab(CType(varCtrl, TabControl), varHTMLOrigem)
            If TypeOf varCtrl Is GroupBox Then varHTMLOrigem = FormTML_Grp(CType(varCtrl, GroupBox), varHTMLOrigem)
            If TypeOf varCtrl Is Panel Then varHTMLOrigem = FormTML_Pnl(CType(varCtrl, Panel), varHTMLOrigem)
            If TypeOf varCtrl Is Label Then varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, varCtrl.Text)
            If TypeOf varCtrl Is TextBox Then varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, varCtrl.Text)
            If TypeOf varCtrl Is MaskedTextBox Then varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, varCtrl.Text)
            'Teste datetime
            If TypeOf varCtrl Is DateTimePicker Then
                Dim varDateTime As DateTimePicker = CType(varCtrl, DateTimePicker)
                If varDateTime.Checked Then
                    varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, Format$(varDateTime.Value, "dd/MM/yyyy"))
                Else
                    varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, "***")
                End If
            End If

        Next
        Return varHTMLOrigem
    End Function

    ''' <summary>
    ''' Same walk for a panel, and the only walker that fills a grid: outside listing mode, a grid
    ''' whose "&lt;#Name&gt;" block is in the markup gets all its rows through GridToHTML with the
    ''' block's text as column list. Unlike RelatorioGrade_to_HTML, line feeds in that text are
    ''' kept; the column parse reads only names in parentheses, so they add nothing.
    ''' </summary>
    Private Function FormTML_Pnl(ByRef varGrp As Panel, ByVal varHTMLOrigem As String) As String
        Dim varCColl = varGrp.Controls
        For Each varCtrl As Control In varCColl
            If TypeOf varCtrl Is DataGridView Then
                If varListagem Then
                    Continue For
                End If
                Dim HTMLGrade As String = "<#" & varCtrl.Name & ">"
                Dim HTMLGradeFim As String = "</#" & varCtrl.Name & ">"
                ' The marker is found in any letter case, while the Replace below is
                ' case-sensitive; it still matches because HTMLGradeSet is cut from this same
                ' text.
                If InStr(varHTMLOrigem.ToLower, HTMLGrade.ToLower) Then
                    Dim HTMLGradeSet As String = Mid$(varHTMLOrigem, InStr(varHTMLOrigem.ToLower, HTMLGrade.ToLower), InStr(varHTMLOrigem.ToLower, HTMLGradeFim.ToLower) - InStr(varHTMLOrigem.ToLower, HTMLGrade.ToLower) + Len(HTMLGrade) + 1)
                    Dim varColunasSet As String = Mid$(varHTMLOrigem, InStr(varHTMLOrigem.ToLower, HTMLGrade.ToLower) + Len(HTMLGrade) + 1, 9999)
                    varColunasSet = Mid$(varColunasSet, 1, InStr(varColunasSet.ToLower, HTMLGradeFim.ToLower) - 1)
                    ' Start 0 with end 0 gives every data row, the new-entry row left out.
                    Dim varHTML = GridToHTML(CType(varCtrl, DataGridView), False, False, 0, 0, varColunasSet)
                    varHTMLOrigem = varHTMLOrigem.Replace(HTMLGradeSet, varHTML)
                End If
            End If
            If TypeOf varCtrl Is TabControl Then varHTMLOrigem = FormTML_Tab(CType(varCtrl, TabControl), varHTMLOrigem)
            If TypeOf varCtrl Is GroupBox Then varHTMLOrigem = FormTML_Grp(CType(varCtrl, GroupBox), varHTMLOrigem)
            If TypeOf varCtrl Is Panel Then varHTMLOrigem = FormTML_Pnl(CType(varCtrl, Panel), varHTMLOrigem)
            If TypeOf varCtrl Is Label Then varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, varCtrl.Text)
            If TypeOf varCtrl Is TextBox Then varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, varCtrl.Text)
            If TypeOf varCtrl Is MaskedTextBox Then varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, varCtrl.Text)
            'Teste datetime
            If TypeOf varCtrl Is DateTimePicker Then
                Dim varDateTime As DateTimePicker = CType(varCtrl, DateTimePicker)
                If varDateTime.Checked Then
                    varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, Format$(varDateTime.Value, "dd/MM/yyyy"))
                Else
                    varHTMLOrigem = HTMLSetValue(varHTMLOrigem, "#" & varCtrl.Name, "***")
                End If
            End If
        Next
        Return varHTMLOrigem
    End Function

    ''' <summary>
    ''' Depth-first search for a grid by Name, compared in lower case; the first match in control
    ''' order is returned, Nothing if none. It recurses through tab controls, group boxes and panels
    ''' with the Procura_DtGrd_ helpers, and tab pages are searched as panels.
    ''' </summary>
    Public Function Procura_DataGridView(ByRef varForm As Form, ByVal varGradeName As String) As DataGridView
        For i = 0 To varForm.Controls.Count - 1
            If TypeOf varForm.Controls(i) Is DataGridView Then
                If LCase(varForm.Controls(i).Name) = varGradeName.ToLower Then
                    Return CType(varForm.Controls(i), DataGridView)
                End If
            End If
            If TypeOf varForm.Controls(i) Is TabControl Then
                Dim varDataGrade As DataGridView = Procura_DtGrd_Tab(CType(varForm.Controls(i), TabControl), varGradeName)
                If Not IsNothing(varDataGrade) Then Return varDataGrade
            End If
            If TypeOf varForm.Controls(i) Is GroupBox Then
                Dim varDataGrade As DataGridView = Procura_DtGrd_Grp(CType(varForm.Controls(i), GroupBox), varGradeName)
                If Not IsNothing(varDataGrade) Then Return varDataGrade
            End If
            If TypeOf varForm.Controls(i) Is Panel Then
                Dim varDataGrade As DataGridView = Procura_DtGrd_Pnl(CType(varForm.Controls(i), Panel), varGradeName)
                If Not IsNothing(varDataGrade) Then Return varDataGrade
            End If

        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Searches a tab control's children, its pages, with the same tests as Procura_DataGridView; a
    ''' Nothing from a nested search lets the loop go on to the next control.
    ''' </summary>
    Private Function Procura_DtGrd_Tab(ByRef varTab As TabControl, ByVal varGradeName As String) As DataGridView
        Dim varCColl = varTab.Controls
        For Each varCtrl As Control In varCColl
            If TypeOf varCtrl Is DataGridView Then
                If LCase(varCtrl.Name) = varGradeName.ToLower Then
                    Return CType(varCtrl, DataGridView)
                End If
            End If
            If TypeOf varCtrl Is TabControl Then
                Dim varDataGrade As DataGridView = Procura_DtGrd_Tab(CType(varCtrl, TabControl), varGradeName)
                If Not IsNothing(varDataGrade) Then Return varDataGrade
            End If
            If TypeOf varCtrl Is GroupBox Then
                Dim varDataGrade As DataGridView = Procura_DtGrd_Grp(CType(varCtrl, GroupBox), varGradeName)
                If Not IsNothing(varDataGrade) Then Return varDataGrade
            End If
            If TypeOf varCtrl Is Panel Then
                Dim varDataGrade As DataGridView = Procura_DtGrd_Pnl(CType(varCtrl, Panel), varGradeName)
                If Not IsNothing(varDataGrade) Then Return varDataGrade
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Same search inside a group box.
    ''' </summary>
    Private Function Procura_DtGrd_Grp(ByRef varTab As GroupBox, ByVal varGradeName As String) As DataGridView
        Dim varCColl = varTab.Controls
        For Each varCtrl As Control In varCColl
            If TypeOf varCtrl Is DataGridView Then
                If LCase(varCtrl.Name) = varGradeName.ToLower Then
                    Return CType(varCtrl, DataGridView)
                End If
            End If
            If TypeOf varCtrl Is TabControl Then
                Dim varDataGrade As DataGridView = Procura_DtGrd_Tab(CType(varCtrl, TabControl), varGradeName)
                If Not IsNothing(varDataGrade) Then Return varDataGrade
            End If
            If TypeOf varCtrl Is GroupBox Then
                Dim varDataGrade As DataGridView = Procura_DtGrd_Grp(CType(varCtrl, GroupBox), varGradeName)
                If Not IsNothing(varDataGrade) Then Return varDataGrade
            End If
            If TypeOf varCtrl Is Panel Then
                Dim varDataGrade As DataGridView = Procura_DtGrd_Pnl(CType(varCtrl, Panel), varGradeName)
                If Not IsNothing(varDataGrade) Then Return varDataGrade
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Same search inside a panel, which is also where each tab page's controls are searched.
    ''' </summary>
    Private Function Procura_DtGrd_Pnl(ByRef varTab As Panel, ByVal varGradeName As String) As DataGridView
        Dim varCColl = varTab.Controls
        For Each varCtrl As Control In varCColl
            If TypeOf varCtrl Is DataGridView Then
                If LCase(varCtrl.Name) = varGradeName.ToLower Then
                    Return CType(varCtrl, DataGridView)
                End If
            End If
            If TypeOf varCtrl Is TabControl Then
                Dim varDataGrade As DataGridView = Procura_DtGrd_Tab(CType(varCtrl, TabControl), varGradeName)
                If Not IsNothing(varDataGrade) Then Return varDataGrade
            End If
            If TypeOf varCtrl Is GroupBox Then
                Dim varDataGrade As DataGridView = Procura_DtGrd_Grp(CType(varCtrl, GroupBox), varGradeName)
                If Not IsNothing(varDataGrade) Then Return varDataGrade
            End If
            If TypeOf varCtrl Is Panel Then
                Dim varDataGrade As DataGridView = Procura_DtGrd_Pnl(CType(varCtrl, Panel), varGradeName)
                If Not IsNothing(varDataGrade) Then Return varDataGrade
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Prints an HTML file through the f_WebKit form: the form is shown, pending messages are
    ''' processed and TempoMilisec is given 1000 ms before the file is set and Imprimir is called.
    ''' With varShow False the form is closed and disposed after Imprimir returns; with True it
    ''' stays open.
    ''' </summary>
    Public Sub WKImprimir(ByVal pathD As String, Optional ByVal varShow As Boolean = False)
        f_WebKit.Show()
        Application.DoEvents()
        TempoMilisec(1000, True)
        f_WebKit.varArquivo = pathD
        f_WebKit.Imprimir(varShow)
        f_WebKit.Select()
        Application.DoEvents()

        If Not varShow Then
            f_WebKit.Close()
            f_WebKit.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Test run of the whole chain: writes the form's control listing, fills the test template in
    ''' App_Path's Relatorios\Teste folder into Rel-Teste.html, then passes margins, page count and
    ''' file to f_Relatorio and shows it.
    ''' </summary>
    Public Sub HTML_ImprimeFormTest(ByRef varForm As Form)
        ExpForm_to_HTML(varForm)
        Dim varPathOrigem As String = App_Path() & "\Relatorios\Teste\Teste.html"
        Dim varPathSave As String = App_Path() & "\Relatorios\Teste\Rel-Teste.html"
        ' Both are passed ByRef and may come back unset; an unset String compares equal to "" in
        ' Visual Basic, so the checks below treat it as empty.
        Dim varMargens As String, varPaginas As String
        Form_to_HTML(varForm, varPathOrigem, varPathSave, varPaginas, varMargens)

        ' Margins are shown only when the template had "#MargensTBLR"; otherwise the labels keep
        ' their text.
        If varMargens <> "" Then
            f_Relatorio.lblMTop.Text = varHTMLMargens.Top
            f_Relatorio.lblMBottom.Text = varHTMLMargens.Bottom
            f_Relatorio.lblMLeft.Text = varHTMLMargens.Left
            f_Relatorio.lblMRight.Text = varHTMLMargens.Right
        End If
        f_Relatorio.LblPaginas.Text = "01"
        ' The page count defaults to "01"; a listing gives the count unpadded, such as "2".
        If varPaginas <> "" Then f_Relatorio.LblPaginas.Text = varPaginas
        f_Relatorio.varPaginado = False
        f_Relatorio.varArquivo = varPathSave
        f_Relatorio.Show()
        f_Relatorio.Select()

    End Sub

    ''' <summary>
    ''' Writes a plain text listing of the form's control names, with each grid's columns. The file
    ''' goes to C:\PNXML with every "f_" removed from the form name: form f_Vendas gives
    ''' "form-(Vendas).TXT". Controls inside nested containers are listed before the container's own
    ''' name, and a grid's name is followed by a line such as "  -&gt; (Codigo)(Nome)[Custo]",
    ''' visible columns in parentheses and hidden ones in brackets, the form GridToHTML reads as a
    ''' column list.
    ''' </summary>
    Public Function ExpForm_to_HTML(ByRef varForm As Form)
        path = "C:\PNXML\form-(" & varForm.Name.Replace("f_", "") & ").TXT"

        'Verificando se caminho existe
        MKDirSub(path)

        ' Deleting first makes AppendText start a new file; an error, such as no file yet, is
        ' ignored.
        Try
            Kill(path)
        Catch ex As Exception
        End Try

        varArqTXT = File.AppendText(path)
        For i = 0 To varForm.Controls.Count - 1
            ' Containers are walked before this control's own name is written, so nested names
            ' come first.
            If TypeOf varForm.Controls(i) Is TabControl Then ExpFormTML_Tab(CType(varForm.Controls(i), TabControl))

            If TypeOf varForm.Controls(i) Is GroupBox Then ExpFormTML_Grp(CType(varForm.Controls(i), GroupBox))
            If TypeOf varForm.Controls(i) Is Panel Then ExpFormTML_Pnl(CType(varForm.Controls(i), Panel))

            varLinhaTXT = varForm.Controls(i).Name
            ExportaLinha()
            If TypeOf varForm.Controls(i) Is DataGridView Then
                varLinhaTXT = "  -> "
                With CType(varForm.Controls(i), DataGridView)
                    For c = 0 To .Columns.Count - 1
                        If .Columns(c).Visible Then
                            varLinhaTXT &= "(" & .Columns(c).Name & ")"
                        Else
                            varLinhaTXT &= "[" & .Columns(c).Name & "]"
                        End If
                    Next
                End With
                ExportaLinha()
            End If

        Next
        ' Flush and Close end the listing; ExportaLinha must not be called after this until the
        ' next listing opens the writer.
        varArqTXT.Flush()
        varArqTXT.Close()
    End Function
    ''' <summary>
    ''' Writes the names inside a tab control, recursing into nested containers before writing each
    ''' control's own name; its children are tab pages, listed by name after their contents.
    ''' </summary>
    Private Function ExpFormTML_Tab(ByRef varTab As TabControl)
        Dim varCColl = varTab.Controls
        For Each varCtrl As Control In varCColl
            If TypeOf varCtrl Is TabControl Then ExpFormTML_Tab(CType(varCtrl, TabControl))
            If TypeOf varCtrl Is GroupBox Then ExpFormTML_Grp(CType(varCtrl, GroupBox))
            If TypeOf varCtrl Is Panel Then ExpFormTML_Pnl(CType(varCtrl, Panel))
            varLinhaTXT = varCtrl.Name
            ExportaLinha()
            If TypeOf varCtrl Is DataGridView Then
                varLinhaTXT = "  -> "
                With CType(varCtrl, DataGridView)
                    For c = 0 To .Columns.Count - 1
                        If .Columns(c).Visible Then
                            varLinhaTXT &= "(" & .Columns(c).Name & ")"
                        Else
                            varLinhaTXT &= "[" & .Columns(c).Name & "]"
                        End If
                    Next
                End With
                ExportaLinha()
            End If
        Next
    End Function

    ''' <summary>
    ''' Same listing for a group box's controls.
    ''' </summary>
    Private Function ExpFormTML_Grp(ByRef varGrp As GroupBox)
        Dim varCColl = varGrp.Controls
        For Each varCtrl As Control In varCColl
            If TypeOf varCtrl Is TabControl Then ExpFormTML_Tab(CType(varCtrl, TabControl))
            If TypeOf varCtrl Is GroupBox Then ExpFormTML_Grp(CType(varCtrl, GroupBox))
            If TypeOf varCtrl Is Panel Then ExpFormTML_Pnl(CType(varCtrl, Panel))
            varLinhaTXT = varCtrl.Name
            ExportaLinha()
            If TypeOf varCtrl Is DataGridView Then
                varLinhaTXT = "  -> "
                With CType(varCtrl, DataGridView)
                    For c = 0 To .Columns.Count - 1
                        If .Columns(c).Visible Then
                            varLinhaTXT &= "(" & .Columns(c).Name & ")"
                        Else
                            varLinhaTXT &= "[" & .Columns(c).Name & "]"
                        End If
                    Next
                End With
                ExportaLinha()
            End If
        Next
    End Function

    ''' <summary>
    ''' Same listing for a panel's controls, tab pages included.
    ''' </summary>
    Private Function ExpFormTML_Pnl(ByRef varGrp As Panel)
        Dim varCColl = varGrp.Controls
        For Each varCtrl As Control In varCColl
            If TypeOf varCtrl Is TabControl Then ExpFormTML_Tab(CType(varCtrl, TabControl))
            If TypeOf varCtrl Is GroupBox Then ExpFormTML_Grp(CType(varCtrl, GroupBox))
            If TypeOf varCtrl Is Panel Then ExpFormTML_Pnl(CType(varCtrl, Panel))
            varLinhaTXT = varCtrl.Name
            ExportaLinha()
            If TypeOf varCtrl Is DataGridView Then
                varLinhaTXT = "  -> "
                With CType(varCtrl, DataGridView)
                    For c = 0 To .Columns.Count - 1
                        If .Columns(c).Visible Then
                            varLinhaTXT &= "(" & .Columns(c).Name & ")"
                        Else
                            varLinhaTXT &= "[" & .Columns(c).Name & "]"
                        End If
                    Next
                End With
                ExportaLinha()
            End If
        Next

    End Function

    ''' <summary>
    ''' The line text is compared in lower case, through LeftPN with 5 and 3 characters, against
    ''' "label" and "cmd"; a match blanks it, and an empty line is never written. Each written line
    ''' ends with vbNewLine.
    ''' </summary>
    Private Sub ExportaLinha()
        If LeftPN(varLinhaTXT.ToLower, 5) = "label" Then varLinhaTXT = ""
        If LeftPN(varLinhaTXT.ToLower, 3) = "cmd" Then varLinhaTXT = ""
        If varLinhaTXT <> "" Then varArqTXT.Write(varLinhaTXT & vbNewLine)
    End Sub

End Module
