Option Explicit On
Imports System.IO
Imports PdfSharp.Fonts

''' <summary>
''' Fontes dos PDFs (Af_PDF, Impressao, NFe_VeltaTia, Veltatia_PDF, Veltatia_PDF_Form). O PDFsharp
''' (compilacao Core) nao procura fontes sozinho: no Mono/Linux nenhuma familia e achada ("Arial").
''' Fontes_PDF liga, uma unica vez e antes do primeiro XFont, um resolvedor que le os arquivos
''' TrueType da maquina (pasta de fontes do Windows, /usr/share/fonts ...) pelo nome gravado neles.
''' Familia ausente vai para uma equivalente (Arial -> Liberation Sans/DejaVu Sans ...) e, sem
''' nenhuma, para as fontes que o proprio PDFsharp traz (FailsafeFontResolver).
''' </summary>
Public Module Af_Fontes

    ''' <summary>
    ''' Stays Nothing until the first Fontes_PDF call, which sets it even when the resolver could
    ''' not be installed. Every later call then exits at once.
    ''' </summary>
    Private varResolver As Fontes_Resolver

    Public Sub Fontes_PDF()
        ' Scanning the font folders happens only once, so this can be called before each PDF at
        ' little cost.
        If varResolver IsNot Nothing Then Exit Sub
        varResolver = New Fontes_Resolver
        ' Depois da primeira fonte usada o PDFsharp nao aceita troca: fica o que ja estava
        Try
            ' Swallowing the exception leaves PDFsharp on its earlier resolver, and later calls
            ' will not try again because varResolver is already set.
            GlobalFontSettings.FontResolver = varResolver
        Catch ex As InvalidOperationException
        End Try
    End Sub

End Module

