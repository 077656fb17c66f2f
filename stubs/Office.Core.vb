' Stand-in for Microsoft.Office.Core (Office's shared types): MsoTriState, used as AddPicture arguments.
' OfficePDF is this stand-in's own helper: Excel's ExportAsFixedFormat and Word's SaveAs2 (PDF) write
' the document's plain text to a PDF with PDFsharp; there is no Office layout engine here.
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Namespace Microsoft.Office.Core
    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
        msoCTrue = 1
        msoTriStateToggle = -3
        msoTriStateMixed = -2
    End Enum
End Namespace

Namespace Microsoft.Office
    Friend Module OfficePDF

        ' Uma linha de texto por linha do documento, em A4, quebrando a página quando enche.
        Sub GravaTexto(Linhas As IEnumerable(Of String), Arquivo As String)
            ' Sem fontes registradas (fora do Windows), usa as que o próprio PDFsharp traz.
            If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing AndAlso PdfSharp.Fonts.GlobalFontSettings.FallbackFontResolver Is Nothing Then
                PdfSharp.Fonts.GlobalFontSettings.FallbackFontResolver = New PdfSharp.Snippets.Font.FailsafeFontResolver()
            End If
            Using doc As New PdfDocument
                Dim fonte As New XFont("Courier New", 9)
                Dim g As XGraphics = Nothing
                Dim y As Double = 0
                For Each linha In If(Linhas.Any(), Linhas, {""})
                    If g Is Nothing OrElse y > g.PageSize.Height - 40 Then
                        If g IsNot Nothing Then g.Dispose()
                        g = XGraphics.FromPdfPage(doc.AddPage())
                        y = 40
                    End If
                    g.DrawString(linha, fonte, XBrushes.Black, 40, y)
                    y += 12
                Next
                g.Dispose()
                doc.Save(Arquivo)
            End Using
        End Sub

        ' Abre o PDF no leitor do sistema (OpenAfterPublish).
        Sub Abre(Arquivo As String)
            Try
                Process.Start(Arquivo)
            Catch ex As Exception
            End Try
        End Sub

    End Module
End Namespace
