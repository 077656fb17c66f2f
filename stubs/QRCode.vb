' Stand-in for MessagingToolkit.QRCode (not served by the registry): QRCodeEncoder.Encode(text) As
' Bitmap, with the QR encoding handed on to ZXing.Net (error correction M, 4 pixels per module).
Namespace MessagingToolkit.QRCode.Codec

    Public Class QRCodeEncoder
        Private Const ESCALA As Integer = 4

        Public Function Encode(Content As String) As Bitmap
            Dim dicas As New Dictionary(Of ZXing.EncodeHintType, Object) From {
                {ZXing.EncodeHintType.ERROR_CORRECTION, ZXing.QrCode.Internal.ErrorCorrectionLevel.M},
                {ZXing.EncodeHintType.CHARACTER_SET, "UTF-8"},
                {ZXing.EncodeHintType.MARGIN, 1}}
            Dim matriz = New ZXing.QrCode.QRCodeWriter().encode(Content, ZXing.BarcodeFormat.QR_CODE, 0, 0, dicas)
            Dim bmp As New Bitmap(matriz.Width * ESCALA, matriz.Height * ESCALA)
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                For y = 0 To matriz.Height - 1
                    For x = 0 To matriz.Width - 1
                        If matriz(x, y) Then g.FillRectangle(Brushes.Black, x * ESCALA, y * ESCALA, ESCALA, ESCALA)
                    Next
                Next
            End Using
            Return bmp
        End Function
    End Class

End Namespace