Public Class Fontes_Resolver
    Implements IFontResolver

    ' "familia|negrito|italico" -> arquivo (chaves em minusculas)
    Private varArquivos As New Dictionary(Of String, String)
    ''' <summary>
    ''' Font bytes keyed by file path, read from disk the first time GetFont asks for that path.
    ''' </summary>
    Private varDados As New Dictionary(Of String, Byte())
    ''' <summary>
    ''' Used when no registered candidate matches, and for face names that are not paths from
    ''' varArquivos.
    ''' </summary>
    Private varReserva As New PdfSharp.Snippets.Font.FailsafeFontResolver

    ''' <summary>
    ''' Every request tries these sans names last, after its own name and any mono or serif group.
    ''' </summary>
    Private Shared ReadOnly varSans As String() = {"liberation sans", "arimo", "dejavu sans", "arial"}
    Private Shared ReadOnly varSerif As String() = {"liberation serif", "tinos", "dejavu serif", "times new roman"}
    Private Shared ReadOnly varMono As String() = {"liberation mono", "cousine", "dejavu sans mono", "courier new"}

    Public Sub New()
        Dim varPastas As New List(Of String)
        varPastas.Add(Environment.GetFolderPath(Environment.SpecialFolder.Fonts))
        varPastas.Add("/usr/share/fonts")
        varPastas.Add("/usr/local/share/fonts")
        varPastas.Add(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".fonts"))
        varPastas.Add(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".local/share/fonts"))
        For Each varPasta As String In varPastas
            ' GetFolderPath gives an empty string for a folder the platform lacks, so such entries
            ' are skipped here.
            If varPasta = "" OrElse Not Directory.Exists(varPasta) Then Continue For
            Dim varLista As String() = {}
            Try
                ' If the recursive listing throws, varLista stays empty and the whole folder is
                ' skipped.
                varLista = Directory.GetFiles(varPasta, "*.ttf", SearchOption.AllDirectories)
            Catch ex As Exception
            End Try
            For Each varArq As String In varLista
                Dim varNomes As String() = Le_Nomes(varArq)
                ' Files that are not TrueType, or that have an empty family name, are left out.
                If varNomes Is Nothing OrElse varNomes(1) = "" Then Continue For
                Dim varEstilo As String = varNomes(2).ToLower
                Dim varNegrito As Boolean = varEstilo.Contains("bold")
                ' The style comes from the subfamily name, so "Bold Oblique" gives bold and italic
                ' both True.
                Dim varItalico As Boolean = varEstilo.Contains("italic") OrElse varEstilo.Contains("oblique")
                Registra(varNomes(1), varNegrito, varItalico, varArq)
                ' The PostScript name is also registered, so a request by either name finds the
                ' same file.
                If varNomes(6) <> "" Then Registra(varNomes(6), varNegrito, varItalico, varArq)
            Next
        Next
    End Sub

    Private Sub Registra(ByVal varFamilia As String, ByVal varNegrito As Boolean, ByVal varItalico As Boolean, ByVal varArq As String)
        ' The Booleans turn into "True" or "False" here, giving keys such as "arial|True|False".
        ' ResolveTypeface builds its keys the same way.
        Dim varChave As String = varFamilia.ToLower & "|" & varNegrito & "|" & varItalico
        ' When two files share a key, the first one scanned is kept, following folder order and
        ' then GetFiles order.
        If Not varArquivos.ContainsKey(varChave) Then varArquivos.Add(varChave, varArq)
    End Sub

    ''' <summary>
    ''' Candidate names are tried in order. For "Courier New" the list is the name itself, then
    ''' varMono, then varSans. Each name is tried first in the requested style and then in its
    ''' regular face.
    ''' </summary>
    Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        Dim varNomes As New List(Of String)
        Dim varFamilia As String = If(familyName, "").Trim.ToLower
        varNomes.Add(varFamilia)
        If varFamilia.Contains("mono") OrElse varFamilia.Contains("courier") OrElse varFamilia.Contains("consol") Then
            varNomes.AddRange(varMono)
        ElseIf varFamilia.Contains("times") OrElse varFamilia.Contains("serif") AndAlso Not varFamilia.Contains("sans") Then
            varNomes.AddRange(varSerif)
        End If
        varNomes.AddRange(varSans)

        Dim varArq As String = Nothing
        For Each varNome As String In varNomes
            ' The file path is the face name, so GetFont later gets this same path back.
            If varArquivos.TryGetValue(varNome & "|" & bold & "|" & italic, varArq) Then Return New FontResolverInfo(varArq)
            ' sem o estilo pedido: o PDFsharp simula negrito/italico sobre a regular
            If varArquivos.TryGetValue(varNome & "|False|False", varArq) Then Return New FontResolverInfo(varArq, bold, italic)
        Next
        ' Reached only when no candidate has either the requested style or a regular face.
        Return varReserva.ResolveTypeface(familyName, bold, italic)
    End Function

    Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
        ' A face name that is not a registered path belongs to the reserve resolver.
        If Not varArquivos.ContainsValue(faceName) Then Return varReserva.GetFont(faceName)
        If Not varDados.ContainsKey(faceName) Then varDados.Add(faceName, File.ReadAllBytes(faceName))
        Return varDados(faceName)
    End Function

    ''' <summary>
    ''' Le a tabela "name" de um arquivo TrueType: devolve os nomes por numero (1 familia, 2 estilo,
    ''' 6 nome PostScript), de preferencia os do Windows em ingles. Nothing se o arquivo nao for TrueType.
    ''' </summary>
    Private Shared Function Le_Nomes(ByVal varArq As String) As String()
        Try
            Using varFs As New FileStream(varArq, FileMode.Open, FileAccess.Read)
                Dim varCab As Byte() = Le_Bytes(varFs, 0, 12)
                ' The first four bytes of the 12-byte offset table are the version tag, and bytes
                ' 4 and 5 hold the table count.
                If BE(varCab, 0, 4) <> &H10000 AndAlso BE(varCab, 0, 4) <> &H74727565 Then Return Nothing ' 1.0 ou "true"
                Dim varTabelas As Integer = BE(varCab, 4, 2)
                ' Each table record is 16 bytes long, with the offset at +8 and the length at +12.
                Dim varReg As Byte() = Le_Bytes(varFs, 12, varTabelas * 16)
                For varT As Integer = 0 To varTabelas - 1
                    If BE(varReg, varT * 16, 4) <> &H6E616D65 Then Continue For ' "name"
                    Dim varTab As Byte() = Le_Bytes(varFs, BE(varReg, varT * 16 + 8, 4), BE(varReg, varT * 16 + 12, 4))
                    ' The arrays are indexed directly by name ID 0 to 6, and only IDs 1, 2 and 6
                    ' are filled.
                    Dim varNomes(6) As String
                    Dim varPref(6) As Boolean
                    Dim varTextos As Integer = BE(varTab, 4, 2)
                    ' Name records start at byte 6 and are 12 bytes each. In order they hold
                    ' platform, encoding, language, name ID, length and offset. Bytes 2 and 4 of
                    ' the header give the record count and the start of the string area.
                    For varI As Integer = 0 To BE(varTab, 2, 2) - 1
                        Dim varP As Integer = 6 + varI * 12
                        Dim varPlat As Integer = BE(varTab, varP, 2)
                        Dim varId As Integer = BE(varTab, varP + 6, 2)
                        If varId <> 1 AndAlso varId <> 2 AndAlso varId <> 6 Then Continue For
                        Dim varIngles As Boolean = (varPlat = 3 AndAlso BE(varTab, varP + 4, 2) = &H409)
                        ' The first record for an ID is kept. A later one replaces it only when
                        ' the later one is preferred and the stored one is not, so once a
                        ' preferred record is stored it stays.
                        If varNomes(varId) <> "" AndAlso (varPref(varId) OrElse Not varIngles) Then Continue For
                        Dim varIni As Integer = varTextos + BE(varTab, varP + 10, 2)
                        Dim varLen As Integer = BE(varTab, varP + 8, 2)
                        ' Platform 1 is read as ASCII, and every other platform as UTF-16
                        ' big-endian.
                        If varPlat = 1 Then
                            varNomes(varId) = System.Text.Encoding.ASCII.GetString(varTab, varIni, varLen)
                        Else
                            varNomes(varId) = System.Text.Encoding.BigEndianUnicode.GetString(varTab, varIni, varLen)
                        End If
                        varPref(varId) = varIngles
                    Next
                    For varI As Integer = 0 To 6
                        ' Missing IDs become "" so the constructor can compare them without a null
                        ' check.
                        If varNomes(varI) Is Nothing Then varNomes(varI) = ""
                    Next
                    Return varNomes
                Next
            End Using
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    Private Shared Function Le_Bytes(ByVal varFs As FileStream, ByVal varPos As Long, ByVal varTam As Integer) As Byte()
        Dim varBuf(varTam - 1) As Byte
        varFs.Seek(varPos, SeekOrigin.Begin)
        Dim varLidos As Integer = 0
        Do While varLidos < varTam
            Dim varN As Integer = varFs.Read(varBuf, varLidos, varTam - varLidos)
            ' A truncated file throws here, and Le_Nomes catches it and returns Nothing.
            If varN <= 0 Then Throw New EndOfStreamException
            varLidos += varN
        Loop
        Return varBuf
    End Function

    ' inteiro sem sinal big-endian de 2 ou 4 bytes
    Private Shared Function BE(ByVal varBuf As Byte(), ByVal varPos As Integer, ByVal varTam As Integer) As Long
        Dim varValor As Long = 0
        For varI As Integer = 0 To varTam - 1
            ' For example, bytes 00 01 00 00 give 65536. The result is a Long so that 4-byte
            ' values stay unsigned.
            varValor = varValor * 256 + varBuf(varPos + varI)
        Next
        Return varValor
    End Function

End Class
