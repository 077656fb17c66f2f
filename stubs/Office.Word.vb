' Stand-in for Microsoft.Office.Interop.Word (Word is a host program, not served here).
' Only the members the program calls. Documents (.docx) are opened with DocumentFormat.OpenXml, so
' Find/Replace really changes the text (body, headers and footers), Shapes adds, reads and removes
' the body's pictures, and Undo really restores them.
' PrintOut has no engine here and does nothing; SaveAs2 as PDF writes the text as a plain PDF (no layout).
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace Microsoft.Office.Interop.Word

    Public Enum WdFindWrap
        wdFindStop = 0
        wdFindContinue = 1
        wdFindAsk = 2
    End Enum

    Public Enum WdReplace
        wdReplaceNone = 0
        wdReplaceOne = 1
        wdReplaceAll = 2
    End Enum

    Public Enum WdSaveFormat
        wdFormatDocument = 0
        wdFormatXMLDocument = 12
        wdFormatPDF = 17
    End Enum

    Public Enum WdSaveOptions
        wdDoNotSaveChanges = 0
        wdSaveChanges = -1
        wdPromptToSaveChanges = -2
    End Enum

    Public Enum WdStoryType
        wdMainTextStory = 1
        wdPrimaryHeaderStory = 7
        wdPrimaryFooterStory = 9
    End Enum

    Public Enum WdAlertLevel
        wdAlertsNone = 0
        wdAlertsMessageBox = -2
        wdAlertsAll = -1
    End Enum

    Public Class Application
        ''' <summary>
        ''' Visible and DisplayAlerts are only stored and nothing in this stub reads them, unlike
        ''' Word, where they show the window and control prompts.
        ''' </summary>
        Public Property Visible As Boolean
        Public Property DisplayAlerts As WdAlertLevel = WdAlertLevel.wdAlertsAll
        Public ReadOnly Property Documents As New Documents

        ' Não há impressão de documentos aqui: a chamada segue sem imprimir.
        Public Sub PrintOut(Optional Background As Object = Nothing, Optional Append As Object = Nothing, Optional Range As Object = Nothing,
                            Optional OutputFileName As Object = Nothing, Optional From As Object = Nothing, Optional [To] As Object = Nothing,
                            Optional Item As Object = Nothing, Optional Copies As Object = Nothing, Optional Pages As Object = Nothing,
                            Optional PageType As Object = Nothing, Optional PrintToFile As Object = Nothing, Optional Collate As Object = Nothing)
        End Sub

        ''' <summary>
        ''' SaveChanges is not passed on, so Documents.Close gets no value and every open document
        ''' is closed unsaved. Word instead saves them for wdSaveChanges and prompts for
        ''' wdPromptToSaveChanges.
        ''' </summary>
        Public Sub Quit(Optional SaveChanges As Object = Nothing, Optional OriginalFormat As Object = Nothing, Optional RouteDocument As Object = Nothing)
            Documents.Close()
        End Sub
    End Class

    Public Class Documents
        Private ReadOnly mAbertos As New List(Of Document)

        ''' <summary>
        ''' Only FileName is read; ReadOnly, passwords, Format, Visible and the rest are ignored.
        ''' The file is loaded into memory and not held open, unlike Word.
        ''' </summary>
        Public Function Open(FileName As Object, Optional ConfirmConversions As Object = Nothing, Optional [ReadOnly] As Object = Nothing,
                             Optional AddToRecentFiles As Object = Nothing, Optional PasswordDocument As Object = Nothing,
                             Optional PasswordTemplate As Object = Nothing, Optional Revert As Object = Nothing,
                             Optional WritePasswordDocument As Object = Nothing, Optional WritePasswordTemplate As Object = Nothing,
                             Optional Format As Object = Nothing, Optional Encoding As Object = Nothing, Optional Visible As Object = Nothing) As Document
            Dim doc As New Document(IO.Path.GetFullPath(CStr(FileName)))
            mAbertos.Add(doc)
            Return doc
        End Function

        ' Fecha todos os documentos abertos; só grava quando pedido (wdSaveChanges).
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional OriginalFormat As Object = Nothing, Optional RouteDocument As Object = Nothing)
            For Each doc In mAbertos
                doc.Fecha(SaveChanges IsNot Nothing AndAlso Not TypeOf SaveChanges Is System.Reflection.Missing AndAlso CInt(SaveChanges) = WdSaveOptions.wdSaveChanges)
            Next
            mAbertos.Clear()
        End Sub
    End Class

    Public Class Document
        Private ReadOnly mArquivo As String
        Private ReadOnly mDados As IO.MemoryStream
        Friend ReadOnly Pacote As WordprocessingDocument
        ' Cada alteração guarda antes o conteúdo da parte alterada, para Undo.
        Friend ReadOnly Desfazer As New Stack(Of KeyValuePair(Of DocumentFormat.OpenXml.OpenXmlPartRootElement, String))

        Friend Sub New(Arquivo As String)
            mArquivo = Arquivo
            mDados = New IO.MemoryStream
            Dim bytes = IO.File.ReadAllBytes(Arquivo)
            mDados.Write(bytes, 0, bytes.Length)
            Pacote = WordprocessingDocument.Open(mDados, True)
        End Sub

        ''' <summary>
        ''' Start and End are ignored and the whole body is always returned, whereas Word returns
        ''' the span between those character positions.
        ''' </summary>
        Public Function Range(Optional Start As Object = Nothing, Optional [End] As Object = Nothing) As Range
            Return New Range(Me, Pacote.MainDocumentPart.Document, WdStoryType.wdMainTextStory)
        End Function

        ' Corpo, cabeçalhos e rodapés.
        Public ReadOnly Property StoryRanges As List(Of Range)
            Get
                Dim lista As New List(Of Range) From {Range()}
                For Each h In Pacote.MainDocumentPart.HeaderParts
                    lista.Add(New Range(Me, h.Header, WdStoryType.wdPrimaryHeaderStory))
                Next
                For Each f In Pacote.MainDocumentPart.FooterParts
                    lista.Add(New Range(Me, f.Footer, WdStoryType.wdPrimaryFooterStory))
                Next
                Return lista
            End Get
        End Property

        Public ReadOnly Property Shapes As Shapes
            Get
                Return New Shapes(Me)
            End Get
        End Property

        ' Guarda o corpo antes de uma alteração, para Undo.
        Friend Sub GuardaCorpo()
            Dim corpo = Pacote.MainDocumentPart.Document
            Desfazer.Push(New KeyValuePair(Of DocumentFormat.OpenXml.OpenXmlPartRootElement, String)(corpo, corpo.InnerXml))
        End Sub

        Public Function Undo(Optional Times As Object = Nothing) As Boolean
            Dim n As Integer = If(Times Is Nothing OrElse TypeOf Times Is System.Reflection.Missing, 1, CInt(Times))
            If Desfazer.Count = 0 Then Return False
            For i = 1 To n
                If Desfazer.Count = 0 Then Exit For
                Dim anterior = Desfazer.Pop()
                anterior.Key.InnerXml = anterior.Value
            Next
            Return True
        End Function

        Public Sub UndoClear()
            Desfazer.Clear()
        End Sub

        Public Sub SaveAs2(Optional FileName As Object = Nothing, Optional FileFormat As Object = Nothing, Optional LockComments As Object = Nothing,
                           Optional Password As Object = Nothing, Optional AddToRecentFiles As Object = Nothing, Optional WritePassword As Object = Nothing,
                           Optional ReadOnlyRecommended As Object = Nothing, Optional EmbedTrueTypeFonts As Object = Nothing,
                           Optional SaveNativePictureFormat As Object = Nothing, Optional SaveFormsData As Object = Nothing,
                           Optional SaveAsAOCELetter As Object = Nothing, Optional Encoding As Object = Nothing)
            ' The document keeps its first path, so a later Close with wdSaveChanges writes the
            ' original file. In Word, SaveAs2 makes the new name the document's path.
            Dim destino As String = If(FileName Is Nothing, mArquivo, IO.Path.GetFullPath(CStr(FileName)))
            If FileFormat IsNot Nothing AndAlso Not TypeOf FileFormat Is System.Reflection.Missing AndAlso CInt(FileFormat) = WdSaveFormat.wdFormatPDF Then
                OfficePDF.GravaTexto(Pacote.MainDocumentPart.Document.Descendants(Of W.Paragraph)().Select(Function(p) String.Concat(p.Descendants(Of W.Text)().Select(Function(t) t.Text))), destino)
            Else
                ' Any format other than PDF, wdFormatDocument included, writes the same .docx
                ' package bytes, while Word writes the binary .doc format for wdFormatDocument.
                Grava(destino)
            End If
        End Sub

        Private Sub Grava(Destino As String)
            Pacote.MainDocumentPart.Document.Save()
            For Each h In Pacote.MainDocumentPart.HeaderParts
                h.Header.Save()
            Next
            For Each f In Pacote.MainDocumentPart.FooterParts
                f.Footer.Save()
            Next
            Pacote.Save()
            IO.File.WriteAllBytes(Destino, mDados.ToArray())
        End Sub

        Friend Sub Fecha(Gravar As Boolean)
            If Gravar Then Grava(mArquivo)
            Pacote.Dispose()
        End Sub
    End Class

    Public Class Range
        Private ReadOnly mDoc As Document
        Friend ReadOnly Raiz As DocumentFormat.OpenXml.OpenXmlPartRootElement

        Friend Sub New(Doc As Document, Raiz As DocumentFormat.OpenXml.OpenXmlPartRootElement, Tipo As WdStoryType)
            mDoc = Doc
            Me.Raiz = Raiz
            StoryType = Tipo
        End Sub

        Public ReadOnly Property StoryType As WdStoryType

        ' Cada cabeçalho e rodapé já vem como um item próprio de StoryRanges.
        Public ReadOnly Property NextStoryRange As Range
            Get
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property Find As Find
            Get
                If mFind Is Nothing Then mFind = New Find(mDoc, Raiz)
                Return mFind
            End Get
        End Property
        Private mFind As Find
    End Class

    Public Class Replacement
        Public Property Text As String = ""
    End Class

    Public Class Find
        Private ReadOnly mDoc As Document
        Private ReadOnly mRaiz As DocumentFormat.OpenXml.OpenXmlPartRootElement

        Friend Sub New(Doc As Document, Raiz As DocumentFormat.OpenXml.OpenXmlPartRootElement)
            mDoc = Doc
            mRaiz = Raiz
        End Sub

        Public Property Text As String = ""
        Public ReadOnly Property Replacement As New Replacement
        ''' <summary>
        ''' Forward, Wrap, Format and every Match option except MatchCase are stored, but Execute
        ''' never reads them, unlike Word, where they change what is found.
        ''' </summary>
        Public Property Forward As Boolean = True
        Public Property Wrap As WdFindWrap
        Public Property Format As Boolean
        Public Property MatchCase As Boolean
        Public Property MatchWholeWord As Boolean
        Public Property MatchWildcards As Boolean
        Public Property MatchSoundsLike As Boolean
        Public Property MatchAllWordForms As Boolean

        ' Procura o texto em cada parágrafo (mesmo quando dividido em vários trechos de formatação) e,
        ' com Replace, troca-o; o parágrafo alterado fica com a formatação do seu primeiro trecho.
        Public Function Execute(Optional FindText As Object = Nothing, Optional MatchCase As Object = Nothing, Optional MatchWholeWord As Object = Nothing,
                                Optional MatchWildcards As Object = Nothing, Optional MatchSoundsLike As Object = Nothing,
                                Optional MatchAllWordForms As Object = Nothing, Optional Forward As Object = Nothing, Optional Wrap As Object = Nothing,
                                Optional Format As Object = Nothing, Optional ReplaceWith As Object = Nothing, Optional Replace As Object = Nothing,
                                Optional MatchKashida As Object = Nothing, Optional MatchDiacritics As Object = Nothing,
                                Optional MatchAlefHamza As Object = Nothing, Optional MatchControl As Object = Nothing) As Boolean
            If Informado(FindText) Then Text = CStr(FindText)
            If Informado(ReplaceWith) Then Replacement.Text = CStr(ReplaceWith)
            If Informado(MatchCase) Then Me.MatchCase = CBool(MatchCase)
            Dim modo As WdReplace = If(Informado(Replace), CType(CInt(Replace), WdReplace), WdReplace.wdReplaceNone)
            If Text = "" Then Return False
            Dim comparar = If(Me.MatchCase, CompareMethod.Binary, CompareMethod.Text)

            Dim achou As Boolean = False, guardado As Boolean = False
            For Each p In mRaiz.Descendants(Of W.Paragraph)().ToList()
                Dim trechos = p.Descendants(Of W.Text)().ToList()
                Dim atual = String.Concat(trechos.Select(Function(t) t.Text))
                If trechos.Count = 0 OrElse InStr(1, atual, Text, comparar) = 0 Then Continue For
                achou = True
                If modo = WdReplace.wdReplaceNone Then Exit For
                If Not guardado Then mDoc.Desfazer.Push(New KeyValuePair(Of DocumentFormat.OpenXml.OpenXmlPartRootElement, String)(mRaiz, mRaiz.InnerXml))
                guardado = True
                trechos(0).Text = Strings.Replace(atual, Text, If(Replacement.Text, ""), 1, If(modo = WdReplace.wdReplaceOne, 1, -1), comparar)
                trechos(0).Space = DocumentFormat.OpenXml.SpaceProcessingModeValues.Preserve
                For i = 1 To trechos.Count - 1
                    trechos(i).Text = ""
                Next
                If modo = WdReplace.wdReplaceOne Then Exit For
            Next
            Return achou
        End Function

        Private Shared Function Informado(v As Object) As Boolean
            Return v IsNot Nothing AndAlso Not TypeOf v Is System.Reflection.Missing
        End Function
    End Class

    ''' <summary>
    ''' Imagens do corpo do documento, numeradas a partir de 1. Posição e tamanho em pontos; Title é o
    ''' título da imagem no arquivo (docPr).
    ''' </summary>
    Public Class Shapes
        Private ReadOnly mDoc As Document
        Private Const EMU_PONTO As Long = 12700

        Friend Sub New(Doc As Document)
            mDoc = Doc
        End Sub

        ''' <summary>
        ''' Inline and floating drawings alike are listed, whereas Word's Shapes holds only floating
        ''' shapes and keeps inline pictures in InlineShapes.
        ''' </summary>
        Private Function Desenhos() As List(Of W.Drawing)
            Return mDoc.Pacote.MainDocumentPart.Document.Descendants(Of W.Drawing)().ToList()
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Desenhos().Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Shape
            Get
                Return New Shape(mDoc, Desenhos()(CInt(Index) - 1))
            End Get
        End Property

        ' Imagem flutuante na página, presa ao primeiro parágrafo do corpo; sem tamanho, o da própria imagem.
        Public Function AddPicture(FileName As String, Optional LinkToFile As Object = Nothing, Optional SaveWithDocument As Object = Nothing,
                                   Optional Left As Object = Nothing, Optional Top As Object = Nothing, Optional Width As Object = Nothing,
                                   Optional Height As Object = Nothing, Optional Anchor As Object = Nothing) As Shape
            ' LinkToFile and SaveWithDocument are ignored and the picture is always embedded.
            ' Anchor is not read either, unlike Word, which links the file or anchors to the given
            ' range when asked.
            Dim principal = mDoc.Pacote.MainDocumentPart
            Dim tipo As ImagePartType
            Select Case IO.Path.GetExtension(FileName).ToLower
                Case ".png" : tipo = ImagePartType.Png
                Case ".bmp" : tipo = ImagePartType.Bmp
                Case ".gif" : tipo = ImagePartType.Gif
                Case Else : tipo = ImagePartType.Jpeg
            End Select
            Dim parte = principal.AddImagePart(tipo)
            Using fs = IO.File.OpenRead(FileName)
                parte.FeedData(fs)
            End Using
            Dim largura As Double, altura As Double
            Using fs = IO.File.OpenRead(FileName), img = Image.FromStream(fs)
                largura = If(Numero(Width) > 0, Numero(Width), img.Width * 0.75)
                altura = If(Numero(Height) > 0, Numero(Height), img.Height * 0.75)
            End Using
            Dim id As UInteger = 1
            For Each p In principal.Document.Descendants(Of DocumentFormat.OpenXml.Drawing.Wordprocessing.DocProperties)()
                If p.Id IsNot Nothing AndAlso p.Id.Value >= id Then id = p.Id.Value + 1UI
            Next
            Dim cx = CLng(largura * EMU_PONTO), cy = CLng(altura * EMU_PONTO)
            Dim xml = "<w:drawing xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main"" xmlns:wp=""http://schemas.openxmlformats.org/drawingml/2006/wordprocessingDrawing"" xmlns:a=""http://schemas.openxmlformats.org/drawingml/2006/main"" xmlns:pic=""http://schemas.openxmlformats.org/drawingml/2006/picture"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships"">" &
                "<wp:anchor distT=""0"" distB=""0"" distL=""0"" distR=""0"" simplePos=""0"" relativeHeight=""" & id & """ behindDoc=""0"" locked=""0"" layoutInCell=""1"" allowOverlap=""1"">" &
                "<wp:simplePos x=""0"" y=""0""/><wp:positionH relativeFrom=""page""><wp:posOffset>" & CLng(Math.Max(Numero(Left), 0) * EMU_PONTO) & "</wp:posOffset></wp:positionH>" &
                "<wp:positionV relativeFrom=""page""><wp:posOffset>" & CLng(Math.Max(Numero(Top), 0) * EMU_PONTO) & "</wp:posOffset></wp:positionV>" &
                "<wp:extent cx=""" & cx & """ cy=""" & cy & """/><wp:wrapNone/><wp:docPr id=""" & id & """ name=""Imagem " & id & """/>" &
                "<a:graphic><a:graphicData uri=""http://schemas.openxmlformats.org/drawingml/2006/picture""><pic:pic>" &
                "<pic:nvPicPr><pic:cNvPr id=""" & id & """ name=""Imagem " & id & """/><pic:cNvPicPr/></pic:nvPicPr>" &
                "<pic:blipFill><a:blip r:embed=""" & principal.GetIdOfPart(parte) & """/><a:stretch><a:fillRect/></a:stretch></pic:blipFill>" &
                "<pic:spPr><a:xfrm><a:off x=""0"" y=""0""/><a:ext cx=""" & cx & """ cy=""" & cy & """/></a:xfrm><a:prstGeom prst=""rect""><a:avLst/></a:prstGeom></pic:spPr>" &
                "</pic:pic></a:graphicData></a:graphic></wp:anchor></w:drawing>"
            mDoc.GuardaCorpo()
            Dim desenho As New W.Drawing(xml)
            Dim corpo = principal.Document.Body
            Dim paragrafo = corpo.Descendants(Of W.Paragraph)().FirstOrDefault()
            If paragrafo Is Nothing Then paragrafo = corpo.AppendChild(New W.Paragraph())
            paragrafo.AppendChild(New W.Run(desenho))
            Return New Shape(mDoc, desenho)
        End Function

        Private Shared Function Numero(v As Object) As Double
            If v Is Nothing OrElse TypeOf v Is System.Reflection.Missing Then Return -1
            Return CDbl(v)
        End Function
    End Class

    Public Class Shape
        Private ReadOnly mDoc As Document
        Private ReadOnly mDesenho As W.Drawing
        Private Const EMU_PONTO As Double = 12700

        Friend Sub New(Doc As Document, Desenho As W.Drawing)
            mDoc = Doc
            mDesenho = Desenho
        End Sub

        Private Function Propriedades() As DocumentFormat.OpenXml.Drawing.Wordprocessing.DocProperties
            Return mDesenho.Descendants(Of DocumentFormat.OpenXml.Drawing.Wordprocessing.DocProperties)().First()
        End Function

        Private Function Tamanho() As DocumentFormat.OpenXml.Drawing.Wordprocessing.Extent
            Return mDesenho.Descendants(Of DocumentFormat.OpenXml.Drawing.Wordprocessing.Extent)().First()
        End Function

        ' Deslocamento da imagem flutuante (em linha: 0).
        Private Function Deslocamento(Of T As DocumentFormat.OpenXml.OpenXmlElement)() As Single
            Dim pos = mDesenho.Descendants(Of T)().FirstOrDefault()
            If pos Is Nothing Then Return 0
            Dim ofs = pos.Descendants(Of DocumentFormat.OpenXml.Drawing.Wordprocessing.PositionOffset)().FirstOrDefault()
            If ofs Is Nothing Then Return 0
            Return CSng(CLng(ofs.Text) / EMU_PONTO)
        End Function

        Public Property Title As String
            Get
                If Propriedades().Title Is Nothing Then Return ""
                Return Propriedades().Title.Value
            End Get
            Set(v As String)
                mDoc.GuardaCorpo()
                Propriedades().Title = v
            End Set
        End Property

        ''' <summary>
        ''' Left, Top, Width and Height are read-only here, while in Word they can also be set to
        ''' move or resize the shape.
        ''' </summary>
        Public ReadOnly Property Left As Single
            Get
                Return Deslocamento(Of DocumentFormat.OpenXml.Drawing.Wordprocessing.HorizontalPosition)()
            End Get
        End Property

        Public ReadOnly Property Top As Single
            Get
                Return Deslocamento(Of DocumentFormat.OpenXml.Drawing.Wordprocessing.VerticalPosition)()
            End Get
        End Property

        Public ReadOnly Property Width As Single
            Get
                Return CSng(Tamanho().Cx.Value / EMU_PONTO)
            End Get
        End Property

        Public ReadOnly Property Height As Single
            Get
                Return CSng(Tamanho().Cy.Value / EMU_PONTO)
            End Get
        End Property

        Public Sub Delete()
            mDoc.GuardaCorpo()
            mDesenho.Remove()
        End Sub
    End Class

End Namespace
