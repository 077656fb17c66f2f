Imports System.Runtime.InteropServices
Imports System.Text
''' <summary>
''' Reads and writes key=value pairs in the INI file at Path. Section and key names are matched
''' case-insensitively, with surrounding whitespace trimmed.
''' </summary>
Public Class cConfig_Ini

   ' Leitura e gravação do arquivo INI em Visual Basic (no Mono não há kernel32).
   Private Function GetPrivateProfileString(ByVal lpApplicationName As String, _
           ByVal lpKeyName As String, ByVal lpDefault As String, _
           ByVal lpReturnedString As StringBuilder, _
           ByVal nSize As Int32, ByVal lpFileName As String) As Int32
       ' Returns the default when the file, section or key is absent. The first matching key
       ' inside the section wins.
       Dim varValor As String = lpDefault
       If IO.File.Exists(Path_Local(lpFileName)) Then
           Dim varSecao As String = ""
           For Each varLinha As String In IO.File.ReadAllLines(lpFileName)
               Dim varTexto As String = varLinha.Trim
               ' A bracketed line switches the current section, and lines before any header belong
               ' to the empty section name.
               If varTexto.StartsWith("[") And varTexto.EndsWith("]") Then
                   varSecao = varTexto.Substring(1, varTexto.Length - 2).Trim
               ElseIf String.Equals(varSecao, lpApplicationName, StringComparison.OrdinalIgnoreCase) And varTexto.Contains("=") Then
                   If String.Equals(varTexto.Substring(0, varTexto.IndexOf("=")).Trim, lpKeyName, StringComparison.OrdinalIgnoreCase) Then
                       varValor = varTexto.Substring(varTexto.IndexOf("=") + 1).Trim
                       Exit For
                   End If
               End If
           Next
       End If
       ' The value is cut to nSize - 1 characters, e.g. 254 for ReadValue's 255. The returned
       ' count is the copied length.
       If varValor.Length > nSize - 1 Then varValor = varValor.Substring(0, nSize - 1)
       lpReturnedString.Append(varValor)
       Return varValor.Length
   End Function

   ''' <summary>
   ''' A matching key line is replaced in place. Otherwise the key is inserted after the last
   ''' non-blank line of the matching section, or a new section header is appended at the end of the
   ''' file. Any exception returns 0.
   ''' </summary>
   Private Function WritePrivateProfileString(ByVal lpApplicationName As String, _
           ByVal lpKeyName As String, ByVal lpString As String, _
           ByVal lpFileName As String) As Int32
       Try
           Dim varLinhas As New List(Of String)
           If IO.File.Exists(Path_Local(lpFileName)) Then varLinhas.AddRange(IO.File.ReadAllLines(lpFileName))
           Dim varSecao As String = "", varFimSecao As Integer = -1
           For i As Integer = 0 To varLinhas.Count - 1
               Dim varTexto As String = varLinhas(i).Trim
               If varTexto.StartsWith("[") And varTexto.EndsWith("]") Then
                   varSecao = varTexto.Substring(1, varTexto.Length - 2).Trim
                   If String.Equals(varSecao, lpApplicationName, StringComparison.OrdinalIgnoreCase) Then varFimSecao = i
               ElseIf String.Equals(varSecao, lpApplicationName, StringComparison.OrdinalIgnoreCase) And varTexto.Contains("=") Then
                   If String.Equals(varTexto.Substring(0, varTexto.IndexOf("=")).Trim, lpKeyName, StringComparison.OrdinalIgnoreCase) Then
                       ' The rewritten line uses the caller's key spelling and drops the original
                       ' spacing around the equals sign.
                       varLinhas(i) = lpKeyName & "=" & lpString
                       IO.File.WriteAllLines(lpFileName, varLinhas)
                       Return 1
                   End If
                   ' varFimSecao tracks the last non-blank line of the target section, so a new
                   ' key lands before any trailing blank lines and the next header.
                   varFimSecao = i
               ElseIf String.Equals(varSecao, lpApplicationName, StringComparison.OrdinalIgnoreCase) And varTexto <> "" Then
                   varFimSecao = i
               End If
           Next
           If varFimSecao < 0 Then
               varLinhas.Add("[" & lpApplicationName & "]")
               varFimSecao = varLinhas.Count - 1
           End If
           varLinhas.Insert(varFimSecao + 1, lpKeyName & "=" & lpString)
           IO.File.WriteAllLines(lpFileName, varLinhas)
           Return 1
       Catch
           Return 0
       End Try
   End Function

   Dim _Path As String

   Public Property Path() As String
       Get
           Return (Me._Path)
       End Get
       Set(ByVal value As String)
           Me._Path = value
       End Set
   End Property

   Public Sub New(ByVal IniPath As String)
       Me.Path = IniPath
   End Sub

   ''' <summary>
   ''' A missing key and an empty value both come back as an empty string.
   ''' </summary>
   Public Function ReadValue(ByVal section As String, ByVal key As String) As String
       Dim RetVal As New StringBuilder(255)
       Dim i As Int32 = GetPrivateProfileString(section, key, "", RetVal, _
                                                255, Me.Path)
       Return RetVal.ToString
   End Function

   Public Sub WriteValue(ByVal section As String, ByVal key As String, ByVal value As String)
       WritePrivateProfileString(section, key, value, Me.Path)
   End Sub

   ''' <summary>
   ''' A missing or empty value is written back as the default, so the first read creates the entry
   ''' in the file.
   ''' </summary>
   Public Shared Function ConfigGet(ByVal varPath As String, ByVal varTitulo As String, ByVal varCampo As String, ByVal ValorDefault As String) As String
       Dim varConfig_Ini = New cConfig_Ini(varPath)
       Dim varValor As String
       varValor = varConfig_Ini.ReadValue(varTitulo, varCampo)
       If varValor = "" Then
           varConfig_Ini.WriteValue(varTitulo, varCampo, ValorDefault)
           varValor = ValorDefault
       End If
       Return varValor
   End Function

   ''' <summary>
   ''' ValorDefault is stored unconditionally and overwrites any existing value for that key.
   ''' </summary>
   Public Shared Sub ConfigSet(ByVal varPath As String, ByVal varTitulo As String, ByVal varCampo As String, ByVal ValorDefault As String)
       Dim varConfig_Ini = New cConfig_Ini(varPath)
       varConfig_Ini.WriteValue(varTitulo, varCampo, ValorDefault)
   End Sub

End Class
