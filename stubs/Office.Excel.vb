' Stand-in for Microsoft.Office.Interop.Excel (Excel is a host program, not served here).
' Only the members the program calls. The cell work is handed on to ClosedXML (.xlsx) and, for
' reading old .xls files, to ExcelDataReader, so values are really read and written.
' PrintOut has no engine here and does nothing; ExportAsFixedFormat writes the sheet's text as a
' plain PDF with PDFsharp (no layout).
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlFileFormat
        xlOpenXMLWorkbook = 51
    End Enum

    Public Enum XlFixedFormatType
        xlTypePDF = 0
        xlTypeXPS = 1
    End Enum

    Public Enum XlFixedFormatQuality
        xlQualityStandard = 0
        xlQualityMinimum = 1
    End Enum

    Public Enum XlHAlign
        xlHAlignCenter = -4108
        xlHAlignLeft = -4131
        xlHAlignRight = -4152
        xlHAlignGeneral = 1
    End Enum

    Public Enum XlSaveAction
        xlSaveChanges = 1
        xlDoNotSaveChanges = 2
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
        xlShared = 2
        xlExclusive = 3
    End Enum

    Public Class Application
        ''' <summary>
        ''' Visible is only stored and shows no window, unlike Excel, where setting it shows or
        ''' hides the application.
        ''' </summary>
        Public Property Visible As Boolean
        ''' <summary>
        ''' DisplayAlerts is only stored and nothing in this stub reads it, whereas Excel uses it to
        ''' suppress prompts such as the overwrite confirmation.
        ''' </summary>
        Public Property DisplayAlerts As Boolean = True
        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Public ReadOnly Property ErrorCheckingOptions As New ErrorCheckingOptions

        ''' <summary>
        ''' Quit has an empty body here, so open workbooks are left as they are, while in Excel it
        ''' ends the application.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class ErrorCheckingOptions
        ' Só guarda o valor: o arquivo .xlsx não marca números gravados como texto.
        Public Property NumberAsText As Boolean = True
    End Class

    Public Class Workbooks
        Private ReadOnly mApp As Application

        Friend Sub New(App As Application)
            mApp = App
        End Sub

        ''' <summary>
        ''' Only Filename and ReadOnly are read. Password, Format, Delimiter, UpdateLinks and the
        ''' rest are ignored, while Excel uses them, for example to open a password-protected
        ''' workbook.
        ''' </summary>
        Public Function Open(Filename As String, Optional UpdateLinks As Object = Nothing, Optional [ReadOnly] As Object = Nothing,
                             Optional Format As Object = Nothing, Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing,
                             Optional IgnoreReadOnlyRecommended As Object = Nothing, Optional Origin As Object = Nothing, Optional Delimiter As Object = Nothing,
                             Optional Editable As Object = Nothing, Optional Notify As Object = Nothing, Optional Converter As Object = Nothing,
                             Optional AddToMru As Object = Nothing, Optional Local As Object = Nothing, Optional CorruptLoad As Object = Nothing) As Workbook
            ' Caminho completo: no Mono só ele mapeia "C:\pasta\arquivo" para o disco.
            Filename = IO.Path.GetFullPath(Filename)
            Dim wb As XLWorkbook
            If IO.Path.GetExtension(Filename).ToLower = ".xls" Then
                wb = LerXls(Filename)
            Else
                wb = New XLWorkbook(Filename)
            End If
            Return New Workbook(mApp, wb, Filename, Informado([ReadOnly]) AndAlso CBool([ReadOnly]))
        End Function

        ''' <summary>
        ''' Template is ignored and the new workbook always gets one sheet named Plan1, whereas
        ''' Excel builds the workbook from the given template.
        ''' </summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim wb As New XLWorkbook
            wb.Worksheets.Add("Plan1")
            Return New Workbook(mApp, wb, "", False)
        End Function

        ' Planilha antiga (.xls): só os valores são copiados para uma pasta nova.
        Private Shared Function LerXls(Filename As String) As XLWorkbook
            Dim wb As New XLWorkbook
            Using fs = IO.File.Open(Filename, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Using leitor = ExcelDataReader.ExcelReaderFactory.CreateReader(fs)
                    Do
                        Dim ws = wb.Worksheets.Add(leitor.Name)
                        Dim linha As Integer = 0
                        While leitor.Read()
                            linha += 1
                            For c = 0 To leitor.FieldCount - 1
                                Dim v = leitor.GetValue(c)
                                If TypeOf v Is String Then
                                    ws.Cell(linha, c + 1).SetValue(CStr(v))
                                ElseIf v IsNot Nothing Then
                                    ws.Cell(linha, c + 1).Value = v
                                End If
                            Next
                        End While
                    Loop While leitor.NextResult()
                End Using
            End Using
            Return wb
        End Function

        Friend Shared Function Informado(v As Object) As Boolean
            Return v IsNot Nothing AndAlso Not TypeOf v Is System.Reflection.Missing
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly XL As XLWorkbook
        Private mArquivo As String
        Private ReadOnly mSomenteLeitura As Boolean
        Private ReadOnly mPlanilhas As New Dictionary(Of IXLWorksheet, Worksheet)

        Friend Sub New(App As Application, wb As XLWorkbook, Arquivo As String, SomenteLeitura As Boolean)
            Application = App
            XL = wb
            mArquivo = Arquivo
            mSomenteLeitura = SomenteLeitura
            Worksheets = New Sheets(Me)
        End Sub

        Public ReadOnly Property Application As Application
        Public ReadOnly Property Worksheets As Sheets

        Friend Function Planilha(ws As IXLWorksheet) As Worksheet
            If Not mPlanilhas.ContainsKey(ws) Then mPlanilhas(ws) = New Worksheet(Me, ws)
            Return mPlanilhas(ws)
        End Function

        Public Sub SaveAs(Filename As Object, Optional FileFormat As Object = Nothing, Optional Password As Object = Nothing,
                          Optional WriteResPassword As Object = Nothing, Optional ReadOnlyRecommended As Object = Nothing,
                          Optional CreateBackup As Object = Nothing, Optional AccessMode As Object = Nothing,
                          Optional ConflictResolution As Object = Nothing, Optional AddToMru As Object = Nothing,
                          Optional TextCodepage As Object = Nothing, Optional TextVisualLayout As Object = Nothing, Optional Local As Object = Nothing)
            ' FileFormat, Password, AccessMode and the other options are ignored, and ClosedXML
            ' writes its own format. Excel instead writes the format that FileFormat names and can
            ' protect the file with Password.
            mArquivo = IO.Path.GetFullPath(CStr(Filename))
            XL.SaveAs(mArquivo)
        End Sub

        ' Só grava quando SaveChanges é True (ou xlSaveChanges); o Excel perguntaria, aqui nada é gravado sem pedido.
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing, Optional RouteWorkbook As Object = Nothing)
            If TypeOf SaveChanges Is XlSaveAction Then SaveChanges = (SaveChanges = XlSaveAction.xlSaveChanges)
            If Workbooks.Informado(SaveChanges) AndAlso CBool(SaveChanges) Then
                If Workbooks.Informado(Filename) Then
                    SaveAs(Filename)
                ElseIf mArquivo <> "" AndAlso Not mSomenteLeitura Then
                    XL.SaveAs(mArquivo)
                End If
            End If
            XL.Dispose()
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly mBook As Workbook

        Friend Sub New(Book As Workbook)
            mBook = Book
        End Sub

        ' Por número (a partir de 1) ou por nome, sem diferenciar maiúsculas.
        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then
                    For Each ws In mBook.XL.Worksheets
                        If String.Equals(ws.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return mBook.Planilha(ws)
                    Next
                    ' An unknown name throws ArgumentException here, while Excel raises a COM
                    ' error.
                    Throw New ArgumentException("Planilha não encontrada: " & CStr(Index))
                End If
                Return mBook.Planilha(mBook.XL.Worksheet(CInt(Index)))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mBook.XL.Worksheets.Count
            End Get
        End Property
    End Class

    Public Class Worksheet
        Friend ReadOnly XL As IXLWorksheet
        Friend Selecao As Range
        Friend ReadOnly Titulos As New Dictionary(Of ClosedXML.Excel.Drawings.IXLPicture, String)

        Friend Sub New(Book As Workbook, ws As IXLWorksheet)
            Me.Book = Book
            XL = ws
            Shapes = New Shapes(Me)
        End Sub

        Friend ReadOnly Property Book As Workbook
        Public ReadOnly Property Shapes As Shapes

        Public ReadOnly Property Application As Application
            Get
                Return Book.Application
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return XL.Name
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, Excel.Range.TIPO_CELULAS, 0, 0, 0, 0)
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, Excel.Range.TIPO_LINHAS, 0, 0, 0, 0)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, Excel.Range.TIPO_COLUNAS, 0, 0, 0, 0)
            End Get
        End Property

        ' Endereço no formato do Excel ("A15", "B2:D4").
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Dim endereco As String = CStr(Cell1)
                If Workbooks.Informado(Cell2) Then endereco &= ":" & CStr(Cell2)
                Dim r = XL.Range(endereco).RangeAddress
                Return New Range(Me, Excel.Range.TIPO_CELULAS, r.FirstAddress.RowNumber, r.FirstAddress.ColumnNumber,
                                 r.LastAddress.RowNumber, r.LastAddress.ColumnNumber)
            End Get
        End Property

        ' Cola o que foi copiado (Range.Copy) na célula selecionada (Range.Select).
        Public Sub Paste(Optional Destination As Object = Nothing, Optional Link As Object = Nothing)
            Dim origem = Excel.Range.Copiado
            ' Only a range recorded by Range.Copy in this process is pasted, not the system
            ' clipboard as in Excel. With none recorded the call does nothing, and Link is
            ' ignored.
            If origem Is Nothing Then Exit Sub
            Dim destino As Range = If(TypeOf Destination Is Range, CType(Destination, Range), Selecao)
            If destino Is Nothing Then destino = New Range(Me, Excel.Range.TIPO_CELULAS, 1, 1, 1, 1)
            Dim l As Integer = Math.Max(destino.L1, 1), c As Integer = Math.Max(destino.C1, 1)
            origem.Faixa().CopyTo(XL.Cell(l, c))
            If origem.Tipo = Excel.Range.TIPO_LINHAS Then
                For i = 0 To origem.L2 - origem.L1
                    XL.Row(l + i).Height = origem.Planilha.XL.Row(origem.L1 + i).Height
                Next
            End If
        End Sub

        ' Não há impressão de planilhas aqui: a chamada segue sem imprimir.
        Public Sub PrintOut(Optional From As Object = Nothing, Optional [To] As Object = Nothing, Optional Copies As Object = Nothing,
                            Optional Preview As Object = Nothing, Optional ActivePrinter As Object = Nothing, Optional PrintToFile As Object = Nothing,
                            Optional Collate As Object = Nothing, Optional PrToFileName As Object = Nothing, Optional IgnorePrintAreas As Object = Nothing)
        End Sub

        ' PDF simples: o texto das linhas visíveis, uma linha do PDF por linha da planilha.
        Public Sub ExportAsFixedFormat(Type As XlFixedFormatType, Optional Filename As Object = Nothing, Optional Quality As Object = Nothing,
                                       Optional IncludeDocProperties As Object = Nothing, Optional IgnorePrintAreas As Object = Nothing,
                                       Optional From As Object = Nothing, Optional [To] As Object = Nothing, Optional OpenAfterPublish As Object = Nothing,
                                       Optional FixedFormatExtClassPtr As Object = Nothing)
            ' Type is not read, so xlTypeXPS also gets this plain PDF writer. Quality, From, To
            ' and IgnorePrintAreas are ignored too, unlike Excel, which writes XPS when asked and
            ' honours the page range.
            Dim linhas As New List(Of String)
            Dim usado = XL.RangeUsed()
            If usado IsNot Nothing Then
                For Each row In usado.Rows()
                    If XL.Row(row.RowNumber).IsHidden OrElse XL.Row(row.RowNumber).Height = 0 Then Continue For
                    linhas.Add(String.Join("  ", row.Cells().Select(Function(x) x.GetFormattedString()).Where(Function(s) s.Trim <> "")))
                Next
            End If
            OfficePDF.GravaTexto(linhas, CStr(Filename))
            If Workbooks.Informado(OpenAfterPublish) AndAlso CBool(OpenAfterPublish) Then OfficePDF.Abre(CStr(Filename))
        End Sub
    End Class

    ''' <summary>
    ''' Células, linhas inteiras ou colunas inteiras de uma planilha. L1 = 0 (ou C1 = 0) quer dizer
    ''' todas: é o que Cells, Rows e Columns devolvem antes do índice.
    ''' </summary>
    Public Class Range
        Friend Const TIPO_CELULAS As Integer = 0
        Friend Const TIPO_LINHAS As Integer = 1
        Friend Const TIPO_COLUNAS As Integer = 2
        Friend Shared Copiado As Range

        Friend ReadOnly Planilha As Worksheet
        Friend ReadOnly Tipo As Integer
        Friend ReadOnly L1, C1, L2, C2 As Integer

        Friend Sub New(ws As Worksheet, Tipo As Integer, L1 As Integer, C1 As Integer, L2 As Integer, C2 As Integer)
            Planilha = ws
            Me.Tipo = Tipo
            Me.L1 = L1 : Me.C1 = C1 : Me.L2 = L2 : Me.C2 = C2
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return Planilha.Application
            End Get
        End Property

        ' Cells(linha, coluna), Cells(n) (n-ésima célula da linha 1 em diante), Rows(n), Rows("9:12"),
        ' Columns(n), Columns("B:C"). Devolve Object como no Excel, para que Cells(l, c) = valor grave o valor.
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Select Case Tipo
                    Case TIPO_LINHAS
                        Dim a = Intervalo(RowIndex)
                        Return New Range(Planilha, TIPO_LINHAS, Base(L1) + a(0) - 1, 0, Base(L1) + a(1) - 1, 0)
                    Case TIPO_COLUNAS
                        Dim a = Intervalo(RowIndex)
                        Return New Range(Planilha, TIPO_COLUNAS, 0, Base(C1) + a(0) - 1, 0, Base(C1) + a(1) - 1)
                    Case Else
                        Dim l As Integer, c As Integer
                        If Workbooks.Informado(ColumnIndex) Then
                            l = CInt(RowIndex) : c = CInt(ColumnIndex)
                        Else
                            Dim n As Integer = CInt(RowIndex) - 1
                            l = n \ XLHelper.MaxColumnNumber + 1 : c = n Mod XLHelper.MaxColumnNumber + 1
                        End If
                        l += Base(L1) - 1 : c += Base(C1) - 1
                        Return New Range(Planilha, TIPO_CELULAS, l, c, l, c)
                End Select
            End Get
            Set(value As Object)
                CType(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        Private Shared Function Base(n As Integer) As Integer
            Return If(n = 0, 1, n)
        End Function

        ' 5 -> {5, 5}; "9:12" -> {9, 12}; "B:C" -> {2, 3}.
        Private Shared Function Intervalo(Indice As Object) As Integer()
            If Not TypeOf Indice Is String Then Return {CInt(Indice), CInt(Indice)}
            Dim p = CStr(Indice).Split(":"c)
            Dim n = p.Select(Function(s) If(IsNumeric(s), CInt(s), XLHelper.GetColumnNumberFromLetter(s.Trim))).ToArray()
            Return {n(0), n(n.Length - 1)}
        End Function

        ' As células cobertas (linhas e colunas inteiras até a última usada).
        Friend Function Faixa() As IXLRange
            Dim ws = Planilha.XL
            If Tipo = TIPO_CELULAS AndAlso L2 > 0 AndAlso C2 > 0 Then Return ws.Range(L1, C1, L2, C2)
            Dim ultLinha = If(ws.LastRowUsed() Is Nothing, 1, ws.LastRowUsed().RowNumber)
            Dim ultColuna = If(ws.LastColumnUsed() Is Nothing, 1, ws.LastColumnUsed().ColumnNumber)
            Select Case Tipo
                Case TIPO_LINHAS
                    Return ws.Range(Base(L1), 1, If(L2 = 0, ultLinha, L2), ultColuna)
                Case TIPO_COLUNAS
                    Return ws.Range(1, Base(C1), ultLinha, If(C2 = 0, ultColuna, C2))
                Case Else
                    Return ws.Range(Base(L1), Base(C1), If(L2 = 0, ultLinha, L2), If(C2 = 0, ultColuna, C2))
            End Select
        End Function

        Friend Function Estilo() As IXLStyle
            Select Case Tipo
                Case TIPO_LINHAS
                    Return Planilha.XL.Rows(L1, L2).Style
                Case TIPO_COLUNAS
                    Return Planilha.XL.Columns(C1, C2).Style
                Case Else
                    If L1 = L2 AndAlso C1 = C2 Then Return Planilha.XL.Cell(L1, C1).Style
                    Return Planilha.XL.Range(L1, C1, L2, C2).Style
            End Select
        End Function

        ' Célula vazia devolve Nothing, como o Excel. Texto iniciado por apóstrofo é gravado sem ele, como texto.
        Public Property Value As Object
            Get
                ' Only the top-left cell is read, even for a multi-cell range, whereas Excel
                ' returns a two-dimensional array for such a range.
                Dim cel = Planilha.XL.Cell(Base(L1), Base(C1))
                If cel.IsEmpty() Then Return Nothing
                Return cel.Value
            End Get
            Set(v As Object)
                If TypeOf v Is Range Then v = CType(v, Range).Value
                Dim texto As Boolean = TypeOf v Is String AndAlso CStr(v).StartsWith("'")
                If texto Then v = CStr(v).Substring(1)
                For Each cel In Faixa().Cells()
                    If v Is Nothing Then
                        cel.Clear(XLClearOptions.Contents)
                    Else
                        If texto OrElse (TypeOf v Is String AndAlso cel.Style.NumberFormat.Format = "@") Then
                            cel.SetValue(CStr(v))
                        Else
                            cel.Value = v
                        End If
                    End If
                Next
            End Set
        End Property

        Public Property NumberFormat As Object
            Get
                Return Estilo().NumberFormat.Format
            End Get
            Set(v As Object)
                Estilo().NumberFormat.Format = CStr(v)
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Me)
            End Get
        End Property

        Public Property HorizontalAlignment As Object
            Get
                Select Case Estilo().Alignment.Horizontal
                    Case XLAlignmentHorizontalValues.Center : Return XlHAlign.xlHAlignCenter
                    Case XLAlignmentHorizontalValues.Left : Return XlHAlign.xlHAlignLeft
                    Case XLAlignmentHorizontalValues.Right : Return XlHAlign.xlHAlignRight
                    Case Else : Return XlHAlign.xlHAlignGeneral
                End Select
            End Get
            Set(v As Object)
                Select Case CInt(v)
                    Case XlHAlign.xlHAlignCenter : Estilo().Alignment.Horizontal = XLAlignmentHorizontalValues.Center
                    Case XlHAlign.xlHAlignLeft : Estilo().Alignment.Horizontal = XLAlignmentHorizontalValues.Left
                    Case XlHAlign.xlHAlignRight : Estilo().Alignment.Horizontal = XLAlignmentHorizontalValues.Right
                    Case Else : Estilo().Alignment.Horizontal = XLAlignmentHorizontalValues.General
                End Select
            End Set
        End Property

        ' Largura das colunas do intervalo (em caracteres, como no Excel); 0 esconde a coluna.
        Public Property ColumnWidth As Object
            Get
                Return Planilha.XL.Column(Base(C1)).Width
            End Get
            Set(v As Object)
                For c = Base(C1) To If(C2 = 0, Base(C1), C2)
                    Planilha.XL.Column(c).Width = CDbl(v)
                    If CDbl(v) = 0 Then Planilha.XL.Column(c).Hide()
                Next
            End Set
        End Property

        ' Altura das linhas do intervalo (em pontos); 0 esconde a linha.
        Public Property RowHeight As Object
            Get
                Return Planilha.XL.Row(Base(L1)).Height
            End Get
            Set(v As Object)
                For l = Base(L1) To If(L2 = 0, Base(L1), L2)
                    Planilha.XL.Row(l).Height = CDbl(v)
                    If CDbl(v) = 0 Then Planilha.XL.Row(l).Hide() Else Planilha.XL.Row(l).Unhide()
                Next
            End Set
        End Property

        ' Insere linhas vazias acima, empurrando as de baixo (Rows(n).Insert()).
        Public Function Insert(Optional Shift As Object = Nothing, Optional CopyOrigin As Object = Nothing) As Object
            ' Only rows are inserted, even for a Columns range or single cells, and Shift and
            ' CopyOrigin are ignored. Excel inserts columns for a column range and shifts cells as
            ' Shift says.
            Planilha.XL.Row(Base(L1)).InsertRowsAbove(If(L2 = 0, Base(L1), L2) - Base(L1) + 1)
            Return True
        End Function

        Public Function Copy(Optional Destination As Object = Nothing) As Object
            ' Destination is ignored, and the range is only remembered for a later
            ' Worksheet.Paste. Excel copies straight into Destination when it is given and
            ' otherwise uses the clipboard.
            Copiado = Me
            Return True
        End Function

        Public Function [Select]() As Object
            Planilha.Selecao = Me
            Return True
        End Function
    End Class

    ' Cor no formato do Excel: inteiro BGR (o mesmo de RGB() do VB); também aceita System.Drawing.Color.
    Friend Module Cores
        Function ParaXL(v As Object) As XLColor
            If TypeOf v Is Color Then Return XLColor.FromColor(CType(v, Color))
            Dim n As Integer = CInt(v)
            Return XLColor.FromArgb(n And &HFF, (n >> 8) And &HFF, (n >> 16) And &HFF)
        End Function

        Function ParaExcel(c As XLColor, Padrao As Integer) As Integer
            If c Is Nothing OrElse c.ColorType <> XLColorType.Color Then Return Padrao
            Return RGB(c.Color.R, c.Color.G, c.Color.B)
        End Function
    End Module

    Public Class Font
        Private ReadOnly mRange As Range

        Friend Sub New(r As Range)
            mRange = r
        End Sub

        Public Property Bold As Object
            Get
                Return mRange.Estilo().Font.Bold
            End Get
            Set(v As Object)
                mRange.Estilo().Font.Bold = CBool(v)
            End Set
        End Property

        Public Property Color As Object
            Get
                Return ParaExcel(mRange.Estilo().Font.FontColor, 0)
            End Get
            Set(v As Object)
                mRange.Estilo().Font.FontColor = ParaXL(v)
            End Set
        End Property
    End Class

    Public Class Interior
        Private ReadOnly mRange As Range

        Friend Sub New(r As Range)
            mRange = r
        End Sub

        ' Sem preenchimento o Excel devolve branco (16777215).
        Public Property Color As Object
            Get
                Return ParaExcel(mRange.Estilo().Fill.BackgroundColor, 16777215)
            End Get
            Set(v As Object)
                mRange.Estilo().Fill.BackgroundColor = ParaXL(v)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Imagens da planilha, numeradas a partir de 1 como no Excel. Tamanhos e posições em pontos.
    ''' Title é o nome da imagem no arquivo; um título dado depois vale até a planilha ser fechada
    ''' (o nome de imagem no arquivo não pode repetir, o título pode).
    ''' </summary>
    Public Class Shapes
        Private ReadOnly mPlan As Worksheet

        Friend Sub New(ws As Worksheet)
            mPlan = ws
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mPlan.XL.Pictures.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Shape
            Get
                If TypeOf Index Is String Then Return New Shape(mPlan, mPlan.XL.Pictures.Picture(CStr(Index)))
                Return New Shape(mPlan, mPlan.XL.Pictures.ElementAt(CInt(Index) - 1))
            End Get
        End Property

        ''' <summary>
        ''' LinkToFile and SaveWithDocument are ignored and the picture is always embedded, unlike
        ''' Excel, which can link it to the file instead.
        ''' </summary>
        Public Function AddPicture(Filename As String, LinkToFile As Object, SaveWithDocument As Object,
                                   Left As Single, Top As Single, Optional Width As Single = -1, Optional Height As Single = -1) As Shape
            Dim img = mPlan.XL.AddPicture(Filename)
            Dim s As New Shape(mPlan, img)
            s.Left = Left : s.Top = Top
            If Width > 0 Then s.Width = Width
            If Height > 0 Then s.Height = Height
            Return s
        End Function
    End Class

    Public Class Shape
        Private ReadOnly mPlan As Worksheet
        Private ReadOnly mImg As ClosedXML.Excel.Drawings.IXLPicture

        Friend Sub New(ws As Worksheet, img As ClosedXML.Excel.Drawings.IXLPicture)
            mPlan = ws
            mImg = img
        End Sub

        Private Shared Function Px(pt As Single) As Integer
            Return CInt(pt * 96 / 72)
        End Function

        Private Shared Function Pt(px As Integer) As Single
            Return CSng(px * 72 / 96)
        End Function

        Public Property Title As String
            Get
                If mPlan.Titulos.ContainsKey(mImg) Then Return mPlan.Titulos(mImg)
                Return mImg.Name
            End Get
            Set(v As String)
                mPlan.Titulos(mImg) = v
            End Set
        End Property

        Public Property Left As Single
            Get
                Return Pt(mImg.Left)
            End Get
            Set(v As Single)
                mImg.MoveTo(Px(v), mImg.Top)
            End Set
        End Property

        Public Property Top As Single
            Get
                Return Pt(mImg.Top)
            End Get
            Set(v As Single)
                mImg.MoveTo(mImg.Left, Px(v))
            End Set
        End Property

        Public Property Width As Single
            Get
                Return Pt(mImg.Width)
            End Get
            Set(v As Single)
                mImg.Width = Px(v)
            End Set
        End Property

        Public Property Height As Single
            Get
                Return Pt(mImg.Height)
            End Get
            Set(v As Single)
                mImg.Height = Px(v)
            End Set
        End Property

        Public Sub Delete()
            mPlan.Titulos.Remove(mImg)
            mImg.Delete()
        End Sub
    End Class

End Namespace
