' Stand-in for BarcodeLib (not served by the registry): Barcode.Encode and SaveImage, with the
' encoding and drawing handed on to ZXing.Net.
Imports System.Drawing.Imaging

Namespace BarcodeLib

    Public Enum TYPE
        Interleaved2of5
        CODE128B
    End Enum

    Public Enum SaveTypes
        JPG
        BMP
        PNG
        GIF
    End Enum

    Public Class Barcode
        Private mImagem As Image

        ' Desenha o código com largura x altura em pixels, sem o texto por baixo.
        Public Function Encode(iType As TYPE, StringToEncode As String, Width As Integer, Height As Integer) As Image
            Dim opcoes As ZXing.Common.EncodingOptions
            Dim formato As ZXing.BarcodeFormat
            Select Case iType
                Case TYPE.Interleaved2of5
                    formato = ZXing.BarcodeFormat.ITF
                    opcoes = New ZXing.Common.EncodingOptions
                Case TYPE.CODE128B
                    formato = ZXing.BarcodeFormat.CODE_128
                    opcoes = New ZXing.OneD.Code128EncodingOptions With {.ForceCodesetB = True}
                Case Else
                    Throw New ArgumentException("Tipo de código de barras não suportado: " & iType.ToString)
            End Select
            opcoes.Width = Width
            opcoes.Height = Height
            opcoes.PureBarcode = True
            Dim escritor As New ZXing.BarcodeWriter With {.Format = formato, .Options = opcoes}
            mImagem = escritor.Write(StringToEncode)
            Return mImagem
        End Function

        Public Sub SaveImage(Filename As String, FileType As SaveTypes)
            Dim formatos = {ImageFormat.Jpeg, ImageFormat.Bmp, ImageFormat.Png, ImageFormat.Gif}
            ' Por um FileStream: no Mono o caminho com "\" passa pelo MONO_IOMAP (a libgdiplus não o traduz).
            Using fs = IO.File.Create(Filename)
                mImagem.Save(fs, formatos(FileType))
            End Using
        End Sub
    End Class

End Namespace
