Option Explicit On
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

''' <summary>
''' Escreve textos em posicoes fixas (pontos, a partir do alto da pagina) sobre as paginas de um PDF
''' modelo, como faz cSPED.GeraPDFInventario: PDFLoad abre o modelo, PDFSetPage escolhe a pagina,
''' PDFText e _PosTop dizem onde e como vai o proximo Imprime_Texto, PDFSave grava.
''' Em _ModoDesign cada texto sai com a sua moldura, para acertar as posicoes no modelo.
''' </summary>
Public Class Veltatia_PDF

    Public varDocument As PdfDocument
    Public _ModoDesign As Boolean = True
    Public _PosTop As Double = 0
    Public PDFText As New Texto

    Private varGfx As XGraphics

    ''' <summary>Largura, margem esquerda, alinhamento e tamanho da fonte do proximo texto.</summary>
    Public Class Texto
        Public _Width As Double = 100
        Public _Left As Double = 0
        Public _FontSize As Double = 10
        Public _Alignment As XParagraphAlignment = XParagraphAlignment.Left
    End Class

    Public Property DocTitulo As String
        Get
            Return varDocument.Info.Title
        End Get
        Set(value As String)
            varDocument.Info.Title = value
        End Set
    End Property

    Public Sub PDFLoad(ByVal varArquivo As String)
        Af_Fontes.Fontes_PDF()
        varDocument = PdfReader.Open(varArquivo, PdfDocumentOpenMode.Modify)
    End Sub

    ''' <summary>varPagina comeca em 0.</summary>
    Public Sub PDFSetPage(ByVal varPagina As Integer)
        Fecha_Pagina()
        varGfx = XGraphics.FromPdfPage(varDocument.Pages(varPagina), XGraphicsPdfPageOptions.Append)
    End Sub

    ''' <summary>Uma linha de texto; o que nao couber em _Width fica de fora.</summary>
    Public Sub Imprime_Texto(ByVal varTexto As String)
        If varGfx Is Nothing Then PDFSetPage(0)
        Dim varFonte As New XFont("Arial", PDFText._FontSize, XFontStyleEx.Regular)
        Dim varRect As New XRect(PDFText._Left, _PosTop, PDFText._Width, varFonte.GetHeight * 1.5)
        If _ModoDesign Then varGfx.DrawRectangle(XPens.Red, New XRect(varRect.X, varRect.Y, varRect.Width, varFonte.GetHeight))
        Dim varFormato As New XTextFormatter(varGfx)
        varFormato.Alignment = PDFText._Alignment
        varFormato.DrawString(If(varTexto, ""), varFonte, XBrushes.Black, varRect, XStringFormats.TopLeft)
    End Sub

    Public Sub PDFSave(ByVal varArquivo As String)
        Fecha_Pagina()
        varDocument.Save(varArquivo)
    End Sub

    Private Sub Fecha_Pagina()
        If varGfx IsNot Nothing Then varGfx.Dispose()
        varGfx = Nothing
    End Sub

End Class
