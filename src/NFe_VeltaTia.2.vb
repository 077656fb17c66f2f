Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

' Geracao dos PDFs do documento fiscal lido por LeiaXML: DANFE (NF-e) e cupom da NFC-e.
Partial Public Class NFe_VeltaTia

    Public Sub GeraNFePDF()
    End Sub

    Public Sub GeraNFePDF2(ByVal varPathModelo As String)
    End Sub

    Public Sub GeraNFCePDF(ByVal varCabecalho As TipoCabechalhoNFCe, ByVal varVisualizar As Boolean)
    End Sub

End Class
