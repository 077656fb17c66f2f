Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

' Automação de Office do programa (AFuncoes): troca de imagem por título na planilha do cupom NFC-e
' e troca de marcadores no documento de etiquetas, sobre os substitutos de Excel e Word em stubs/.
Public Class OfficeStubsTests

    <Fact>
    Public Sub Troca_imagem_da_planilha_pelo_titulo_no_mesmo_lugar()
        Dim varPasta As String = Path.Combine(Path.GetTempPath(), "zv-office-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(varPasta)
        Dim varAntiga As String = Path.Combine(varPasta, "a.png"), varNova As String = Path.Combine(varPasta, "b.png")
        Using bmp As New Drawing.Bitmap(10, 10)
            bmp.Save(varAntiga, Drawing.Imaging.ImageFormat.Png)
            bmp.Save(varNova, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim xcel As New Microsoft.Office.Interop.Excel.Application
        Dim xbook = xcel.Workbooks.Add()
        Dim xsheet As Microsoft.Office.Interop.Excel.Worksheet = xbook.Worksheets(1)
        ' AddPicture takes link-to-file, save-with-document, then left, top, width and height. The
        ' first shape sits at 30,60 with size 90x45; the second is a small one at the origin.
        xsheet.Shapes.AddPicture(varAntiga, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue, 30, 60, 90, 45)
        xsheet.Shapes.AddPicture(varAntiga, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue, 0, 0, 15, 15)
        ' The replacement finds shapes by Title; before the call, shape 1 is QRCode.
        xsheet.Shapes(1).Title = "QRCode"
        xsheet.Shapes(2).Title = "Logo"

        AFuncoes.ExcelFindandReplacePicture(xsheet, "QRCode", varNova)

        ' The picture is replaced, not added: there are still two shapes. The new one comes last,
        ' so Logo moves to index 1 and QRCode to index 2.
        Assert.Equal(2, xsheet.Shapes.Count)
        Assert.Equal("Logo", xsheet.Shapes(1).Title)
        Assert.Equal("QRCode", xsheet.Shapes(2).Title)
        ' The new picture takes the old left, top and width; the last argument, 0, compares
        ' rounded to zero decimal places.
        Assert.Equal(30, xsheet.Shapes(2).Left, 0)
        Assert.Equal(60, xsheet.Shapes(2).Top, 0)
        Assert.Equal(90, xsheet.Shapes(2).Width, 0)
        ' Closes the workbook without saving.
        xbook.Close(False)
    End Sub

    <Fact>
    Public Sub Troca_marcador_no_corpo_e_no_cabecalho_da_etiqueta()
        Dim varArquivo As String = Path.Combine(Path.GetTempPath(), "zv-etiqueta-" & Guid.NewGuid.ToString("N") & ".docx")
        Using doc = WordprocessingDocument.Create(varArquivo, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
            Dim main = doc.AddMainDocumentPart()
            ' "[Empresa]" is split over two runs ("Loja [Emp" and "resa]"), so the replacement
            ' must match across run boundaries; the header part holds a second copy.
            main.Document = New W.Document(New W.Body(
                New W.Paragraph(New W.Run(New W.Text("Loja [Emp")), New W.Run(New W.Text("resa]"))),
                New W.Paragraph(New W.Run(New W.Text("[Codigo1]")))))
            main.AddNewPart(Of HeaderPart)().Header = New W.Header(New W.Paragraph(New W.Run(New W.Text("[Empresa]"))))
        End Using
        Dim oWord As New Microsoft.Office.Interop.Word.Application
        ' The third argument of Documents.Open is ReadOnly; the result is then written with
        ' SaveAs2 to the same path.
        Dim oDoc As Microsoft.Office.Interop.Word.Document = oWord.Documents.Open(varArquivo, , True)

        AFuncoes.WordFindandReplace(oDoc, "[Empresa]", "Casa Azul")
        AFuncoes.WordFindandReplace(oDoc, "[Codigo1]", "123")
        oDoc.SaveAs2(varArquivo, Microsoft.Office.Interop.Word.WdSaveFormat.wdFormatXMLDocument)
        oWord.Documents.Close(Microsoft.Office.Interop.Word.WdSaveOptions.wdDoNotSaveChanges)

        Using doc = WordprocessingDocument.Open(varArquivo, False)
            ' All Text elements of the body, joined with no separator: "Loja " and "Casa Azul"
            ' from the first paragraph, then "123" from the second.
            Assert.Equal("Loja Casa Azul123", String.Concat(doc.MainDocumentPart.Document.Body.Descendants(Of W.Text)().Select(Function(t) t.Text)))
            Assert.Equal("Casa Azul", doc.MainDocumentPart.HeaderParts.First.Header.InnerText)
        End Using
    End Sub

End Class
