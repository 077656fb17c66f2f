Option Explicit On
Imports System.IO
Imports HtmlAgilityPack
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports PdfSharp.Pdf

''' <summary>
''' PDF dos relatorios "PDF2-*.html". GeraPDF preenche o modelo HTML (ids no formato lido por
''' Af_PDF.GeraPDF: "&amp;Controle.Text", "&amp;Grade.Coluna", "#Empresa.RazaoSocial", "#Data", "text"...)
''' com a tela e grava o PDF ao lado do modelo, com ".pdf" no lugar de ".html". O HTML e lido pelo
''' HtmlAgilityPack, sem navegador, e a pagina sai em texto simples: os LABEL de mesmo "top" numa
''' linha, cada um no seu "left"; cada TABLE traz as linhas da DataGridView de mesmo id (colunas
''' dos TD, titulos dos TH); HR e um traco. "#paginaW"/"#paginaH" dao o tamanho da pagina
''' (altura 999: do tamanho do conteudo). PDF_Open e PDF_Print usam as rotinas de AFuncoes.
''' </summary>
Public Class Veltatia_PDF_Form

    ''' <summary>
    ''' Margin in points on every side. It is the starting varY of each page, the default left, the
    ''' bottom limit in Quebra and the right limit for label and table widths.
    ''' </summary>
    Private Const varMargem As Double = 20

    ''' <summary>
    ''' Form whose controls supply label texts and grids. GeraPDF must set it before Monta, because
    ''' Texto_Label and Tabela search it.
    ''' </summary>
    Private varTela As Form
    Private varDoc As PdfDocument
    Private varGfx As XGraphics
    ''' <summary>
    ''' Vertical position in points from the top of the current page. Monta, Tabela and Titulos
    ''' advance it, and Nova_Pagina resets it to varMargem.
    ''' </summary>
    Private varY As Double
    Private varLargura As Double
    Private varAltura As Double

    ''' <summary>
    ''' Returns False after a message box when the template is missing or the save fails. Returns
    ''' True once the PDF is written, for example "PDF2-Estoque.html" becomes "PDF2-Estoque.pdf" in
    ''' the same folder.
    ''' </summary>
    Public Function GeraPDF(ByVal varForm As Form, ByVal varPathHTML As String) As Boolean
        If Not File.Exists(varPathHTML) Then
            MsgBox("Não foi possível encontrar o modelo de relatório : " & vbCrLf & varPathHTML, MsgBoxStyle.Critical, "Erro no relatório")
            Return False
        End If
        Af_Fontes.Fontes_PDF()
        Dim varHtml As New HtmlDocument
        varHtml.Load(varPathHTML, System.Text.Encoding.Default)
        varTela = varForm

        ' The defaults 595 x 842 points are A4 portrait. A missing, non-numeric or zero value
        ' gives the default.
        varLargura = Valor_Modelo(varHtml, "#paginaW", 595)
        varAltura = Valor_Modelo(varHtml, "#paginaH", 842)
        ' Two passes. The first pass lays the content out on a 14400-point page so Quebra almost
        ' never breaks, and the final varY plus the margin becomes the page height. Example:
        ' content ending at varY 610 gives a 630-point page.
        If varAltura = 999 Then
            ' mede o conteudo numa pagina longa e refaz com a altura certa
            varAltura = 14400
            Monta(varHtml)
            varAltura = varY + varMargem
        End If
        ' Monta builds a new PdfDocument each time, so the measuring pass's document is discarded.
        Monta(varHtml)

        Try
            varDoc.Save(Path.ChangeExtension(varPathHTML, ".pdf"))
        Catch ex As Exception
            MsgBox("Problemas ao gravar o PDF." + vbCrLf + ex.Message, MsgBoxStyle.Information, "Aviso")
            Return False
        End Try
        Return True
    End Function

    Public Function PDF_Open(ByVal varPathHTML As String) As Boolean
        ' Uses the same path rule as GeraPDF, so it needs an earlier successful GeraPDF for the
        ' same template.
        Return AFuncoes.PDF_Open(Path.ChangeExtension(varPathHTML, ".pdf"))
    End Function

    Public Function PDF_Print(ByVal varPathHTML As String, Optional ByVal varImpressora As String = "") As Boolean
        Return AFuncoes.PDF_Print2(Path.ChangeExtension(varPathHTML, ".pdf"), varImpressora)
    End Function

    ''' <summary>
    ''' Reads a number from the element's inner text. Example: " 999 " in "#paginaH" gives 999,
    ''' while "0" or "abc" give varPadrao.
    ''' </summary>
    Private Function Valor_Modelo(ByVal varHtml As HtmlDocument, ByVal varId As String, ByVal varPadrao As Double) As Double
        Dim varNo As HtmlNode = varHtml.GetElementbyId(varId)
        If varNo IsNot Nothing AndAlso IsNumeric(varNo.InnerText.Trim) Then
            If CDbl(varNo.InnerText.Trim) <> 0 Then Return CDbl(varNo.InnerText.Trim)
        End If
        Return varPadrao
    End Function

    Private Sub Monta(ByVal varHtml As HtmlDocument)
        ' A fresh document per pass, so "#Pagina" counts from 1 again in the final pass.
        varDoc = New PdfDocument
        varDoc.Info.Title = "Relatório"
        ' Cleared so Nova_Pagina does not dispose graphics left from a previous pass.
        varGfx = Nothing
        Nova_Pagina()
        ' varTopLinha is the "top" style of the open label line, and Nothing means no line is
        ' open. varAlturaLinha is the tallest font on that line, added to varY only when the line
        ' closes.
        Dim varTopLinha As String = Nothing
        Dim varAlturaLinha As Double = 0
        ' Descendants walks the HTML in document order. Output therefore follows source order, and
        ' "top" only groups neighbouring labels; it never sets a Y position.
        For Each varNo As HtmlNode In varHtml.DocumentNode.Descendants
            If varNo.Name <> "label" AndAlso varNo.Name <> "hr" AndAlso varNo.Name <> "table" Then Continue For
            Dim varStyle As String = varNo.GetAttributeValue("style", "")
            If varNo.Name = "label" Then
                Dim varTexto As String = Texto_Label(varNo)
                If varTexto = "" Then Continue For
                Dim varFonte As XFont = Fonte(varStyle, 10)
                Dim varTop As String = PDFGetStyle(varStyle, "top", False)
                ' A new line starts for the first label, a label without "top", or a "top"
                ' different from the previous label's. Example: tops 40, 40, 60 put two labels on
                ' one line and the third below.
                If varTopLinha Is Nothing OrElse varTop = "" OrElse varTop <> varTopLinha Then
                    varY += varAlturaLinha
                    varAlturaLinha = 0
                    varTopLinha = varTop
                    Quebra(varFonte.GetHeight)
                End If
                Dim varLeft As Double = Numero(PDFGetStyle(varStyle, "left", False), varMargem)
                ' The default width reaches the right margin. Example: page 595 and left 300 give
                ' 275.
                Dim varW As Double = Numero(PDFGetStyle(varStyle, "width", False), varLargura - varMargem - varLeft)
                Escreve(varTexto, varFonte, varLeft, varW, PDFGetStyle(varStyle, "text-align", False))
                ' Mixed font sizes on a line advance varY by the tallest one.
                varAlturaLinha = Math.Max(varAlturaLinha, varFonte.GetHeight)
            Else
                ' An HR or TABLE first closes any open label line so it starts below it. Clearing
                ' varTopLinha forces the next label onto a new line.
                varY += varAlturaLinha
                varAlturaLinha = 0
                varTopLinha = Nothing
                If varNo.Name = "hr" Then
                    ' Reserves a 6-point band and draws the rule through its middle.
                    Quebra(6)
                    varGfx.DrawLine(XPens.Black, varMargem, varY + 3, varLargura - varMargem, varY + 3)
                    varY += 6
                Else
                    Tabela(varNo, varStyle)
                End If
            End If
        Next
        ' Closes the last label line so varY ends at the bottom of the content, which the
        ' measuring pass in GeraPDF reads.
        varY += varAlturaLinha
        varGfx.Dispose()
    End Sub

    Private Sub Nova_Pagina()
        If varGfx IsNot Nothing Then varGfx.Dispose()
        ' Every page gets the same varLargura x varAltura size.
        Dim varPagina As PdfPage = varDoc.AddPage
        varPagina.Width = PdfSharp.Drawing.XUnit.FromPoint(varLargura)
        varPagina.Height = PdfSharp.Drawing.XUnit.FromPoint(varAltura)
        varGfx = XGraphics.FromPdfPage(varPagina)
        varY = varMargem
    End Sub

    ' Nova pagina quando a proxima linha nao cabe nesta; devolve True se mudou de pagina.
    Private Function Quebra(ByVal varAlturaLinha As Double) As Boolean
        If varY + varAlturaLinha <= varAltura - varMargem OrElse varY <= varMargem Then Return False
        Nova_Pagina()
        Return True
    End Function

    ' Uma linha de texto no retangulo (varLeft, varY, varW); o que passar da largura fica de fora.
    Private Sub Escreve(ByVal varTexto As String, ByVal varFonte As XFont, ByVal varLeft As Double, ByVal varW As Double, ByVal varAlinha As String)
        ' A width of zero or less falls back to the page width minus varLeft, ignoring the right
        ' margin.
        If varW <= 0 Then varW = varLargura - varLeft
        Dim varFormato As New XTextFormatter(varGfx)
        If varAlinha = "right" Then varFormato.Alignment = XParagraphAlignment.Right
        If varAlinha = "center" Then varFormato.Alignment = XParagraphAlignment.Center
        varFormato.DrawString(varTexto, varFonte, XBrushes.Black, New XRect(varLeft, varY, varW, varFonte.GetHeight * 1.5), XStringFormats.TopLeft)
    End Sub

    Private Function Fonte(ByVal varStyle As String, ByVal varTamanho As Double) As XFont
        ' Takes the size from font-size when it is numeric, else varTamanho (10 for labels, 8 for
        ' tables). Bold is used only when font-weight is exactly "bold".
        varTamanho = Numero(PDFGetStyle(varStyle, "font-size", False), varTamanho)
        If PDFGetStyle(varStyle, "font-weight", False) = "bold" Then Return New XFont("Arial", varTamanho, XFontStyleEx.Bold)
        Return New XFont("Arial", varTamanho, XFontStyleEx.Regular)
    End Function

    Private Function Numero(ByVal varValor As String, ByVal varPadrao As Double) As Double
        If IsNumeric(varValor) Then Return CDbl(varValor)
        Return varPadrao
    End Function

    ''' <summary>O texto de um LABEL do modelo, pelo seu id (como em Af_PDF.GeraPDF).</summary>
    Private Function Texto_Label(ByVal varNo As HtmlNode) As String
        ' De-entitized so that an id written as "&amp;Cliente.Text" compares as "&Cliente.Text".
        Dim varId As String = HtmlEntity.DeEntitize(varNo.Id)
        Select Case varId
            Case "#Empresa.Loja" : Return varVG_Empresa.CodigoLoja
            Case "#Empresa.RazaoSocial" : Return varVG_Empresa.Nome
            Case "#Empresa.NomeFantasia" : Return varVG_Empresa.NomeFantasia
            Case "#Empresa.Endereco" : Return varVG_Empresa.End_Rua & ", " & varVG_Empresa.End_Numero
            Case "#Empresa.Municipio" : Return varVG_Empresa.Municipio & " - " & varVG_Empresa.UF
            Case "#Empresa.CEP" : Return varVG_Empresa.CEP
            Case "#Empresa.Telefone" : Return varVG_Empresa.Telefone
            Case "#Empresa.CNPJ" : Return varVG_Empresa.CNPJ
            Case "#Empresa.IE" : Return varVG_Empresa.InscricaoEstadual
            Case "#Empresa.Site" : Return varVG_Empresa.Site
            Case "#Empresa.Email" : Return varVG_Empresa.E_mail
            Case "#DataExtenso" : Return Date.Now.ToLongDateString
            Case "#Data" : Return Format(Date.Now, "dd/MM/yyyy")
            Case "#DataHora" : Return Format(Date.Now, "dd/MM/yyyy HH:mm:ss")
            Case "#Hora" : Return Format(Date.Now, "HH:mm:ss")
            ' The page count of the document being built, which is the number of the current page
            ' when the label is reached.
            Case "#Pagina" : Return varDoc.PageCount.ToString
            Case "text" : Return HtmlEntity.DeEntitize(varNo.InnerText).Trim
        End Select
        ' Any other id yields "", and Monta then skips the label.
        If Not varId.StartsWith("&") Then Return ""

        ' "&Controle.Propriedade" ou "&Grade.Coluna" (linha corrente da grade)
        Dim varNome As String = Mid(varId, 2)
        ' Keeps the text before the first dot. Example: "&Itens.Valor" gives "Itens", and an id
        ' without a dot uses the whole name.
        If InStr(varNome, ".") Then varNome = Microsoft.VisualBasic.Left(varNome, InStr(varNome, ".") - 1)
        Dim varCtrl As Control = Procura_Control(varTela, varNome)
        If TypeOf varCtrl Is DateTimePicker Then
            Dim varData As DateTimePicker = varCtrl
            ' A DateTimePicker left unchecked prints a placeholder instead of its Value.
            If Not varData.Checked Then Return "--/--/----"
            If varData.Format = DateTimePickerFormat.Custom Then Return Format(varData.Value, varData.CustomFormat)
            ' Without a custom format, the Date is converted to String by VB's implicit
            ' conversion.
            Return varData.Value
        End If
        If TypeOf varCtrl Is DataGridView Then
            Dim varGrade As DataGridView = varCtrl
            ' The column is the text after the first dot of the full id. Example: "&Itens.Valor"
            ' gives "Valor".
            Dim varColuna As String = Mid(varId, InStr(varId, ".") + 1)
            ' Only the current row is read, so such a label prints a single cell.
            If varGrade.CurrentRow Is Nothing OrElse Not varGrade.Columns.Contains(varColuna) Then Return ""
            Return varGrade.CurrentRow.Cells(varColuna).FormattedValue.ToString
        End If
        If varCtrl Is Nothing OrElse TypeOf varCtrl Is Panel Then Return ""
        Dim varTexto As String = varCtrl.Text
        ' Keeps only the trimmed text before "◘". Example: "Cliente A ◘ 12" gives "Cliente A".
        If InStr(varTexto, "◘") Then varTexto = Trim(Mid(varTexto, 1, InStr(varTexto, "◘") - 1))
        Return varTexto
    End Function

    ''' <summary>
    ''' As linhas da DataGridView de id igual ao da TABLE: colunas pelos TD do modelo (na ordem; um
    ''' TD "sel" nomeia a coluna booleana que escolhe as linhas), titulos pelos TH. Sem TD validos,
    ''' todas as colunas visiveis da grade com os seus titulos.
    ''' </summary>
    Private Sub Tabela(ByVal varNo As HtmlNode, ByVal varStyle As String)
        ' A missing grid shows a message and skips this table only, and the rest of the report is
        ' still built.
        Dim varGrade As DataGridView = Procura_DataGridView(varTela, varNo.Id)
        If varGrade Is Nothing Then
            MsgBox("Não foi possível encontrar na tela a datagridview solicitada : " & vbCrLf & varNo.Id, MsgBoxStyle.Critical, "Erro no relatório")
            Exit Sub
        End If

        Dim varColunas As New List(Of DataGridViewColumn)
        Dim varTitulos As New List(Of String)
        Dim varSel As String = ""
        For Each varTd As HtmlNode In varNo.Descendants("td")
            Dim varNome As String = HtmlEntity.DeEntitize(varTd.InnerText).Trim
            ' The TD with id "sel" names the selection column instead of a printed column. TD
            ' names not found in the grid are ignored.
            If varTd.Id = "sel" Then
                varSel = varNome
            ElseIf varGrade.Columns.Contains(varNome) Then
                varColunas.Add(varGrade.Columns(varNome))
            End If
        Next
        For Each varTh As HtmlNode In varNo.Descendants("th")
            varTitulos.Add(HtmlEntity.DeEntitize(varTh.InnerText).Trim)
        Next
        ' In this fallback the TH titles are dropped and each visible column's HeaderText is used.
        If varColunas.Count = 0 Then
            varTitulos.Clear()
            For Each varCol As DataGridViewColumn In varGrade.Columns
                If Not varCol.Visible Then Continue For
                varColunas.Add(varCol)
                varTitulos.Add(varCol.HeaderText)
            Next
        End If
        ' With no visible columns nothing is drawn and varY is unchanged.
        If varColunas.Count = 0 Then Exit Sub

        ' larguras da grade, reduzidas na mesma razao se passarem da pagina
        Dim varLeft As Double = Numero(PDFGetStyle(varStyle, "left", False), varMargem)
        Dim varTotal As Double = 0
        For Each varCol As DataGridViewColumn In varColunas
            varTotal += varCol.Width
        Next
        Dim varRazao As Double = 1
        ' Grid widths are used as points. Example: left 20 on a 595 page leaves 555, and columns
        ' totalling 740 give a ratio of 0.75, so a 100-wide column takes 75.
        If varTotal > varLargura - varMargem - varLeft Then varRazao = (varLargura - varMargem - varLeft) / varTotal

        Dim varFonte As XFont = Fonte(varStyle, 8)
        Dim varNegrito As New XFont("Arial", varFonte.Size, XFontStyleEx.Bold)
        Dim varLinha As Double = varFonte.GetHeight + 2

        Titulos(varColunas, varTitulos, varNegrito, varLeft, varRazao, varLinha)
        For Each varRow As DataGridViewRow In varGrade.Rows
            If varRow.IsNewRow Then Continue For
            If varSel <> "" AndAlso varGrade.Columns.Contains(varSel) Then
                ' Skips rows whose selection cell's formatted value converts to False.
                If Not CBool(varRow.Cells(varSel).FormattedValue.ToString) Then Continue For
            End If
            ' After a page break the titles are repeated at the top of the new page.
            If Quebra(varLinha) Then Titulos(varColunas, varTitulos, varNegrito, varLeft, varRazao, varLinha)
            Dim varX As Double = varLeft
            For Each varCol As DataGridViewColumn In varColunas
                Dim varAlinha As String = ""
                If varCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then varAlinha = "right"
                If varCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then varAlinha = "center"
                Dim varValor As Object = varRow.Cells(varCol.Index).FormattedValue
                ' Subtracting 3 points leaves a gap before the next column.
                Escreve(If(varValor Is Nothing, "", varValor.ToString), varFonte, varX, varCol.Width * varRazao - 3, varAlinha)
                varX += varCol.Width * varRazao
            Next
            varY += varLinha
        Next
        ' Leaves one blank row after the table.
        varY += varLinha
    End Sub

    Private Sub Titulos(ByVal varColunas As List(Of DataGridViewColumn), ByVal varTitulos As List(Of String), ByVal varFonte As XFont,
                        ByVal varLeft As Double, ByVal varRazao As Double, ByVal varLinha As Double)
        If varTitulos.Count = 0 Then Exit Sub
        ' Reserves two rows so the titles are not left alone at the bottom of a page.
        Quebra(varLinha * 2)
        Dim varX As Double = varLeft
        ' Titles pair with columns by position, and extra titles or columns are ignored.
        For varI As Integer = 0 To Math.Min(varColunas.Count, varTitulos.Count) - 1
            Escreve(varTitulos(varI), varFonte, varX, varColunas(varI).Width * varRazao - 3, "")
            varX += varColunas(varI).Width * varRazao
        Next
        varY += varLinha
        ' The rule ends at varX, the right edge of the last titled column.
        varGfx.DrawLine(XPens.Black, varLeft, varY, varX, varY)
        varY += 2
    End Sub

End Class
