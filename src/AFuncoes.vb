Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting

Module AFuncoes

	Declare Function GetActiveWindow Lib "user32" () As IntPtr 'para o my.computer.network.ping impedir tranfer focus

	Private Declare Auto Function SetComputerName Lib "kernel32.dll" (ByVal lpComputerName As String) As Boolean

	Public vg_SemInternet As Boolean = False

	''' <summary>
	''' Returns the folder of the assembly that contains this module, without a trailing backslash,
	''' so callers such as GravaLogTXT and MKDirSub add their own "\" before a file name.
	''' </summary>
	Function App_Path() As String

		Dim caminhoApp As String = System.Reflection.Assembly.GetExecutingAssembly().Location
		Dim folder As String = System.IO.Path.GetDirectoryName(caminhoApp)
		Dim fileName As String = System.IO.Path.GetFileName(caminhoApp)

		Return folder

	End Function

	''' <summary>
	''' Cuts text between two markers out of the serialized document by string position, not by XML
	''' navigation. tagInicial and tagFinal are literal texts such as "&lt;tag&gt;" and
	''' "&lt;/tag&gt;", and only the first occurrence of each counts. Any exception from the
	''' Substring calls gives ''. Passing "CDATA" as tagInicial switches to returning the text of
	''' the first CDATA node instead.
	''' </summary>
	Public Function SeparaXML_String(ByVal xml As System.Xml.Linq.XDocument,
	ByVal tagInicial As String, ByVal tagFinal As String,
	Optional ByVal incluirTags As Boolean = False,
	Optional ByVal formatoSoap As Boolean = False) As String

		SeparaXML_String = ""
		If tagInicial <> "CDATA" Then
			Dim tagXML As String = xml.ToString()
			Dim posInicialTag As Integer = tagXML.IndexOf(tagInicial)
			Dim posFinalTag As Integer = tagXML.IndexOf(tagFinal, posInicialTag + 1)
			Dim tamanoTag As Integer = posFinalTag - posInicialTag
			Dim comprimento As Integer = tamanoTag + tagFinal.Length
			Try
				SeparaXML_String = tagXML.Substring(posInicialTag, comprimento)
				If incluirTags = False Then
					' Strips the markers on the precondition that tagFinal is tagInicial with a
					' '/' added, one character longer. For "<a>x</a>" the cut is 8 characters
					' long, so Substring(3, 8 - 3*2 - 1) leaves "x".
					SeparaXML_String = SeparaXML_String.Substring(tagInicial.Length, SeparaXML_String.Length - tagInicial.Length * 2 - 1)
				Else
					' Re-parsing and writing with DisableFormatting drops the indentation that
					' XDocument.ToString added, leaving the element on one line. The two
					' replacements then turn backslashes into &quot; and unescape '>'.
					If formatoSoap = True Then
						'converte em objeto XML
						SeparaXML_String = System.Xml.Linq.XElement.Parse(SeparaXML_String).ToString(SaveOptions.DisableFormatting)
						SeparaXML_String = SeparaXML_String.Replace("\", "&quot;")
						SeparaXML_String = SeparaXML_String.Replace("&gt;", ">")
					End If
				End If
			Catch ex As Exception
				SeparaXML_String = ""
			End Try
		Else
			' Separa o conteúdo da tag CDATA
			Try
				' Identifica o nó CDATA
				Dim objCdata As System.Xml.Linq.XCData = System.Linq.Enumerable.FirstOrDefault(Of System.Xml.Linq.XCData)(System.Linq.Enumerable.OfType(Of System.Xml.Linq.XCData)(xml.DescendantNodes()))
				' The string form of an XCData is "<![CDATA[" + text + "]]>", which is 9 plus 3
				' characters, so Substring(9, length - 12) returns just the text. With no CDATA
				' node objCdata is Nothing, and the catch returns ''.
				SeparaXML_String = objCdata.ToString().Substring(9, objCdata.ToString().Length - 12)
			Catch ex As Exception
				SeparaXML_String = ""
			End Try
		End If

	End Function

	''' <summary>
	''' varOld is a regular-expression pattern, not literal text, so characters such as '.', '(' or
	''' '$' must be escaped in it. varNew may use $1-style group references. An invalid pattern
	''' throws from the Regex constructor.
	''' </summary>
	Public Function ReplaceRegex(ByVal varInput As String, ByVal varOld As String, ByVal varNew As String) As String

		Dim Compare As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex(varOld)
		ReplaceRegex = Compare.Replace(varInput, varNew)

	End Function

	''' <summary>
	''' Depth-first, case-insensitive search by node name. varPosicao counts matches only among the
	''' direct children of varNode; the recursive call always asks for the first match inside a
	''' subtree. A matching child is returned without looking inside it. A non-matching child is
	''' searched before its later siblings, so a nested match in an early child wins over a direct
	''' match further on. Nothing input or no match gives Nothing.
	''' </summary>
	Function XML_SelectNode(ByVal varNode As System.Xml.XmlNode, ByVal varNome As String, Optional ByVal varPosicao As Integer = 1) As System.Xml.XmlNode

		Dim varX As Integer = 0
		Dim varRet As System.Xml.XmlNode

		If IsNothing(varNode) Then
			Return Nothing
		End If

		For i = 0 To varNode.ChildNodes.Count - 1
			If varNode.ChildNodes(i).Name.ToLower = varNome.ToLower Then
				varX = varX + 1
				If varX = varPosicao Then
					Return varNode.ChildNodes(i)
				End If
			Else
				If varNode.ChildNodes(i).HasChildNodes Then
					varRet = XML_SelectNode(varNode.ChildNodes(i), varNome)
					If Not IsNothing(varRet) Then
						Return varRet
					End If
				End If
			End If
		Next
		Return Nothing

	End Function

	''' <summary>
	''' Wrapper over Strings.Left: a count beyond the length returns the whole text, and a negative
	''' count throws ArgumentException.
	''' </summary>
	Function LeftPN(ByVal varTexto As String, ByVal varComp As Integer) As String
		Return Microsoft.VisualBasic.Strings.Left(varTexto, varComp)
	End Function

	Function RigthPN(ByVal varTexto As String, ByVal varComp As Integer) As String
		Return Microsoft.VisualBasic.Strings.Right(varTexto, varComp)
	End Function

	''' <summary>
	''' Goes to day 1 of datax's month, adds one month and steps back one day, which lands on the
	''' last day whatever the month's length. Any day of a 30-day month gives day 30, and the time
	''' of day is dropped.
	''' </summary>
	Function UltimoDia(ByVal datax As Date) As Date

		UltimoDia = DateAdd("m", 1, DateSerial(DateAndTime.Year(datax), DateAndTime.Month(datax), 1))
		UltimoDia = DateAdd("d", -1, UltimoDia)

	End Function

	''' <summary>
	''' Returns an integer in [varINI, varFIM), with the upper bound excluded as Random.Next does,
	''' so Randomize(100, 999) never gives 999. A new time-seeded Random is built on every call, and
	''' the value kept is the last of Ini + 2 draws, Ini being the current millisecond (0 to 999).
	''' varFIM below varINI throws.
	''' </summary>
	Function Randomize(ByVal varINI As Long, ByVal varFIM As Long) As Long

		Dim Iret As Integer
		Dim Ini As Integer

		Ini = Format$(DateTime.Now.Millisecond, "000")

		' Inicializar o gerador de números aleatórios.
		Dim objRandom As New System.Random

		Randomize = objRandom.Next(varINI, varFIM)

		For I = 0 To Ini
			Randomize = objRandom.Next(varINI, varFIM)
		Next

	End Function

	''' <summary>
	''' Prints a local HTML file through a temporary 1x1 WebKit browser added to varForm. It
	''' navigates, waits 250 ms while pumping messages, prints, waits again, then disposes the
	''' control, which also removes it from the form. The waits are fixed times, not tied to the end
	''' of page loading. Only backslashes and spaces are rewritten in the file URL; other characters
	''' go in as they are.
	''' </summary>
	Public Function WebPrint(ByRef varForm As Form, pathD As String)

		Dim ObWebPrint As New WebKit.WebKitBrowser

		ObWebPrint.PageSettings.Margins.Top = 0
		ObWebPrint.PageSettings.Margins.Left = 0
		ObWebPrint.PageSettings.Margins.Right = 0
		ObWebPrint.PageSettings.Margins.Bottom = 0

		ObWebPrint.Name = "ObWebPrint"
		ObWebPrint.Height = 1
		ObWebPrint.Width = 1
		ObWebPrint.Visible = True
		varForm.Controls.Add(ObWebPrint)

		ObWebPrint.Navigate("file:///" + pathD.Replace("\", "/").Replace(" ", "%20"))
		ObWebPrint.Refresh()
		Application.DoEvents()

		TempoMilisec(250, True)
		ObWebPrint.Print()
		Application.DoEvents()
		TempoMilisec(500, True)

		ObWebPrint.Refresh()
		TempoMilisec(500, True)
		Application.DoEvents()

		ObWebPrint.Dispose()

	End Function

	''' <summary>
	''' Appends one line, ended with CRLF, to a text file and creates the file if needed. A name
	''' with neither "\\" nor ':' is taken as relative to App_Path(): "Log.TXT" lands beside the
	''' executable, while a drive or UNC path is used as given. Returns False on any I/O error
	''' instead of throwing.
	''' </summary>
	Function GravaLogTXT(ByVal varArquivoTXT As String, ByVal varLinhaTXT As String) As Boolean

		Dim ArquivoTXT As String
		Dim msgErro As String
		Dim ArquivoStream As System.IO.StreamWriter

		'Caso não exista caminho, presume-se que é o caminho da aplicação
		If InStr(varArquivoTXT, "\\") = 0 And InStr(varArquivoTXT, ":") = 0 Then
			ArquivoTXT = App_Path() & "\" & varArquivoTXT
		Else
			ArquivoTXT = varArquivoTXT
		End If

		Try
			' Abre o arquivo de log.
			ArquivoStream = System.IO.File.AppendText(ArquivoTXT)
			' Grava entrada no log.
			ArquivoStream.Write(varLinhaTXT & Chr(13) & Chr(10))
			' Fecha o arquivo.
			ArquivoStream.Flush()
			ArquivoStream.Close()
			Return True

		Catch ex As Exception
			Return False
		End Try

	End Function

	''' <summary>
	''' Keeps, in order, only the characters whose code lies strictly between '/' and ':', that is
	''' the digits 0-9, so "123.456-78" gives "12345678". Empty or Nothing input gives ''. The
	''' result is typed Object but holds a String.
	''' </summary>
	Function Somente_Numero(ByVal Numero As String)

		Dim Caracter As Integer
		Dim Caract As String
		Dim Resp As Object

		Resp = ""
		For Caracter = 1 To Microsoft.VisualBasic.Len(Numero)
			Caract = LCase(Mid(Numero, Caracter, 1))
			If Asc(Caract) > Asc("/") And Asc(Caract) < Asc(":") Then
				Resp = Resp & Caract
			End If
		Next
		Return Resp

	End Function

	''' <summary>
	''' Sends a PDF to the default printer by starting SumatraPDF with -print-to-default and does
	''' not wait for it. A missing viewer shows a message and returns False; launch errors are only
	''' reported in a message box.
	''' </summary>
	Function PDF_Print(ByVal varArquivoPDF As String) As Boolean

		If My.Computer.FileSystem.FileExists(Path_Local("C:\VeltaTia\P.Auxiliares\SumatraPDF\SumatraPDF.exe")) = False Then
			MsgBox("Faltando sistema auxiliar SumatraPDF.", MsgBoxStyle.Information, "Aviso")
			Return False
		End If

		Try
			Call Process.Start(Path_Local("C:\VeltaTia\P.Auxiliares\SumatraPDF\SumatraPDF.exe"), " -print-to-default " & varArquivoPDF)
		Catch ex As Exception
			MsgBox("Problemas ao imprimir PDF." + vbCrLf + ex.Message + vbCrLf + varArquivoPDF, MsgBoxStyle.Information, "Aviso")
		End Try


	End Function

	''' <summary>
	''' Starts Acrobat Reader minimized with its /t switch and the file name, without a printer
	''' name, and does not wait for the process. Errors are shown in a message box rather than
	''' returned.
	''' </summary>
	Function PDF_PrintAdobe(ByVal varArquivoPDF As String) As Boolean

		Try
			Dim startInfo As New ProcessStartInfo()
			startInfo.FileName = Path_Local("C:\Program Files (x86)\Adobe\Acrobat Reader DC\Reader\AcroRd32.exe")

			startInfo.Arguments = " /t " & varArquivoPDF
			startInfo.WindowStyle = ProcessWindowStyle.Minimized
			Dim processo As Process = Process.Start(startInfo)

		Catch ex As Exception
			MsgBox("Problemas ao imprimir PDF." + vbCrLf + ex.Message, MsgBoxStyle.Information, "Aviso")
		End Try


	End Function

	' O caminho que o código escreve ("C:\pasta\arq", App_Path() & "\Relatorios\...") como este sistema o encontra:
	' no Windows o mesmo; no Mono as barras invertidas viram "/" e "C:\pasta" é a pasta "C:/pasta" da pasta atual.
	Function Path_Local(ByVal varPath As String) As String
		' Returns the text as it is on Windows, and on any system when the text has no backslash,
		' so plain names and Unix-style paths pass through unchanged.
		If Path.DirectorySeparatorChar = "\"c OrElse InStr(varPath, "\") = 0 Then Return varPath
		Return Path.GetFullPath(varPath.Replace("\", "/"))
	End Function

	''' <summary>
	''' Creates every missing folder of a path one level at a time and returns True when the full
	''' path exists or was built. pathAtual grows to the next backslash on each pass, and the loop
	''' ends when it equals the whole path with a trailing "\". A MkDir failure is logged to Log.TXT
	''' beside the executable and returns False.
	''' </summary>
	Function MKDirSub(ByVal varPathCriar As String) As Boolean
		Dim pathAtual As String
		Dim pathTeste As String

		If Directory.Exists(Path_Local(varPathCriar)) Then
			Return True
		End If

		If Microsoft.VisualBasic.Right(varPathCriar, 1) <> "\" Then
			varPathCriar = varPathCriar & "\"
		End If

		Do Until pathAtual = varPathCriar

			' InStr starting at Len(pathAtual)+1 finds the next backslash after the part already
			' handled; on the first pass pathAtual is Nothing, whose Len is 0. For "C:\a\b\" the
			' passes see "C:\", "C:\a\" and "C:\a\b\".
			pathAtual = Microsoft.VisualBasic.Mid(varPathCriar, 1, InStr(Len(pathAtual) + 1, varPathCriar, "\"))

			' A path without a drive colon is treated as UNC-style: the leading "\\" is dropped,
			' and pieces are skipped until text follows the server's backslash. So "\" and
			' "\\srv\" are never created, while "\\srv\share\" goes on to the existence test.
			If InStr(pathAtual, ":") = 0 Then   'tem barra dupla

				pathTeste = pathAtual.Replace("\\", "")
				If InStr(pathTeste, "\") <> 0 Then
					pathTeste = Microsoft.VisualBasic.Mid(pathTeste, InStr(pathTeste, "\") + 1, 999)
					If pathTeste = "" Then
						Continue Do
					End If
				Else
					Continue Do
				End If
			End If

			If Directory.Exists(Path_Local(pathAtual)) Then
				Continue Do
			End If

			If pathAtual.Replace("\", "") = "" Then
				Continue Do
			End If

			Try
				' The test looks at the whole accumulated path, so once any segment contains a
				' dot, that folder and every deeper one are left uncreated. For "C:\a\file.txt"
				' only "C:\a" is made.
				If InStr(pathAtual, ".") = 0 Then
					Call MkDir(Path_Local(pathAtual)) 'somente cria pasta
				End If
			Catch ex As Exception
				GravaLogTXT(App_Path() & "\Log.TXT", Date.Now & " ->  Erro ao criar pasta : (" & pathAtual & ") - " & ex.Message)
				Return False
			End Try

		Loop


		Return True

	End Function

	''' <summary>
	''' Prints a PDF through PDFView.exe, optionally on a named printer. It checks the helper and
	''' the file, empties the PDFs spool folder, copies the file there under a unique name and
	''' starts the helper hidden without waiting. It returns False on the early checks; otherwise it
	''' ends without setting a result.
	''' </summary>
	Function PDF_Print2(ByVal varArquivoPDF As String, Optional varImpressora As String = "") As Boolean

		If My.Computer.FileSystem.FileExists(Path_Local("C:\VeltaTia\P.Auxiliares\SumatraPDF\PDFView.exe")) = False Then
			MsgBox("Faltando sistema auxiliar PDFView.exe", MsgBoxStyle.Information, "Aviso")
			Return False
		End If

		' For an .html report, a PDF with the same base name beside it is printed instead when one
		' exists, so "x.html" becomes "x.pdf".
		If RigthPN(varArquivoPDF.ToLower, 4) = "html" Then
			If IO.File.Exists(Path_Local(IO.Path.ChangeExtension(varArquivoPDF, ".pdf"))) Then
				varArquivoPDF = IO.Path.ChangeExtension(varArquivoPDF, ".pdf")
			End If
		End If

		If Not IO.File.Exists(Path_Local(varArquivoPDF)) Then
			MsgBox("PDF não localizado : " + vbCrLf + varArquivoPDF, MsgBoxStyle.Information, "Aviso")
			Return False
		End If

		'DELETA ARQUIVOS ANTIGOS

		Dim varPath As String = "C:\VeltaTia\Sistema\Relatorios\PDFs"

		If MKDirSub(varPath) = False Then
			Return False
		End If

		Dim myDirInfo As New IO.DirectoryInfo(Path_Local(varPath))

		Dim LISTA_ARQUIVOS As IO.FileInfo() = myDirInfo.GetFiles("*.pdf")

		Dim arquivo As IO.FileInfo

		' Every earlier *.pdf in the spool folder is deleted. Deletion errors, such as a locked
		' file, are ignored so the new print still goes ahead.
		For Each arquivo In LISTA_ARQUIVOS

			Try
				Kill(arquivo.FullName)
			Catch ex As Exception

			End Try

		Next

		Dim varArquivoDestino As String
		' The copy is named yyyyMMddHHmmss followed by a 3-digit value from Randomize(100, 999).
		' Two prints in the same second differ unless the random draw repeats.
		varArquivoDestino = Format(Date.Now, "yyyyMMddHHmmss") & Randomize(100, 999)

		FileCopy(varArquivoPDF, varPath & "\Imprimir-" & varArquivoDestino & ".PDF")

		varArquivoDestino = varPath & "\Imprimir-" & varArquivoDestino & ".PDF"

		Application.DoEvents()

		Try

			Dim startInfo As New ProcessStartInfo()
			' The helper receives the copy's path followed by the printer name in quotes, so a
			' printer name with spaces stays one argument, and an empty varImpressora is passed as
			' "".
			startInfo.FileName = Path_Local("C:\VeltaTia\P.Auxiliares\SumatraPDF\PDFView.exe")

			' Provide the printer name to assign in the Arguments
			startInfo.Arguments = " " & varArquivoDestino & " " & """" & varImpressora & """"
			startInfo.WindowStyle = ProcessWindowStyle.Hidden
			Dim processo As Process = Process.Start(startInfo)

			Application.DoEvents()

		Catch ex As Exception
			MsgBox("Problemas ao imprimir PDF." + vbCrLf + ex.Message + vbCrLf + varArquivoPDF, MsgBoxStyle.Information, "Aviso")
		End Try

		Application.DoEvents()


	End Function

	''' <summary>
	''' Opens the PDF in the SumatraPDF viewer without waiting; the file path goes through
	''' Path_Local, as the viewer path does.
	''' </summary>
	Function PDF_Open(ByVal varArquivoPDF As String) As Boolean

		If My.Computer.FileSystem.FileExists(Path_Local("C:\VeltaTia\P.Auxiliares\SumatraPDF\SumatraPDF.exe")) = False Then
			MsgBox("Faltando sistema auxiliar SumatraPDF.", MsgBoxStyle.Information, "Aviso")
			Return False
		End If

		Try
			Call Process.Start(Path_Local("C:\VeltaTia\P.Auxiliares\SumatraPDF\SumatraPDF.exe"), Path_Local(varArquivoPDF))
		Catch ex As Exception
			MsgBox("Problemas ao abrir PDF." + vbCrLf + ex.Message + vbCrLf + varArquivoPDF, MsgBoxStyle.Information, "Aviso")
		End Try

	End Function


	''' <summary>
	''' Normalizes a typed date to dd/MM/yyyy. The digits are read as day, month and year at
	''' positions 1-2, 3-4 and 5-8, so the input needs two-digit day and month. Blank input gives ''
	''' unless Data_Obrigatoria. A date farther than Diferenca_Meses_Para_Aviso months (30 days
	''' each) from today brings up a warning; the default 9999 gives a window of 299970 days, about
	''' 820 years.
	''' </summary>
	Function Converte_Data(ByVal Texto As String, Optional ByVal Diferenca_Meses_Para_Aviso As Integer = 9999, Optional ByVal Data_Obrigatoria As Boolean = False) As String

		Dim Data_Convertida As String
		Dim Resp As String
		Data_Convertida = Texto
		If Trim(Data_Convertida) = "" And Data_Obrigatoria = False Then
			Return ""
		End If
		Texto = Somente_Numero(Texto)
		' Eight digits ddMMyyyy become dd/MM/yyyy. Six digits ddMMyy become dd/MM/yy, which IsDate
		' still accepts, and Format then writes the year with four digits.
		Texto = Mid(Texto, 1, 2) & "/" & Mid(Texto, 3, 2) & "/" & Mid(Texto, 5, 4)
		If Trim(Texto) <> "" Then
			If IsDate(Texto) = True Then
				Converte_Data = Format(CDate(Texto), "dd/MM/yyyy")
			ElseIf IsDate(Format(Texto, "##/##/##")) = True Then
				Converte_Data = Format(Format(Texto, "##/##/##"), "dd/mm/yyyy")
			ElseIf IsDate(Format(Texto, "##/##/####")) = True Then
				Converte_Data = Format(Format(Texto, "##/##/####"), "dd/mm/yyyy")
			End If
		End If

		' Reached only when no branch produced a date, because the function result starts empty.
		' With Data_Obrigatoria False, an invalid text falls through and returns an empty result
		' without a message. When mandatory, the original text is returned.
		If Converte_Data = "" And Not Texto = "" And Data_Obrigatoria = True Then
			Converte_Data = Texto
			MsgBox("Erro ao converter data, texto inválido.", MsgBoxStyle.Information, "Aviso")
			Return Data_Convertida
		End If

		If IsDate(Converte_Data) Then
			If CDate(Converte_Data) > Date.Now.AddDays(30 * Diferenca_Meses_Para_Aviso) Then
				GoTo TemAviso
			ElseIf CDate(Converte_Data) < Date.Now.AddDays(-30 * Diferenca_Meses_Para_Aviso) Then
				GoTo TemAviso
			End If
		End If
		Exit Function

TemAviso:

		' The Yes/No box defaults to No and repeats while No is chosen, so it works as a forced
		' acknowledgement. The date is returned either way.
		Do
			Resp = MsgBox("A data " & Converte_Data & " parece muito distante, verifique-a." & vbCrLf & "Confirma a leitura deste aviso ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Aviso")
		Loop While Resp = vbNo

	End Function


	''' <summary>
	''' Turns a compact yyyyMMdd text into dd/MM/yyyy by position only, with no validation; shorter
	''' input gives empty pieces.
	''' </summary>
	Function FormataDataIND(ByVal varDataIND As String) As String

		FormataDataIND = Mid(varDataIND, 7, 2) & "/" & Mid(varDataIND, 5, 2) & "/" & Mid(varDataIND, 1, 4)

	End Function

	''' <summary>
	''' Inserts colons into HHmm or HHmmss text: "1430" gives "14:30", "143015" gives "14:30:15",
	''' and empty input gives ''.
	''' </summary>
	Function FormataHoraTXT(ByVal varHoraTXT As String) As String

		FormataHoraTXT = ""

		If varHoraTXT <> "" Then
			FormataHoraTXT = Mid(varHoraTXT, 1, 2) & ":" & Mid(varHoraTXT, 3, 2)
			If Len(varHoraTXT) > 4 Then
				FormataHoraTXT = FormataHoraTXT & ":" & Mid(varHoraTXT, 5, 2)
			End If
		End If

	End Function


	''' <summary>
	''' The millisecond is appended without padding, so 5 ms shows as ".5", not ".005".
	''' </summary>
	Function TimeMillisecond() As String

		TimeMillisecond = Format$(TimeOfDay, "HH:mm:ss.") & Date.Now.Millisecond

	End Function


	''' <summary>
	''' Builds a 19-digit key from yyMMdd, HHmmss, the zero-padded millisecond and a 4-digit value
	''' from Randomize(0, 9999). With varIdTerm it appends a dot, the last 5 characters of
	''' varVG_Empresa.CNPJ and the first 8 of cWinInfo.GetWindowsInstalCryptography(). Keys made in
	''' the same millisecond differ only by the random part.
	''' </summary>
	Function GeraBigKey(Optional ByVal varIdTerm As Boolean = False) As String

		GeraBigKey = _
		Format$(Date.Now, "yyMMdd") & _
		Format$(TimeOfDay, "HHmmss") & _
		Format$(Date.Now.Millisecond, "000") & _
		Format$(Randomize(0, 9999), "0000")

		If varIdTerm = True Then
			GeraBigKey = GeraBigKey & "." & RigthPN(varVG_Empresa.CNPJ, 5) & LeftPN(cWinInfo.GetWindowsInstalCryptography(), 8)
		End If

	End Function

	''' <summary>
	''' Same parts as GeraBigKey in readable form, "yyyy-MM-dd HH;mm;ss-mmm-rrrr". The time uses
	''' ';', which, unlike ':', is allowed in Windows file names.
	''' </summary>
	Function GeraBigKeyF() As String

		GeraBigKeyF = _
		Format$(Date.Now, "yyyy-MM-dd") & " " & _
		Format$(TimeOfDay, "HH;mm;ss") & "-" & _
		Format$(Date.Now.Millisecond, "000") & "-" & _
		Format$(Randomize(0, 9999), "0000")

	End Function

	''' <summary>
	''' Draws text onto varPic's current Image in place and returns that same Image object, so the
	''' picture box shows the change once it repaints. varWidth and varHeight are the right and
	''' bottom edges, not sizes; 0 means the image edge. With varLef 10 on a 200-pixel-wide image,
	''' the text box is 190 wide. varPic.Image must not be Nothing, or Graphics.FromImage throws.
	''' </summary>
	Function Imagem_EscreveTexto(ByRef varPic As PictureBox, ByVal varTexto As String, ByVal varCorB As Brush, Optional ByVal varAlinhamento As StringAlignment = StringAlignment.Center, Optional ByVal varTop As Integer = 0, Optional ByVal varLef As Integer = 0, Optional ByVal varHeight As Integer = 0, Optional ByVal varWidth As Integer = 0) As Image

		Dim Str As String = varTexto
		Dim g As Graphics
		Dim imagem As Image = varPic.Image
		Dim bru As Brush = Brushes.Black
		g = Graphics.FromImage(imagem)

		If varWidth = 0 Then
			varWidth = imagem.Width
		End If
		If varHeight = 0 Then
			varHeight = imagem.Height
		End If

		Dim rect As New Rectangle(varLef, varTop, varWidth - varLef, varHeight - varTop)
		Dim formato As New StringFormat()
		formato.Alignment = varAlinhamento
		' With GraphicsUnit.World and the default transform of an image's Graphics, the em size is
		' 12 image pixels whatever the screen DPI.
		Dim fonte As New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.World)

		g.DrawString(Str, fonte, varCorB, rect, formato)

		Return imagem

	End Function

	''' <summary>
	''' Sets Checked on every descendant, depth first. Each assignment raises the TreeView's
	''' BeforeCheck and AfterCheck events, so a caller inside AfterCheck receives one event per
	''' node.
	''' </summary>
	Public Sub CheckAllChildNodes(ByVal treeNode As System.Windows.Forms.TreeNode, ByVal nodeChecked As Boolean)

		Dim node As System.Windows.Forms.TreeNode
		For Each node In treeNode.Nodes
			node.Checked = nodeChecked
			If node.Nodes.Count > 0 Then
				Call CheckAllChildNodes(node, nodeChecked)
			End If
		Next node

	End Sub

	''' <summary>
	''' Walks up the Parent chain and sets each ancestor to nodeChecked until the root, whose Parent
	''' is Nothing. The starting node itself is not changed.
	''' </summary>
	Public Sub CheckAllPaiNodes(ByVal treeNode As System.Windows.Forms.TreeNode, ByVal nodeChecked As Boolean)

		Dim node As System.Windows.Forms.TreeNode
		node = treeNode.Parent
		If node Is Nothing Then
			Exit Sub
		End If
		node.Checked = nodeChecked
		Call CheckAllPaiNodes(node, nodeChecked)

	End Sub

	''' <summary>
	''' varSerie is a series index when it is numeric and a series name otherwise. Only the first
	''' point whose XValue equals varXValue is removed; VB converts the text to a number for the
	''' comparison. When no point matches, a short message box is shown.
	''' </summary>
	Sub ChartRemovePointX(ByRef varChart As System.Windows.Forms.DataVisualization.Charting.Chart, ByVal varSerie As String, ByVal varXValue As String)

		Dim varX As Integer

		If IsNumeric(varSerie) Then
			Dim varNumSerie As Integer = varSerie
			For varX = 0 To varChart.Series(varNumSerie).Points.Count - 1
				If varXValue = varChart.Series(varNumSerie).Points(varX).XValue Then
					varChart.Series(varNumSerie).Points.Remove(varChart.Series(varNumSerie).Points(varX))
					Exit Sub
				End If
			Next
		Else
			For varX = 0 To varChart.Series(varSerie).Points.Count - 1
				If varXValue = varChart.Series(varSerie).Points(varX).XValue Then
					varChart.Series(varSerie).Points.Remove(varChart.Series(varSerie).Points(varX))
					Exit Sub
				End If
			Next
		End If
		MsgBox("GGráf")

	End Sub

	''' <summary>
	''' Replaces the Y values of the first point with the given X by a one-value array, so any extra
	''' Y values of that point are dropped. No match is silent, unlike ChartRemovePointX.
	''' </summary>
	Sub ChartSetPointValor(ByRef varChart As Chart, ByVal varSerie As String, ByVal varXValue As String, ByVal varValor As Double)
		Dim varX As Integer

		If IsNumeric(varSerie) Then
			Dim varNumSerie As Integer = varSerie
			For varX = 0 To varChart.Series(varNumSerie).Points.Count - 1
				If varXValue = varChart.Series(varNumSerie).Points(varX).XValue Then
					varChart.Series(varNumSerie).Points(varX).YValues = New Double() {varValor}
					Exit Sub
				End If
			Next
		Else
			For varX = 0 To varChart.Series(varSerie).Points.Count - 1
				If varXValue = varChart.Series(varSerie).Points(varX).XValue Then
					varChart.Series(varSerie).Points(varX).YValues = New Double() {varValor}
					Exit For
				End If
			Next
		End If

	End Sub

	''' <summary>
	''' Turns Portuguese accented letters into HTML entity names written without the closing ';', so
	''' "ção" becomes "&amp;ccedil&amp;atildeo", and maps 'º' to '.'. Every remaining character with
	''' a code below 32 or above 125 then becomes '?', which includes line breaks, tabs and '~'.
	''' </summary>
	Function ASCII_HTML(ByVal Texto As String) As String

		Dim pos As Long
		Dim Caracter As Integer

		Texto = Replace(Texto, "á", "&aacute")
		Texto = Replace(Texto, "ã", "&atilde")
		Texto = Replace(Texto, "â", "&acirc")
		Texto = Replace(Texto, "é", "&eacute")
		Texto = Replace(Texto, "ê", "&ecirc")
		Texto = Replace(Texto, "í", "&iacute")
		Texto = Replace(Texto, "ó", "&oacute")
		Texto = Replace(Texto, "ô", "&ocirc")
		Texto = Replace(Texto, "õ", "&otilde")
		Texto = Replace(Texto, "ú", "&uacute")
		Texto = Replace(Texto, "ç", "&ccedil")
		Texto = Replace(Texto, "º", ".")
		'CAPS
		Texto = Replace(Texto, "Á", "&Aacute")
		Texto = Replace(Texto, "Ã", "&Atilde")
		Texto = Replace(Texto, "Â", "&Acirc")
		Texto = Replace(Texto, "É", "&Eacute")
		Texto = Replace(Texto, "Ê", "&Ecirc")
		Texto = Replace(Texto, "Í", "&Iacute")
		Texto = Replace(Texto, "Ó", "&Oacute")
		Texto = Replace(Texto, "Ô", "&Ocirc")
		Texto = Replace(Texto, "Õ", "&Otilde")
		Texto = Replace(Texto, "Ú", "&Uacute")
		Texto = Replace(Texto, "Ç", "&Ccedil")

		' Len(Texto) is read once when the loop starts. Each replacement swaps one character for
		' one '?', so the length and the positions stay valid.
		For pos = 1 To Len(Texto)
			Caracter = Asc(Mid(Texto, pos, 1))
			If Caracter < 32 Or Caracter > 125 Then
				Texto = Replace(Texto, Chr(Caracter), "?")
			End If
		Next
		ASCII_HTML = Texto

	End Function

	''' <summary>
	''' Converts HTML to plain text with ordered regex passes. Head, style and script blocks are
	''' dropped with their content. Block elements become bare CR line breaks, table cells become
	''' tabs, and list items become " * " lines. Any other paired tag, then any leftover tag,
	''' becomes spaces, and runs of three or more CRs shrink to two. Entities are decoded
	''' afterwards, each CR becomes CRLF, and varTrim trims the result.
	''' </summary>
	Function RemoveHTMLTags(ByVal HTML As String, Optional ByVal varTrim As Boolean = False) As String

		' Collapsing all whitespace, newlines included, comes first, so the later '.*?' patterns
		' see one line and match across the original line breaks without Singleline mode.
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "\s+", " ", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, ">\s+<", "><", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "<head\b[^>]*>(.*?)</head>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "<style\b[^>]*>(.*?)</style>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "<script\b[^>]*>(.*?)</script>", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "<div\b[^>]*>(.*?)</div>", "$1" + vbCr + vbCr, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "<p\b[^>]*>(.*?)</p>", "$1" + vbCr, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "<br\b[^>]*>", vbCr, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "<table\b[^>]*>(.*?)</table>", "$1" + vbCr, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "<tr\b[^>]*>(.*?)</tr>", "$1" + vbCr + vbCr, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "<td\b[^>]*>(.*?)</td>", "$1" & vbTab, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "<ul\b[^>]*>(.*?)</ul>", "$1" + vbCr, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "<li\b[^>]*>(.*?)</li>", " * $1" + vbCr, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		' The backreference \1 pairs an opening tag with its own closing tag, so "<b>x</b>"
		' becomes " x ". Tags without a matching close are left for the next pass.
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "<([A-Z][A-Z0-9]*)\b[^>]*>(.*?)</\1>", " $2 ", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "<.+?>", " ", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
		HTML = System.Text.RegularExpressions.Regex.Replace(HTML, "\r\r+", vbCr + vbCr, System.Text.RegularExpressions.RegexOptions.IgnoreCase)

		' FromItem and ToItem are parallel lists split on single spaces: entry i of one is
		' replaced by entry i of the other, so any edit must keep both in the same order. The
		' double space in ToItem creates an empty entry, which maps &nbsp; to '', and the doubled
		' quote in the literal is a single '"' for &quot;.
		Dim FromItem As String() = Microsoft.VisualBasic.Split("&Aacute; &aacute; &Acirc; &acirc; &acute; &AElig; &aelig; &Agrave; &agrave; &amp; &Aring; &aring; &Atilde; &atilde; &Auml; &auml; &brvbar; &Ccedil; &ccedil; &cedil; &cent; &copy; &curren; &deg; &divide; &Eacute; &eacute; &Ecirc; &ecirc; &Egrave; &egrave; &ETH; &eth; &Euml; &euml; &frac12; &frac14; &frac34; &gt; &Iacute; &iacute; &Icirc; &icirc; &iexcl; &Igrave; &igrave; &iquest; &Iuml; &iuml; &laquo; &lt; &macr; &micro; &middot; &nbsp; &not; &Ntilde; &ntilde; &Oacute; &oacute; &Ocirc; &ocirc; &Ograve; &ograve; &ordf; &ordm; &Oslash; &oslash; &Otilde; &otilde; &Ouml; &ouml; &para; &plusmn; &pound; &quot; &raquo; &reg; &sect; &shy; &sup1; &sup2; &sup3; &szlig; &THORN; &thorn; &times; &Uacute; &uacute; &Ucirc; &ucirc; &Ugrave; &ugrave; &uml; &Uuml; &uuml; &Yacute; &yacute; &yen; &yuml;", " ")
		Dim ToItem As String() = Microsoft.VisualBasic.Split("Á á Â â ´ Æ æ À à & Å å Ã ã Ä ä ¦ Ç ç ¸ ¢ © ¤ ° ÷ É é Ê ê È è Ð ð Ë ë ½ ¼ ¾ > Í í Î î ¡ Ì ì ¿ Ï ï « < ¯ µ •  ¬ Ñ ñ Ó ó Ô ô Ò ò ª º Ø ø Õ õ Ö ö ¶ ± £ "" » ® § ¬ ¹ ² ³ ß Þ þ × Ú ú Û û Ù ù ¨ Ü ü Ý ý ¥ ÿ", " ")

		For I As Integer = 0 To FromItem.Length - 1
			HTML = HTML.Replace(FromItem(I), ToItem(I))
		Next
		HTML = HTML.Replace(vbCr, vbCrLf)

		If varTrim = True Then
			RemoveHTMLTags = Trim(HTML)
		Else
			RemoveHTMLTags = HTML
		End If

	End Function


#Region "Foto_Mem"

	''' <summary>
	''' Upserts one picture into the imagens table, keyed by Titulo, Codigo and Referencia. The
	''' matching row is loaded or a new one is added, and the key columns are set. Imagem gets the
	''' JPEG Base64 text from ImageToBase64, or Nothing when varFoto is Nothing. MySqlCommandBuilder
	''' derives the INSERT or UPDATE from the SELECT, and updating an existing row needs a primary
	''' key on the table. Database errors are not caught here.
	''' </summary>
	Function Grava_Foto(ByVal varTitulo As String, ByVal varCodigo As String, ByVal varReferencia As String, ByVal varFoto As Image)

		Dim varSql As String
		Dim varDataRow As DataRow
		Dim aleatorio As New Random()

		varSql = "Select * from imagens" & _
			" Where Titulo = @Titulo and Codigo = @Codigo and Referencia = @Referencia "

		Dim varId_Chave As String = Format$(Date.Now, "yyMMdd") & _
		Format$(TimeOfDay, "HHmmss") & _
		Format$(Date.Now.Millisecond) & _
		Format$(aleatorio.Next(0, 999))

		Dim ADODataAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter(varSql, ADOCom)
		ADODataAdapter.SelectCommand.Parameters.AddWithValue("@Titulo", varTitulo)
		ADODataAdapter.SelectCommand.Parameters.AddWithValue("@Codigo", varCodigo)
		ADODataAdapter.SelectCommand.Parameters.AddWithValue("@Referencia", varReferencia)
		Dim dtTabela As New DataTable
		Dim builder As New MySql.Data.MySqlClient.MySqlCommandBuilder(ADODataAdapter)
		ADODataAdapter.Fill(dtTabela)

		If dtTabela.Rows.Count > 0 Then
			varDataRow = dtTabela.Rows(0)
		Else
			varDataRow = dtTabela.NewRow()
			dtTabela.Rows.Add(varDataRow)
		End If

		varDataRow("Titulo") = varTitulo
		varDataRow("Codigo") = varCodigo
		varDataRow("Referencia") = varReferencia

		If Not IsNothing(varFoto) Then
			varDataRow("Imagem") = ImageToBase64(varFoto)

		Else
			varDataRow("Imagem") = Nothing
		End If

		builder.GetUpdateCommand()
		ADODataAdapter.Update(dtTabela)


	End Function

	''' <summary>
	''' Loads the picture that Grava_Foto saved for the same three keys and decodes its Base64 text
	''' with Base64ToImage. A failing query, no row or a null Imagem all give Nothing. Only the
	''' first matching row is read.
	''' </summary>
	Function Mostra_Foto(ByVal varTitulo As String, ByVal varCodigo As String, ByVal varReferencia As String) As Image

		Dim varSql As String
		Dim varDataRow As DataRow

		varSql = "Select * from imagens" & _
			" Where Titulo = @Titulo and Codigo = @Codigo and Referencia = @Referencia "


		Dim ADODataAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter(varSql, ADOCom)
		ADODataAdapter.SelectCommand.Parameters.AddWithValue("@Titulo", varTitulo)
		ADODataAdapter.SelectCommand.Parameters.AddWithValue("@Codigo", varCodigo)
		ADODataAdapter.SelectCommand.Parameters.AddWithValue("@Referencia", varReferencia)
		Dim dtTabela As New DataTable

		Try
			ADODataAdapter.Fill(dtTabela)
		Catch ex As Exception
			Return Nothing
		End Try

		If dtTabela.Rows.Count > 0 Then
			varDataRow = dtTabela.Rows(0)
			If Not IsDBNull(varDataRow("Imagem")) Then
				Return Base64ToImage(varDataRow("Imagem"))
			End If
		Else
			Return Nothing
		End If

	End Function


#End Region

	''' <summary>
	''' Keeps only the digits, left-pads them with zeros to 8 (longer input keeps its last 8) and
	''' groups them as 4.2.2, so "8471301" gives "0847.13.01".
	''' </summary>
	Function PNFormataNCM(ByVal varTXT As String)
		varTXT = RigthPN("00000000" & Somente_Numero(varTXT), 8)
		PNFormataNCM = Mid(varTXT, 1, 4) & "." & Mid(varTXT, 5, 2) & "." & Mid(varTXT, 7, 2)
	End Function

	''' <summary>
	''' Formats a dotted group code. ',', '-' and '/' become '.', the first numeric part is padded
	''' to 3 digits and each later part to 2. "1-2-3" gives "001.02.03" and plain "7" gives "007". A
	''' middle part longer than two characters keeps only its first two, so "1.234.5" gives
	''' "001.23.05". A non-numeric first part returns the normalized text unchanged, and a trailing
	''' '.' is dropped.
	''' </summary>
	Function PNFormataSubGrupo(ByVal varTXT As String)

		Dim varResp As String
		varTXT = UCase(varTXT)
		varTXT = Replace(varTXT, ",", ".")
		varTXT = Replace(varTXT, "-", ".")
		varTXT = Replace(varTXT, "/", ".")

		If InStr(varTXT, ".") <> 0 Then
			' The loop stops when no dot is left or one character remains. Whatever follows the
			' last dot is appended after the loop and padded when numeric.
			Do Until InStr(varTXT, ".") = 0 Or Len(varTXT) <= 1
				If varResp = "" Then
					If IsNumeric(Mid(varTXT, 1, InStr(varTXT, ".") - 1)) Then
						varResp = Format(Mid(varTXT, 1, InStr(varTXT, ".") - 1) * 1, "000") & "."
					Else
						PNFormataSubGrupo = varTXT
						Exit Function
					End If
				Else
					If InStr(varTXT, ".") > 2 Then
						varResp = varResp & Format(Mid(varTXT, 1, 2) * 1, "00") & "."
					Else
						varResp = varResp & Format(Mid(varTXT, 1, InStr(varTXT, ".") - 1) * 1, "00") & "."
					End If
				End If
				varTXT = Mid(varTXT, InStr(varTXT, ".") + 1, Len(varTXT))
			Loop
			If IsNumeric(varTXT) Then
				varResp = varResp & Format(varTXT * 1, "00")
			Else
				varResp = varResp & varTXT
			End If
			If Right(varResp, 1) = "." Then
				varResp = Mid(varResp, 1, Len(varResp) - 1)
			End If

		Else
			If IsNumeric(varTXT) Then
				varResp = Format(varTXT * 1, "000")
			Else
				varResp = varTXT
			End If
		End If

		PNFormataSubGrupo = varResp

	End Function


	''' <summary>
	''' Reversible text scrambling in two steps. First, each character's code is raised by its
	''' 1-based position, or by 34 from position 200 on, and 255 is subtracted past 255. Then each
	''' full group of three characters is reversed; a last group of one or two stays as it is. "ABC"
	''' becomes "BDF" and then "FDB". DesCripto undoes the two steps in the opposite order.
	''' </summary>
	Function Cripto(ByVal Texto As String) As String

		Dim Compri As Long
		Dim Caracter As String

		Compri = 0

		Do Until Compri >= Len(Texto)
			Compri = Compri + 1
			If Compri < 200 Then
				Caracter = Asc(Mid(Texto, Compri, 1)) + Compri
				If Val(Caracter) > 255 Then
					Caracter = Val(Caracter) - 255
				End If
			Else
				Caracter = Asc(Mid(Texto, Compri, 1)) + 34
				If Val(Caracter) > 255 Then
					Caracter = Val(Caracter) - 255
				End If
			End If
			' Asc and Chr map codes above 127 through the current ANSI code page, so Cripto and
			' DesCripto must run under the same code page to round-trip.
			Cripto = Cripto & Chr(Caracter)
		Loop

		Compri = 0

		' After each swap Compri skips two extra positions, so the groups are 1-3, 4-6 and so on.
		' S is the number of characters from Compri to the end.
		Do Until Compri >= Len(Cripto)
			Compri = Compri + 1
			Dim S As Long
			S = Len(Mid(Cripto, Compri, Len(Cripto)))
			If S >= 3 Then
				Cripto = Left(Cripto, Compri - 1) & Mid(Cripto, Compri + 2, 1) & Mid(Cripto, Compri + 1, 1) & Mid(Cripto, Compri, 1) & Mid(Cripto, Compri + 3, Len(Cripto))
				Compri = Compri + 2
			End If
		Loop

	End Function

	''' <summary>
	''' Inverse of Cripto. The three-character groups are reversed back first, since a reversal is
	''' its own inverse. Then each code is lowered by its position, or by 34 from position 200, with
	''' 255 added when it drops below zero. A code 250 at position 10 was stored as 5 and comes back
	''' as 5 - 10 + 255 = 250.
	''' </summary>
	Function DesCripto(ByVal Texto As String) As String

		Dim Compri As Long
		Dim Caracter As String

		Do Until Compri >= Len(Texto)
			Compri = Compri + 1
			Dim S As Long
			S = Len(Mid(Texto, Compri, Len(Texto)))
			If S < 3 Then
				DesCripto = DesCripto & Mid(Texto, Compri, 1)
			Else
				DesCripto = DesCripto & Mid(Texto, Compri + 2, 1) & Mid(Texto, Compri + 1, 1) & Mid(Texto, Compri, 1)
				Compri = Compri + 2
			End If
		Loop

		Compri = 0

		Do Until Compri >= Len(Texto)
			Compri = Compri + 1
			If Compri < 200 Then
				Caracter = Asc(Mid(DesCripto, Compri, 1)) - Compri
				If Val(Caracter) < 0 Then
					Caracter = Val(Caracter) + 255
				End If
			Else
				Caracter = Asc(Mid(DesCripto, Compri, 1)) - 34
				If Val(Caracter) < 0 Then
					Caracter = Val(Caracter) + 255
				End If
			End If
			' Each decoded character is spliced back at its own position, so the string length
			' never changes during this pass.
			DesCripto = Left(DesCripto, Compri - 1) + Chr(Caracter) + Right(DesCripto, Len(DesCripto) - Compri)
		Loop

	End Function

	''' <summary>
	''' Plain-ASCII variant of ASCII_HTML. Line breaks are removed, Portuguese accented letters lose
	''' their accents ("ção" gives "cao") and 'º' becomes '.'. Any other character below code 32 or
	''' above 125 becomes '?'.
	''' </summary>
	Function ASCII_Puro(ByVal Texto As String) As String

		Dim pos As Long
		Dim Caracter As Integer

		Texto = Replace(Texto, vbCr, "")
		Texto = Replace(Texto, vbLf, "")

		Texto = Replace(Texto, "á", "a")
		Texto = Replace(Texto, "ã", "a")
		Texto = Replace(Texto, "â", "a")
		Texto = Replace(Texto, "é", "e")
		Texto = Replace(Texto, "ê", "e")
		Texto = Replace(Texto, "í", "i")
		Texto = Replace(Texto, "ó", "o")
		Texto = Replace(Texto, "ô", "o")
		Texto = Replace(Texto, "õ", "o")
		Texto = Replace(Texto, "ú", "u")
		Texto = Replace(Texto, "ç", "c")
		Texto = Replace(Texto, "º", ".")
		'CAPS
		Texto = Replace(Texto, "Á", "A")
		Texto = Replace(Texto, "Ã", "A")
		Texto = Replace(Texto, "Â", "A")
		Texto = Replace(Texto, "É", "E")
		Texto = Replace(Texto, "Ê", "E")
		Texto = Replace(Texto, "Í", "I")
		Texto = Replace(Texto, "Ó", "O")
		Texto = Replace(Texto, "Ô", "O")
		Texto = Replace(Texto, "Õ", "O")
		Texto = Replace(Texto, "Ú", "U")
		Texto = Replace(Texto, "Ç", "C")

		For pos = 1 To Len(Texto)
			Caracter = Asc(Mid(Texto, pos, 1))
			If Caracter < 32 Or Caracter > 125 Then
				Texto = Replace(Texto, Chr(Caracter), "?")
			End If
		Next
		ASCII_Puro = Texto

	End Function


	''' <summary>
	''' Sum of the character codes: "AB" gives 65 + 66 = 131, and '' gives 0.
	''' </summary>
	Function Soma_ASCII(ByVal varTexto As String) As Long

		Dim i As Integer = 0
		While i < Len(varTexto)
			i = i + 1
			Soma_ASCII = Soma_ASCII + Asc(Mid(varTexto, i, 1))
		End While

	End Function

	''' <summary>
	''' Weighted checksum returned as text: each code is squared and multiplied by the number of
	''' characters after it, so the last character adds nothing. "AB" gives 65*65*1 + 66*66*0 =
	''' 4225. The '* 1' makes the addition numeric, because '+' between two strings would
	''' concatenate them; on the first pass the empty result times 1 is 0.
	''' </summary>
	Function Soma_ASCII_Exp(ByVal varTexto As String) As String

		Dim X As Integer = 0
		Dim Valor As String
		While X < Len(varTexto)
			X = X + 1
			Valor = Asc(Mid(varTexto, X, 1))
			Valor = Valor * Valor
			Valor = Valor * (Len(varTexto) - X)
			Soma_ASCII_Exp = Soma_ASCII_Exp * 1 + Valor
		End While

	End Function

	''' <summary>
	''' Replaces only the first occurrence. IndexOf(String) compares using the current culture; an
	''' absent search text returns text unchanged, and an empty one inserts replace at the start.
	''' </summary>
	Function ReplaceFirst(text As String, search As String, replace As String) As String

		Dim pos As Integer = text.IndexOf(search)
		If pos < 0 Then Return text
		Return text.Substring(0, pos) & replace & text.Substring(pos + search.Length)

	End Function

	''' <summary>
	''' Counts non-overlapping occurrences as the number of Split pieces minus one, so "1,2,3" with
	''' "," gives 2.
	''' </summary>
	Function ContaCaracteres(ByVal Texto As String, ByVal caracter As String) As Long

		Dim Resp = Split(Texto, caracter)
		ContaCaracteres = UBound(Resp)

	End Function

	''' <summary>
	''' Keeps a currency TextBox to digits with a decimal comma. Other characters are removed and
	''' dots become commas. When more than one comma results, only the first is dropped on each
	''' call: "1.234,5" becomes "1,234,5" and then "1234,5". The caret is put back at its saved
	''' index.
	''' </summary>
	Sub TextBoxMoeda(ByRef txt As TextBox)

		Dim PermiteDigito As String
		Dim FiltroStr As String
		Dim T As Integer
		Dim I As Integer

		PermiteDigito = "0123456789,."

		' Armazena a posição do cursor
		T = txt.SelectionStart

		For I = 1 To Len(txt.Text)
			FiltroStr = Mid(txt.Text, I, 1)
			' caso não seja um carácter permitido ele é retirado
			If InStr(PermiteDigito, FiltroStr, Microsoft.VisualBasic.CompareMethod.Binary) = 0 Then
				txt.Text = txt.Text.Replace(FiltroStr, "")
			End If
		Next I

		txt.Text = txt.Text.Replace(".", ",") ' Replace() do VB devolve Nothing para "", e no Mono isso dispara TextChanged de novo

		If ContaCaracteres(txt.Text, ",") > 1 Then
			txt.Text = ReplaceFirst(txt.Text, ",", "")
		End If

		txt.SelectionStart = T

	End Sub

	''' <summary>
	''' Formats with the current culture's currency format and strips "R$" with or without a
	''' following space. Under a Brazilian culture, "1234,5" gives "1.234,50". Non-numeric text
	''' gives ''. The culture decides both IsNumeric and the separators.
	''' </summary>
	Function FormatMoeda(ByVal varValor As String, Optional ByVal varPadrao As String = "") As Object

		If IsNumeric(varValor) = False Then     'Formato Moeda
			Return ""
		End If
		FormatMoeda = FormatCurrency(varValor).Replace("R$ ", "").Replace("R$", "")
		Exit Function

	End Function

	''' <summary>
	''' Converts minutes to a short duration: under an hour gives "45 min", under a day gives
	''' "02:15" for 135, and a day or more gives "1d 01:00" for 1500.
	''' </summary>
	Function Formata_Hora(ByVal varMinutos As Integer)

		Dim ts As New TimeSpan(0, 0, varMinutos, 0)
		Dim txt As String = ""
		If ts.Days > 0 Then
			txt = ts.Days & "d "
			txt = txt & Format$(ts.Hours, "00") & ":" & Format$(ts.Minutes, "00")
		Else
			If ts.Hours > 0 Then
				txt = txt & Format$(ts.Hours, "00") & ":" & Format$(ts.Minutes, "00")
			Else
				txt = txt & ts.Minutes & " min"
			End If
		End If
		Return txt

	End Function

	''' <summary>
	''' Drops the last character, expected to be '%', and divides by 100, so "15%" gives 0.15. Val
	''' reads only '.' as a decimal separator and stops at the first other character, so "12,5%"
	''' gives 0.12. '' gives 0.
	''' </summary>
	Function ToDecimal(ByVal Percentage As String) As Double
		If Percentage = "" Then Return 0
		Percentage = Left$(Percentage, Len(Percentage) - 1)
		Return Val(Percentage) / 100
	End Function

	''' <summary>
	''' Removes CR, LF and BEL (Chr(7)) and returns the rest of the text unchanged.
	''' </summary>
	Function ASCII_Alto(ByVal Texto As String) As String

		Const Aspa = """"
		Dim pos As Long
		Dim Caracter As Integer

		Texto = Replace(Texto, vbCr, "")
		Texto = Replace(Texto, vbLf, "")
		Texto = Replace(Texto, Chr(7), "")

		For pos = 1 To Len(Texto)
			Caracter = Asc(Mid(Texto, pos, 1))
			If Caracter < 32 Or Caracter > 125 Then
			End If
		Next
		ASCII_Alto = Texto

	End Function

	''' <summary>
	''' Replaces all matches in the main body, then in every other story: headers, footers, text
	''' boxes, footnotes and so on. doc.StoryRanges yields only the first range of each story type,
	''' so NextStoryRange is followed to reach, for example, the headers of later sections.
	''' </summary>
	Sub WordFindandReplace(ByVal doc As Microsoft.Office.Interop.Word.Document, ByVal Findtext As String, ByVal Replacetext As String)

		With doc.Range.Find
			.Text = Findtext
			.Replacement.Text = Replacetext
			.Forward = True
			.Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindContinue
			.Format = False
			.MatchCase = False
			.MatchWholeWord = False
			.MatchWildcards = False
			.MatchSoundsLike = False
			.MatchAllWordForms = False
			' wdFindContinue with wdReplaceAll covers the whole story wherever the range starts.
			.Execute(Replace:=Microsoft.Office.Interop.Word.WdReplace.wdReplaceAll)
		End With

		Dim header As Microsoft.Office.Interop.Word.Range
		For Each header In doc.StoryRanges
			If header.StoryType <> Microsoft.Office.Interop.Word.WdStoryType.wdMainTextStory Then

				With header.Find
					.Text = Findtext
					.Replacement.Text = Replacetext
					.Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindContinue
					.Execute(Replace:=Microsoft.Office.Interop.Word.WdReplace.wdReplaceAll)
				End With

				While Not header.NextStoryRange Is Nothing
					header = header.NextStoryRange

					With header.Find
						.Text = Findtext
						.Replacement.Text = Replacetext
						.Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindContinue
						.Execute(Replace:=Microsoft.Office.Interop.Word.WdReplace.wdReplaceAll)
					End With
				End While

			End If
		Next

	End Sub

	''' <summary>
	''' Converts a document to PDF through a hidden Word instance. It opens varDoc read-only (the
	''' third Open argument), saves a PDF copy to varPDF, closes without saving and quits Word. Word
	''' must be installed.
	''' </summary>
	Sub WordSavePDF(ByVal varDoc As String, ByVal varPDF As String)

		Dim myWord As New Microsoft.Office.Interop.Word.Application()
		Dim myDoc As Microsoft.Office.Interop.Word.Document
		myDoc = myWord.Documents.Open(varDoc, , True)
		myWord.Visible = False

		myDoc.SaveAs2(varPDF, Microsoft.Office.Interop.Word.WdSaveFormat.wdFormatPDF)
		myWord.Documents.Close(Microsoft.Office.Interop.Word.WdSaveOptions.wdDoNotSaveChanges)

		myWord.Quit()

	End Sub

	''' <summary>
	''' Swaps each shape titled varTituloPicure for the picture file at the same left, top, width
	''' and height. The new picture is embedded rather than linked, given the same title, and the
	''' old shape is deleted. The Integer variables truncate the position and size to whole points.
	''' Shapes is 1-based, and the loop bound is read once at the start.
	''' </summary>
	Sub ExcelFindandReplacePicture(ByVal doc As Microsoft.Office.Interop.Excel.Worksheet, ByVal varTituloPicure As String, ByVal varPathPicture As String)

		For i = 1 To doc.Shapes.Count

			If doc.Shapes(i).Title = varTituloPicure Then

				Dim varTop As Integer
				Dim varLeft As Integer
				Dim varWidth As Integer
				Dim varHeight As Integer

				varTop = doc.Shapes(i).Top
				varLeft = doc.Shapes(i).Left
				varWidth = doc.Shapes(i).Width
				varHeight = doc.Shapes(i).Height

				doc.Shapes.AddPicture(varPathPicture, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue, varLeft, varTop, varWidth, varHeight)
				doc.Shapes(doc.Shapes.Count).Title = varTituloPicure
				doc.Shapes.Item(i).Delete()

			End If

		Next

	End Sub

	''' <summary>
	''' Makes varNomeImp the Windows default printer through the WScript.Network COM object, then
	''' checks the name with PrinterSettings.IsValid. An invalid name puts the previous default back
	''' and returns False. The previous default comes from a new PrintDocument, which starts on the
	''' current default printer. Any exception returns False.
	''' </summary>
	Function DefineImpressoraPadrao(ByVal varNomeImp As String) As Boolean

		Dim varImpAtual As String
		Dim varNOBJ As Object
		Dim varImp As New Drawing.Printing.PrintDocument
		DefineImpressoraPadrao = False

		Try
			'Nome da impressora original
			varImpAtual = varImp.PrinterSettings.PrinterName
			varNOBJ = CreateObject("WScript.Network")

			'Nome da impressora da nota
			varNOBJ.SetDefaultPrinter(varNomeImp)

			varImp.PrinterSettings.PrinterName = varNomeImp
			If varImp.PrinterSettings.IsValid = True Then
				DefineImpressoraPadrao = True
				Exit Function
			Else
				varNOBJ.SetDefaultPrinter(varImpAtual)
				DefineImpressoraPadrao = False
				Exit Function
			End If

		Catch ex As Exception
			DefineImpressoraPadrao = False
		Finally
			varNOBJ = Nothing
			varImp = Nothing
		End Try

	End Function

	''' <summary>
	''' Address parts that Pesquisa_CEP fills from the service's logradouro, bairro, localidade and
	''' uf fields.
	''' </summary>
	Structure CEP_structure
		Dim Endereco As String
		Dim Bairro As String
		Dim Municipio As String
		Dim UF As String

	End Structure

	''' <summary>
	''' Shared result of the last Pesquisa_CEP call, read by callers after the call. It is reset to
	''' Nothing on a failed lookup but left as it was when the input has no digits.
	''' </summary>
	Public CEP_resultado As CEP_structure

	''' <summary>
	''' Looks up a Brazilian postal code on a public web service that returns XML. The XML is read
	''' into a DataSet with DTD processing prohibited, and the first row of the first table supplies
	''' the four fields. The text is put into the URL as passed, not just its digits. Any failure,
	''' including a reply without those columns, clears CEP_resultado.
	''' </summary>
	Sub Pesquisa_CEP(ByVal varCEP As String)

		If Somente_Numero(varCEP) = "" Then
			Exit Sub
		End If
		Try
			Dim dsBuscaCEP As New Data.DataSet
			Dim fonteDeDados As String = "https://viacep.com.br/ws/@cep/xml"
			Dim fonteDeDadosAcabada = fonteDeDados.Replace("@cep", varCEP)
			Dim configuracaoXML As New System.Xml.XmlReaderSettings
			configuracaoXML.DtdProcessing = System.Xml.DtdProcessing.Prohibit
			Using leitorXML As System.Xml.XmlReader = System.Xml.XmlReader.Create(fonteDeDadosAcabada, configuracaoXML)
				dsBuscaCEP.ReadXml(leitorXML)
			End Using
			CEP_resultado.Endereco = dsBuscaCEP.Tables(0).Rows(0).Item("logradouro").ToString
			CEP_resultado.Bairro = dsBuscaCEP.Tables(0).Rows(0).Item("bairro").ToString
			CEP_resultado.Municipio = dsBuscaCEP.Tables(0).Rows(0).Item("localidade").ToString
			CEP_resultado.UF = dsBuscaCEP.Tables(0).Rows(0).Item("uf").ToString

			If Mid(Somente_Numero(varCEP), 1, 5) = "96439" Then 'Aceguá
				CEP_resultado.Municipio = "Aceguá"
			End If

		Catch ex As Exception
			CEP_resultado = Nothing

		End Try

	End Sub

	''' <summary>
	''' Validates the two CPF check digits. For digit i (0 or 1), the first 9+i digits are weighted
	''' from 10+i down to 2 and summed. The expected digit is 11 minus the sum mod 11, with 10 and
	''' 11 becoming 0. A first sum of 162 gives 162 mod 11 = 8, so the tenth digit must be 3. Input
	''' that does not have exactly 11 digits after Somente_Numero is rejected.
	''' </summary>
	Function Confere_CPF(ByVal CPF As String) As Boolean

		Dim indice As Int32
		Dim digito As Int32
		Dim i As Int32

		If Len(Somente_Numero(CPF)) <> 11 Then
			Return False
		End If
		'Retira a mascara caso tenha.
		CPF = Somente_Numero(CPF)
		'A validação será realizada em cada um dos digitos separadamente
		For i = 0 To 1
			indice = 0
			Dim tmp As Integer
			For tmp = 0 To 8 + i
				indice = indice + (Val(CPF.Substring(tmp, 1)) * (10 + i - tmp))
			Next
			'Calcula o digito de 1 até 9 e adiciona os resultados na variável índice
			digito = (11 - (indice - Int(indice / 11) * 11))
			If digito = 10 Or digito = 11 Then digito = 0
			'Se for um CPF Válido os 2 digitos calculados devem ser iguais ao digito informado
			If digito <> Val(CPF.Substring(9 + i, 1)) Then
				Return False
			End If
		Next
		'Se chegar a este ponto, o CPF é válido e pode ser utilizado pela sua aplicação.
		Return True

	End Function

	''' <summary>
	''' Uses the same mod-11 scheme for the 14-digit CNPJ. The first check digit weights the 12 base
	''' digits 5,4,3,2,9,8,7,6,5,4,3,2, and the second weights the 13 digits
	''' 6,5,4,3,2,9,8,7,6,5,4,3,2. A remainder of 0 or 1 gives digit 0; otherwise the digit is 11
	''' minus the remainder, so remainder 7 gives 4.
	''' </summary>
	Function Confere_CNPJ(ByVal cnpj As String) As Boolean

		Dim n() As Integer
		Dim aux As Integer
		Dim i As Integer
		Dim dig1 As Integer
		Dim dig2 As Integer

		cnpj = Somente_Numero(cnpj)
		If cnpj.Length <> 14 Then
			Return False
		End If

		ReDim n(13)
		For i = 0 To n.Length - 1
			n(i) = CInt(cnpj.Substring(i, 1))
		Next
		aux = n(0) * 5 + n(1) * 4 + n(2) * 3 + n(3) * 2 + n(4) * 9 + n(5) * 8 + n(6) * 7 + n(7) * 6 + n(8) * 5 + n(9) * 4 + n(10) * 3 + n(11) * 2
		' aux - 11 * Int(aux / 11) is aux mod 11.
		aux = aux - 11 * Int(aux / 11)
		If aux = 0 Or aux = 1 Then
			dig1 = 0
		Else
			dig1 = 11 - aux
		End If
		If dig1 <> n(12) Then
			Return False
		End If
		aux = n(0) * 6 + n(1) * 5 + n(2) * 4 + n(3) * 3 + n(4) * 2 + n(5) * 9 + n(6) * 8 + n(7) * 7 + n(8) * 6 + n(9) * 5 + n(10) * 4 + n(11) * 3 + n(12) * 2
		aux = aux - 11 * Int(aux / 11)
		If aux = 0 Or aux = 1 Then
			dig2 = 0
		Else
			dig2 = 11 - aux
		End If
		If dig2 <> n(13) Then
			Return False
		End If
		Return True

	End Function

	''' <summary>
	''' Formats by digit count after non-digits are stripped: 8 digits as dddd-dddd, 9 as
	''' d.dddd-dddd, 10 as (dd) dddd-dddd and 11 as (dd) d.dddd-dddd. More than 11 digits keeps the
	''' last 11. Fewer than 8 returns the input untouched, mask characters included.
	''' </summary>
	Function Formata_Telefone(ByVal varNumero As String)

		Dim varTel As String

		varTel = Somente_Numero(varNumero)

		If varTel.Length < 8 Then
			Return varNumero
		End If

		If varTel.Length > 11 Then
			varTel = RigthPN(varTel, 11)
		End If

		If varTel.Length = 8 Then
			varTel = Mid(varTel, 1, 4) & "-" & Mid(varTel, 5, 4)
			Return varTel
		End If
		If varTel.Length = 9 Then
			varTel = Mid(varTel, 1, 1) & "." & Mid(varTel, 2, 4) & "-" & Mid(varTel, 6, 4)
			Return varTel
		End If
		If varTel.Length = 10 Then
			varTel = "(" & Mid(varTel, 1, 2) & ") " & Mid(varTel, 3, 4) & "-" & Mid(varTel, 7, 4)
			Return varTel
		End If
		If varTel.Length = 11 Then
			varTel = "(" & Mid(varTel, 1, 2) & ") " & Mid(varTel, 3, 1) & "." & Mid(varTel, 4, 4) & "-" & Mid(varTel, 8, 4)
			Return varTel
		End If


	End Function

	''' <summary>
	''' Masks a document number and reports its validity through varCheck. Exactly 11 digits is a
	''' CPF, masked as ddd.ddd.ddd-dd and checked with Confere_CPF. Any other non-empty count is
	''' treated as a CNPJ, masked as dd.ddd.ddd/dddd-dd and checked with Confere_CNPJ, which fails
	''' for lengths other than 14. No digits returns '' and leaves varCheck unchanged.
	''' </summary>
	Function FormataCPFCNPJ(ByVal varCPFCNPJ As String, ByRef varCheck As Boolean) As String

		Dim varSEP As String = "."

		FormataCPFCNPJ = ""
		varCPFCNPJ = Somente_Numero(varCPFCNPJ)

		If varCPFCNPJ = "" Then
			Exit Function
		End If

		If Len(varCPFCNPJ) = 11 Then
			varCheck = Confere_CPF(varCPFCNPJ)
			varCPFCNPJ = Mid(varCPFCNPJ, 1, 3) & varSEP & Mid(varCPFCNPJ, 4, 3) & varSEP & Mid(varCPFCNPJ, 7, 3) & "-" & Mid(varCPFCNPJ, 10, 2)
		Else
			varCheck = Confere_CNPJ(varCPFCNPJ)
			varCPFCNPJ = Mid(varCPFCNPJ, 1, 2) & varSEP & Mid(varCPFCNPJ, 3, 3) & varSEP & Mid(varCPFCNPJ, 6, 3) & "/" & Mid(varCPFCNPJ, 9, 4) & "-" & Mid(varCPFCNPJ, 13, 2)
		End If

		FormataCPFCNPJ = varCPFCNPJ

	End Function

	Function IsWebConnected() As Boolean

		If Ping(varServidorPNWeb, 1750) Then
			Return True
		End If

		Dim a As Integer = 0
		Dim varDNS As String
		Dim varRet As String

		Do

			a = a + 1

			If Mid(varRet, 1, 1) <> "0" Then
				Return True
			End If

			If a >= 10 Then
				Return False
			End If

			If a = 1 Then
				varDNS = "189.73.192.217"  'GVT DNS
			End If
			If a = 2 Then
				varDNS = "200.154.56.80"  'Terra DNS
			End If
			If a = 3 Then
				varDNS = "200.147.36.25"  'GVT 
			End If
			If a = 4 Then
				varDNS = "200.147.36.25"  'GVT 
			End If
			If a = 5 Then
				varDNS = "23.9.143.170" 'GLOBO DNS
			End If

			varRet = Ping(varDNS, 500)

		Loop

	End Function

	''' <summary>
	''' Reports online when an ICMP echo succeeds to a well-known host name or, failing that, to a
	''' literal IP address, so a DNS failure alone does not count as offline. Ping2 returns 0 or
	''' more on success and a negative code otherwise.
	''' </summary>
	Function Verifica_Internet() As Boolean

		Dim varRet As Long

		varRet = Ping2("www.google.com", 1000)
		If varRet >= 0 Then
			Return True
		Else
			varRet = Ping2("8.8.8.8", 1000)  'servidor do DSN google
			If varRet >= 0 Then
				Return True
			Else
				Return False
			End If
		End If

	End Function

	''' <summary>
	''' Tests the connection by opening a TCP connection to port 80 of a web host. The TcpClient
	''' constructor resolves and connects synchronously, so it can block for the system connect
	''' timeout. Any exception gives False.
	''' </summary>
	Function Verifica_InternetTCP()

		Try
			Dim client As New System.Net.Sockets.TcpClient("www.google.com", 80)
			client.Close()
			Return True
		Catch ex As Exception
			Return False
		End Try

	End Function

	''' <summary>
	''' Busy-waits until more than varTempoSegundos seconds have passed by the DateDiff count. No
	''' messages are pumped, so the UI thread is frozen for the whole wait.
	''' </summary>
	Sub Tempo(ByVal varTempoSegundos As Long)

		Dim Agora_Inicial As Date
		Dim Agora As Date

		Agora_Inicial = TimeOfDay
		Agora = TimeOfDay

		Do
			If DateDiff(DateInterval.Second, Agora_Inicial, TimeOfDay) > varTempoSegundos Then
				Exit Sub
			End If
		Loop

	End Sub

	''' <summary>
	''' Waits until more than varTempoMiliSegundos milliseconds have passed, with Date.Now ticks
	''' divided by 10000 turning 100-ns ticks into milliseconds. The values sit in Strings, and '*
	''' 1' turns them back into numbers. With varDoEvents the loop pumps messages, which keeps the
	''' window responsive but lets other event handlers run during the wait. It never sleeps, so it
	''' keeps one core busy.
	''' </summary>
	Sub TempoMilisec(ByVal varTempoMiliSegundos As Long, Optional ByVal varDoEvents As Boolean = False)

		Dim Agora_Inicial As String
		Dim Agora As String

		Agora_Inicial = Date.Now.Ticks \ 10000
		Agora = Agora_Inicial

		Do
			Agora = Date.Now.Ticks \ 10000
			If (Agora * 1) - (Agora_Inicial * 1) > varTempoMiliSegundos Then
				Exit Sub
			End If
			If varDoEvents = True Then
				Application.DoEvents()
			End If
		Loop

	End Sub

	Function Ping(ByVal szAddress As String, Optional ByVal varTimeOut As Integer = 500) As Long 'MS

		Try
		Catch ex As Exception
			Return 0
		End Try

	End Function

	''' <summary>
	''' Sends one ICMP echo with the given timeout in ms. It returns the round-trip time in ms on
	''' success, -1 for any other reply status, and -2 when Send throws, for example for an
	''' unresolvable host. The result is typed Object.
	''' </summary>
	Function Ping2(ByVal szAddress As String, Optional ByVal varTimeOut As Integer = 500)

		Dim objPingSender As New System.Net.NetworkInformation.Ping
		Dim objPingReply As System.Net.NetworkInformation.PingReply

		Try
			objPingReply = objPingSender.Send(szAddress, varTimeOut)
		Catch ex As Exception
			Return -2
		End Try

		If objPingReply.Status = Net.NetworkInformation.IPStatus.Success Then
			Return objPingReply.RoundtripTime
		Else
			Return -1
		End If

	End Function


	''' <summary>
	''' TCP-connects to the first address DNS returns for hostname: True when the connection
	''' succeeds, False on a socket error. "localhost" returns True without any test. Name
	''' resolution sits outside the Try, so an unknown host throws to the caller. Connect blocks for
	''' the system timeout when nothing answers.
	''' </summary>
	Function CheckPortOpen(ByVal hostname As String, ByVal portnum As Integer) As Boolean

		If hostname = "localhost" Then
			Return True
		End If

		Dim hostadd As Net.IPAddress
		hostadd = System.Net.Dns.GetHostAddresses(hostname)(0)

		Try
			Dim clientsock As New System.Net.Sockets.Socket( _
			 Net.Sockets.AddressFamily.InterNetwork, _
			 Net.Sockets.SocketType.Stream, _
			 Net.Sockets.ProtocolType.Tcp)
			Console.WriteLine("Testing " & hostname & ":" & portnum)
			clientsock.Connect(hostadd, portnum)
			If clientsock.Connected Then
				clientsock.Close()
				clientsock = Nothing
				Return True
			End If
		Catch ex As System.Net.Sockets.SocketException
			If ex.ErrorCode = 10061 Then 'Not open, Connection actively refused (e.g. Nothing listening, firewall blocking)
				Return False
			Else 'Other Socket exceptions: most indicate that it's not open.
				Return False 'Problem
			End If
		End Try

	End Function

	''' <summary>
	''' Reads an entire file into a byte array; a missing or locked file throws to the caller.
	''' </summary>
	Function Fotografia_Byte(ByVal caminho As String) As Byte()

		Dim imageLoc As String = caminho
		Dim fs As New IO.FileStream(imageLoc, IO.FileMode.Open, IO.FileAccess.Read)
		Dim br As New IO.BinaryReader(fs)
		Dim imageBt As Byte() = br.ReadBytes(fs.Length)
		br.Close()
		fs.Close()
		Return imageBt

	End Function

	Sub Troca_Cor(ByVal varCor As Boolean)

	End Sub

	''' <summary>
	''' Copies the bytes into a new MemoryStream and returns the stream, typed Object, with its
	''' position left at the end of the data. Nothing input gives Nothing.
	''' </summary>
	Function Byte_Foto(ByVal varBytes() As Byte)

		If IsNothing(varBytes) Then
			Return Nothing
		End If

		Dim ms As New IO.MemoryStream()
		Dim b As Byte

		For Each b In varBytes
			ms.WriteByte(b)
		Next
		Return ms

	End Function

	''' <summary>
	''' Writes the current user's Internet Explorer page setup values, which the IE engine uses when
	''' printing. It sets duplex and orientation, empties the header and footer, and turns on
	''' background printing. The margins are small with varMargin and zero without it.
	''' </summary>
	Sub RegistryIE(Optional ByVal varMargin As Boolean = False)

		Dim KEY As String = "HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\PageSetup"

		Dim VARDupleX As String = My.Computer.Registry.GetValue(KEY, "duplex", "no value")
		Dim VARorientation As String = My.Computer.Registry.GetValue(KEY, "orientation", "no value")
		Dim VARheader As String = My.Computer.Registry.GetValue(KEY, "header", "no value")
		Dim VARfooter As String = My.Computer.Registry.GetValue(KEY, "footer", "no value")
		Dim Varmargin_bottom As String = My.Computer.Registry.GetValue(KEY, "margin_bottom", "no value")
		Dim Varmargin_left As String = My.Computer.Registry.GetValue(KEY, "margin_left", "no value")
		Dim Varmargin_right As String = My.Computer.Registry.GetValue(KEY, "margin_right", "no value")
		Dim Varmargin_top As String = My.Computer.Registry.GetValue(KEY, "margin_top", "no value")

		'Tirar marg sup inf  da esquerda e direita
		My.Computer.Registry.SetValue(KEY, "duplex", "1")
		My.Computer.Registry.SetValue(KEY, "orientation", "2")
		My.Computer.Registry.SetValue(KEY, "header", "")
		My.Computer.Registry.SetValue(KEY, "footer", "")
		If varMargin Then


			My.Computer.Registry.SetValue(KEY, "margin_bottom", "0.2")
			My.Computer.Registry.SetValue(KEY, "margin_left", "0.1")
			My.Computer.Registry.SetValue(KEY, "margin_right", "0.1")
			My.Computer.Registry.SetValue(KEY, "margin_top", "0.1")

		Else
			My.Computer.Registry.SetValue(KEY, "margin_bottom", "0.00000")
			My.Computer.Registry.SetValue(KEY, "margin_left", "0.00000")
			My.Computer.Registry.SetValue(KEY, "margin_right", "0.00000")
			My.Computer.Registry.SetValue(KEY, "margin_top", "0.00000")
		End If

		My.Computer.Registry.SetValue(KEY, "Print_Background", "yes")



	End Sub

	''' <summary>
	''' Returns the index of the column whose Name, not header text, equals varNomeCol. When none
	''' exists, varAcrescentaFim appends a column with that name and header varTituloCol and returns
	''' its index; otherwise the result is -1. The result is typed Object.
	''' </summary>
	Function Find_Col(ByRef varGrid As DataGridView, ByVal varNomeCol As String, ByVal varTituloCol As String, Optional ByVal varAcrescentaFim As Boolean = False)

		For x = 0 To varGrid.Columns.Count - 1
			If varGrid.Columns(x).Name = varNomeCol Then
				Find_Col = x
				Exit Function
			End If
		Next

		If varAcrescentaFim Then
			varGrid.Columns.Add(varNomeCol, varTituloCol)
			Find_Col = varGrid.Columns.Count - 1
			Exit Function
		End If

		Find_Col = -1
		Exit Function

	End Function

	''' <summary>
	''' Returns the index of the first row whose cell in varColuna has text exactly equal to
	''' varValor. Empty cells, including the new-row placeholder, are skipped by the Nothing test.
	''' With varAcrescentaFim a row is added, made current (errors ignored) and given varValor;
	''' otherwise the result is -1.
	''' </summary>
	Function Find_Row(ByRef varGrid As DataGridView, ByVal varColuna As String, ByVal varValor As String, Optional ByVal varAcrescentaFim As Boolean = False)

		Dim ROW As DataGridViewRow
		For Each ROW In varGrid.Rows
			If ROW.Cells(varColuna).Value IsNot Nothing AndAlso ROW.Cells(varColuna).Value.ToString.Equals(varValor) Then
				Find_Row = ROW.Index
				Exit Function
			End If
		Next
		If varAcrescentaFim Then
			varGrid.Rows.Add()
			Try
				varGrid.CurrentCell = varGrid.Rows(varGrid.Rows.Count - 1).Cells(varColuna)
			Catch ex As Exception
				'UTILIZaDO PQ VAI SER SELECIONADO A LINHA NOVAMENTE,
			End Try
			varGrid.Rows(varGrid.Rows.Count - 1).Cells(varColuna).Value = varValor
			Find_Row = varGrid.Rows.Count - 1
			Exit Function
		End If

		Find_Row = -1
		Exit Function

	End Function

	''' <summary>
	''' Sends one fixed HTML test message over SMTP on port 25 with SSL and stored credentials. It
	''' asks for a read receipt through the Disposition-Notification-To header and for a delivery
	''' notice on success. Errors go to the caller.
	''' </summary>
	Sub EmailTeste()

		Dim mailer As New System.Net.Mail.SmtpClient("smtp.live.com")

		Dim message As New System.Net.Mail.MailMessage
		message.From = New System.Net.Mail.MailAddress("remetente@mail.example")
		message.To.Add("to@gmail.com")
		message.Subject = "Test Mail - 1"
		message.IsBodyHtml = True
		Dim mailBody As String = "Write some HTML code here"
		message.Body = mailBody
		message.Headers.Add("Disposition-Notification-To", "confirmacao@mail.example")
		message.DeliveryNotificationOptions = Net.Mail.DeliveryNotificationOptions.OnSuccess
		mailer.Port = 25
		mailer.UseDefaultCredentials = False

		mailer.Credentials = New System.Net.NetworkCredential("remetente@mail.example", "<SMTP_PASSWORD>")
		mailer.EnableSsl = True 'Enable this when mail server requests user and pass
		mailer.Send(message)

	End Sub

	''' <summary>
	''' Sends an HTML message through an SMTP host on port 587 with SSL and a 2-minute timeout.
	''' varDestinatario is a ';'-separated list: the first entry goes in To and the rest in Bcc, so
	''' in "first;second;third" the second and third addresses are hidden. varAnexos is also
	''' ';'-separated, with empty entries skipped. Any failure, including a bad address or a missing
	''' attachment, returns False.
	''' </summary>
	Function Email_EnviarOutlook(ByVal varDestinatario As String, ByVal varAssunto As String, ByVal varTexto As String, Optional ByVal varAnexos As String = "") As Boolean

		Try

			Dim smtpClient As New System.Net.Mail.SmtpClient
			Dim mailMessage As New System.Net.Mail.MailMessage

			smtpClient.Credentials = New Net.NetworkCredential("remetente@mail.example", "<SMTP_PASSWORD>")
			smtpClient.Port = 587
			smtpClient.Host = "smtp.live.com"
			smtpClient.EnableSsl = True
			smtpClient.Timeout = 120000

			Dim varEmailEnviar As String

			If InStr(varDestinatario, ";") <> 0 Then
				varEmailEnviar = LeftPN(varDestinatario, InStr(varDestinatario, ";") - 1)
				' Mid with length 999 keeps at most 999 characters after each ';'; the attachment
				' list below uses 5000.
				varDestinatario = Mid(varDestinatario, InStr(varDestinatario, ";") + 1, 999)
			Else
				varEmailEnviar = varDestinatario
			End If

			mailMessage = New System.Net.Mail.MailMessage
			mailMessage.From = New Net.Mail.MailAddress("remetente@mail.example")
			mailMessage.To.Add(varEmailEnviar)

			Do While varDestinatario <> ""
				If InStr(varDestinatario, ";") <> 0 Then
					varEmailEnviar = LeftPN(varDestinatario, InStr(varDestinatario, ";") - 1)
					varDestinatario = Mid(varDestinatario, InStr(varDestinatario, ";") + 1, 999)
				Else
					varEmailEnviar = varDestinatario
					varDestinatario = ""
				End If
				mailMessage.Bcc.Add(varEmailEnviar)
			Loop

			Dim varAnexo As String

			Do While InStr(varAnexos, ";") <> 0
				varAnexo = LeftPN(varAnexos, InStr(varAnexos, ";") - 1)
				varAnexos = Mid(varAnexos, InStr(varAnexos, ";") + 1, 5000)
				If varAnexo <> "" Then
					mailMessage.Attachments.Add(New System.Net.Mail.Attachment(varAnexo))
				End If
			Loop
			varAnexo = varAnexos
			If varAnexo <> "" Then
				mailMessage.Attachments.Add(New System.Net.Mail.Attachment(varAnexo))
			End If

			mailMessage.Subject = varAssunto
			mailMessage.IsBodyHtml = True
			mailMessage.Body = varTexto
			smtpClient.Send(mailMessage)

			Return True

		Catch ex As Exception
			Return False
		End Try

	End Function

	''' <summary>
	''' Splits recipients and attachments the same way as Email_EnviarOutlook and sends through
	''' Gmail's SMTP with a read-receipt header and a delivery notice on success. A failure is also
	''' written through Grava_Log_M before returning False.
	''' </summary>
	Function Email_EnviarGmail(ByVal varDestinatario As String, ByVal varAssunto As String, ByVal varTexto As String, Optional ByVal varAnexos As String = "") As Boolean

		Try

			Dim smtpClient As New System.Net.Mail.SmtpClient
			Dim mailMessage As New System.Net.Mail.MailMessage

			smtpClient.Credentials = New Net.NetworkCredential("envios@mail.example", "<GMAIL_SMTP_PASSWORD>")
			smtpClient.Port = 587
			smtpClient.Host = "smtp.gmail.com"
			smtpClient.EnableSsl = True
			smtpClient.Timeout = 120000

			Dim varEmailEnviar As String

			If InStr(varDestinatario, ";") <> 0 Then
				varEmailEnviar = LeftPN(varDestinatario, InStr(varDestinatario, ";") - 1)
				varDestinatario = Mid(varDestinatario, InStr(varDestinatario, ";") + 1, 999)
			Else
				varEmailEnviar = varDestinatario
			End If

			mailMessage = New System.Net.Mail.MailMessage
			mailMessage.From = New Net.Mail.MailAddress("envios@mail.example")
			mailMessage.To.Add(varEmailEnviar)
			mailMessage.Headers.Add("Disposition-Notification-To", "confirmacao@mail.example")
			mailMessage.DeliveryNotificationOptions = Net.Mail.DeliveryNotificationOptions.OnSuccess

			Do While varDestinatario <> ""
				If InStr(varDestinatario, ";") <> 0 Then
					varEmailEnviar = LeftPN(varDestinatario, InStr(varDestinatario, ";") - 1)
					varDestinatario = Mid(varDestinatario, InStr(varDestinatario, ";") + 1, 999)
				Else
					varEmailEnviar = varDestinatario
					varDestinatario = ""
				End If
				mailMessage.Bcc.Add(varEmailEnviar)
			Loop

			Dim varAnexo As String

			Do While InStr(varAnexos, ";") <> 0
				varAnexo = LeftPN(varAnexos, InStr(varAnexos, ";") - 1)
				varAnexos = Mid(varAnexos, InStr(varAnexos, ";") + 1, 5000)
				If varAnexo <> "" Then
					mailMessage.Attachments.Add(New System.Net.Mail.Attachment(varAnexo))
				End If
			Loop
			varAnexo = varAnexos
			If varAnexo <> "" Then
				mailMessage.Attachments.Add(New System.Net.Mail.Attachment(varAnexo))
			End If

			mailMessage.Subject = varAssunto
			mailMessage.IsBodyHtml = True
			mailMessage.Body = varTexto
			smtpClient.Send(mailMessage)

			Return True

		Catch ex As Exception
			Grava_Log_M("Email", "Gmail", "", "Erro ao enviar e-mail : " & ex.Message)
			Return False
		End Try

	End Function

	''' <summary>
	''' Runs 7-Zip's "a" command hidden to add varArquivoOrigem to the archive varArquivoDestino;
	''' both paths are quoted after stray quotes are removed. It then polls until the process ends,
	''' without sleeping. With varDoEvents it pumps messages. For one caller screen, named by
	''' varTela, it shows the growing archive size on the menu form's cmdEnviarBD button and resets
	''' it to "-" at the end.
	''' </summary>
	Sub Zip7_Comp(ByVal varArquivoOrigem As String, ByVal varArquivoDestino As String, _
	Optional ByVal varDoEvents As Boolean = False, Optional ByVal varTela As String = "")

		Dim startInfo As ProcessStartInfo = New ProcessStartInfo
		startInfo.FileName = Path_Local("C:\VeltaTia\P.Auxiliares\7Zip\7z.exe")
		startInfo.Arguments = "a " & """" & Replace(Path_Local(varArquivoDestino), """", "") & """" & "  " & """" & Replace(Path_Local(varArquivoOrigem), """", "") & """"

		' When varSistemaVersao is "cusco", the command line is logged through Grava_Log_Net
		' before the process starts.
		If varSistemaVersao = "cusco" Then
			Grava_Log_Net("", "Zip7_Comp", varDoEvents, startInfo.Arguments.ToString)
		End If

		startInfo.WindowStyle = ProcessWindowStyle.Hidden
		Dim h As Boolean

		Dim myProcess As Process = Process.Start(startInfo)

		' Process.ExitTime throws while the process runs, so the Catch branch covers the running
		' case. Once the process exits, ExitTime lies in the past and the loop ends. A process
		' whose window has stopped responding also ends the wait.
		Do
			Try
				If myProcess.ExitTime < Now Then
					Exit Do
				End If
			Catch
				Try
					If myProcess.MainWindowHandle <> IntPtr.Zero AndAlso Not myProcess.Responding Then
						Exit Do
					End If
				Catch
				End Try
			End Try
			If varDoEvents Then
				Application.DoEvents()
			End If
			' The destination size in bytes divided by 1000 and truncated is shown as an
			' approximate KB count.
			Dim varInfo As New System.IO.FileInfo(Path_Local(varArquivoDestino))
			If varInfo.Exists Then
				Dim varComp = varInfo.Length
				If varTela = "RelVeltaTia" Then
					f_MenuVeltaTia.cmdEnviarBD.Text = "Aguarde," & vbNewLine & "compactando..." & vbNewLine & Int(varComp / 1000)
				End If
				If varTela = "RelVeltaTia" Then
					f_MenuVeltaTia.cmdEnviarBD.Text = "Aguarde," & vbNewLine & "compactando..." & vbNewLine & Int(varComp / 1000)
				End If
			End If
		Loop

		If varTela = "RelVeltaTia" Then
			f_MenuVeltaTia.cmdEnviarBD.Text = "-"
		End If

	End Sub

	''' <summary>
	''' Runs 7-Zip's "e" command, which extracts every file into varArquivoDestino without its
	''' folder structure; -y answers yes to overwrite prompts. The wait loop works like Zip7_Comp's
	''' and ends when the process has exited or stops responding.
	''' </summary>
	Sub Zip7_Descomp(ByVal varArquivoOrigem As String, ByVal varArquivoDestino As String, Optional ByVal varDoEvents As Boolean = False, Optional ByVal varTela As String = "")

		Dim startInfo As ProcessStartInfo = New ProcessStartInfo
		startInfo.FileName = Path_Local("C:\VeltaTia\P.Auxiliares\7Zip\7z.exe")
		startInfo.Arguments = "e " & """" & Replace(Path_Local(varArquivoOrigem), """", "") & """" & " -y -o" & """" & Replace(Path_Local(varArquivoDestino), """", "") & """"
		startInfo.WindowStyle = ProcessWindowStyle.Hidden

		Dim myProcess As Process = Process.Start(startInfo)

		Do
			Try
				If myProcess.ExitTime < Now Then
					Exit Do
				End If
			Catch
				Try
					If Not myProcess.Responding Then
						Exit Do
					End If
				Catch
				End Try
			End Try
			If varDoEvents Then
				Application.DoEvents()
			End If

			Dim varInfo As New System.IO.FileInfo(Path_Local(varArquivoDestino))
			If varInfo.Exists Then
				Dim varComp = varInfo.Length
				If varTela = "RelVeltaTia" Then
					f_MenuVeltaTia.cmdEnviarBD.Text = "Aguarde," & vbNewLine & "compactando..." & vbNewLine & Int(varComp / 1000)
				End If
				If varTela = "RelVeltaTia" Then
					f_MenuVeltaTia.cmdEnviarBD.Text = "Aguarde," & vbNewLine & "compactando..." & vbNewLine & Int(varComp / 1000)
				End If
			End If
		Loop

		If varTela = "RelVeltaTia" Then
			f_MenuVeltaTia.cmdEnviarBD.Text = "-"
		End If

	End Sub

	''' <summary>
	''' Always re-encodes as JPEG, whatever the source format, so transparency is lost and lossy
	''' compression applies on every save. The bytes become a single Base64 string.
	''' </summary>
	Public Function ImageToBase64(ByVal image As Image) As String

		Dim formato As System.Drawing.Imaging.ImageFormat = System.Drawing.Imaging.ImageFormat.Jpeg

		Using m As IO.MemoryStream = New IO.MemoryStream()
			image.Save(m, formato)
			Dim imageBytes As Byte() = m.ToArray()
			Return Convert.ToBase64String(imageBytes)
		End Using

	End Function

	''' <summary>
	''' Decodes the Base64 text and builds an Image over a MemoryStream of those bytes. The stream
	''' is left open, as GDI+ needs it for the Image's lifetime. Invalid Base64 throws
	''' FormatException.
	''' </summary>
	Public Function Base64ToImage(ByVal base64String As String) As Image

		Dim imageBytes As Byte() = Convert.FromBase64String(base64String)

		Dim ms As New IO.MemoryStream(imageBytes, 0, imageBytes.Length)
		ms.Write(imageBytes, 0, imageBytes.Length)

		Dim imagem As Image = Image.FromStream(ms, True)

		Return imagem

	End Function

	''' <summary>
	''' Queries an NTP server over UDP port 123 with a 48-byte SNTP request and converts the reply's
	''' transmit timestamp to local time. Bytes 40-43 hold the seconds since 1900 and bytes 44-47
	''' the fraction in units of 1/2^32 s, both big-endian, so SwapEndianness reorders them for
	''' BitConverter. A fraction of 0x80000000 adds 500 ms. Only Receive has the 3 s timeout; DNS
	''' and socket errors throw.
	''' </summary>
	Public Function GetNetworkTime() As DateTime

		Dim ntpData(47) As Byte
		ntpData(0) = &H1B
		Dim addresses() As System.Net.IPAddress = System.Net.Dns.GetHostEntry("a.ntp.br").AddressList
		Dim ipEndPoint As New System.Net.IPEndPoint(addresses(0), 123)
		Dim socket As System.Net.Sockets.Socket = New System.Net.Sockets.Socket(System.Net.Sockets.AddressFamily.InterNetwork, System.Net.Sockets.SocketType.Dgram, System.Net.Sockets.ProtocolType.Udp)

		socket.Connect(ipEndPoint)
		socket.ReceiveTimeout = 3000
		socket.Send(ntpData)
		socket.Receive(ntpData)
		socket.Close()
		Dim intPart As ULong = BitConverter.ToUInt32(ntpData, 40)
		Dim fractPart As ULong = BitConverter.ToUInt32(ntpData, 44)
		intPart = SwapEndianness(intPart)
		fractPart = SwapEndianness(fractPart)
		Dim milliseconds As Decimal = (CDec(intPart) * CDec(1000)) + ((CDec(fractPart) * CDec(1000)) / CDec(&H100000000L))
		Dim networkDateTime As DateTime = (New DateTime(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc)).AddMilliseconds(CLng(milliseconds))
		Return networkDateTime.ToLocalTime()

	End Function

	''' <summary>
	''' Reverses the four low bytes, so 0x11223344 gives 0x44332211; higher bits are ignored.
	''' </summary>
	Private Function SwapEndianness(ByVal x As ULong) As UInteger
		Return CUInt((((x And &HFFL) << 24) + ((x And &HFF00L) << 8) + ((x And &HFF0000L) >> 8) + ((x And &HFF000000UL) >> 24)))
	End Function

	''' <summary>
	''' Releases one reference held by a COM wrapper, such as a Word or Excel object, and then
	''' forces a garbage collection. Setting obj to Nothing clears only this ByVal copy, not the
	''' caller's variable. A non-COM object makes ReleaseComObject throw into the Catch.
	''' </summary>
	Sub releaseObject(ByVal obj As Object)
		Try
			System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
			obj = Nothing
		Catch ex As Exception
			obj = Nothing
		Finally
			GC.Collect()
		End Try
	End Sub

	''' <summary>
	''' Wraps text at word boundaries by character count. Each word is appended with a trailing
	''' space, and once the buffered line reaches varLength characters it is emitted with a line
	''' break. A word containing LF flushes the buffer without adding a break. With varLength 10,
	''' "aaaa bbbb cccc" gives "aaaa bbbb " plus a newline plus "cccc ". The TextBox is only the
	''' buffer; its font does not change where lines break.
	''' </summary>
	Function FormataEnterObservacao(ByVal varTexto As String, ByVal varLength As Integer, Optional ByVal varTamanhoFonte As Integer = 10, Optional ByVal varNomeFonte As String = "Calibri") As String

		Dim Strings() As String = Split(varTexto, " ")
		Dim ObjTextBox As New TextBox
		ObjTextBox.Font = New System.Drawing.Font(varNomeFonte, varTamanhoFonte)

		Dim pos As Integer
		For pos = 0 To Strings.Count - 1

			ObjTextBox.Text &= (Strings(pos) & " ")

			If InStr(ObjTextBox.Text, vbLf) <> 0 Then
				FormataEnterObservacao = FormataEnterObservacao & (ObjTextBox.Text)
				ObjTextBox.Text = ""
			End If

			If ObjTextBox.TextLength >= varLength Then
				FormataEnterObservacao = FormataEnterObservacao & (ObjTextBox.Text & vbNewLine)
				ObjTextBox.Text = ""
			End If
		Next

		FormataEnterObservacao = FormataEnterObservacao & (ObjTextBox.Text)

	End Function


	''' <summary>
	''' Message mode for Usuario_Acesso: S shows denial messages, N suppresses them, and O shows
	''' them even when a repeat within 5 seconds would otherwise be muted.
	''' </summary>
	Public Enum varSNO As Integer
		S = 0
		N = 1
		O = 2
	End Enum


	''' <summary>
	''' Key (function, requested level, user) and time of the last S-mode check; Usuario_Acesso uses
	''' them to mute a repeated message within 5 seconds.
	''' </summary>
	Dim varAcessoUsuUltimo As String
	Dim varAcessoUsuUltimoHora As DateTime

	''' <summary>
	''' Decides whether a user may run function varCodFuncao at level varAcessoPedido and returns
	''' the level found through the same ByRef argument, 9 meaning admin. Database profiles outside
	''' a fixed list and the "cusco" version always pass. With no logged user, the check passes only
	''' when the usuarios table is empty. Group "001", user "000" and functions absent from
	''' usuarios_funcoes pass. Otherwise the user's usuarios_acessos row for this store decides; a
	''' missing row is first created from the function's ValorPadrao.
	''' </summary>
	Function Usuario_Acesso(ByVal varCodFuncao As String, ByRef varAcessoPedido As Integer, ByVal varMostraMensagemSNO As varSNO, Optional ByVal varCodigoUsuario As String = "") As Boolean


		'Caso CodigoPedido = 0--- então é para retornar a permissão sem restrição
		'caso varMostraMensagem = N, porém o acesso do usuário for menor que o do pedido, retorna False e não mostra mensagen

		varMostraMensagemSNO = UCase(varMostraMensagemSNO)

		If varCodigoUsuario = "" Then
			varCodigoUsuario = f_Principal.lblUsuarioCod.Text
		End If

		' A repeated S-mode check for the same key within 5 seconds of the stored time is switched
		' to N, so a burst of calls shows a single message.
		If varMostraMensagemSNO = varSNO.S Then
			If varAcessoUsuUltimo = varCodFuncao & varAcessoPedido & f_Principal.lblUsuarioCod.Text Then
				If DateDiff(DateInterval.Second, varAcessoUsuUltimoHora, DateTime.Now) < 5 Then
					varMostraMensagemSNO = varSNO.N
				Else
					varAcessoUsuUltimoHora = DateTime.Now
				End If
			End If
			varAcessoUsuUltimo = varCodFuncao & varAcessoPedido & f_Principal.lblUsuarioCod.Text
		End If

		If varMostraMensagemSNO = varSNO.O Then
			varMostraMensagemSNO = varSNO.S
		End If

		If f_Sobre.lblPadraoBD.Text <> "gold" And f_Sobre.lblPadraoBD.Text <> "silver" And f_Sobre.lblPadraoBD.Text <> "str_bage" And f_Sobre.lblPadraoBD.Text <> "interno" Then
			varAcessoPedido = 9 'ADMIN
			Return True
		End If

		If varSistemaVersao = "cusco" Then
			varAcessoPedido = 9 'ADMIN
			Return True
		End If

		Dim ADODataAdapter As MySql.Data.MySqlClient.MySqlDataAdapter
		Dim dtTabela As DataTable

		'caso não tenha usuário cadastrado, permissão retorna true
		If f_Principal.lblUsuarioCod.Text = "---" Then

			Dim varSqlUsuarios As String

			varSqlUsuarios = "Select * from usuarios"
			Dim ADODataAdapterUsuarios As New MySql.Data.MySqlClient.MySqlDataAdapter(varSqlUsuarios, ADOCom)
			Dim dtUsuarios As New DataTable
			ADODataAdapterUsuarios.Fill(dtUsuarios)

			' varAcessoPedido is set to 9 before the branch, so the denied case also reports the
			' admin level.
			varAcessoPedido = 9 'ADMIN
			If dtUsuarios.Rows.Count = 0 Then
				Return True
			Else
				If varMostraMensagemSNO = varSNO.S Then
					MsgBox("É necessário fazer login do usuário no sistema.", MsgBoxStyle.Critical, "Aviso")
				End If
				Return False
			End If

		End If

		Dim varDataRow3 As DataRow

		Dim varSql As String
		varSql = "Select * from usuarios Where Codigo = @Codigo"

		ADODataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(varSql, ADOCom)
		ADODataAdapter.SelectCommand.Parameters.AddWithValue("@Codigo", varCodigoUsuario)
		dtTabela = New DataTable
		ADODataAdapter.Fill(dtTabela)

		If dtTabela.Rows.Count > 0 Then
			varDataRow3 = dtTabela.Rows(0)
			If varDataRow3("Grupo") = "001" Then
				varAcessoPedido = 9 'ADMIN
				Return True
			End If
		End If

		If f_Principal.lblUsuarioCod.Text = "000" Then
			varAcessoPedido = 9 'ADMIN
			Return True
		End If


		Dim ADODataAdapter4 As MySql.Data.MySqlClient.MySqlDataAdapter
		Dim dataTable4 As DataTable
		Dim varSql4 As String

		varSql4 = "Select * from usuarios_funcoes Where CodigoFuncao = @CodigoFuncao"

		ADODataAdapter4 = New MySql.Data.MySqlClient.MySqlDataAdapter(varSql4, ADOCom)
		ADODataAdapter4.SelectCommand.Parameters.AddWithValue("@CodigoFuncao", varCodFuncao)
		dataTable4 = New DataTable
		ADODataAdapter4.Fill(dataTable4)

		If dataTable4.Rows.Count = 0 Then Return True

		Dim varAcessoNormal As Integer = dataTable4.Rows(0).Item("ValorPadrao").ToString
		Dim varAcessoNormalNome As String = dataTable4.Rows(0).Item("Descricao").ToString

		Dim varSql2 As String

		varSql2 = (
		"Select * from usuarios_acessos" &
		" Where CodigoLoja = @CodigoLoja" &
		" and  CodigoUsuario = @CodigoUsuario" &
		" and CodigoFuncao = @CodigoFuncao;")

		Dim varDataRow2 As DataRow
		Dim aleatorio As New Random()

		Dim varId_Chave As String = Format$(Date.Now, "yyMMdd") & _
		Format$(TimeOfDay, "HHmmss") & _
		Format$(Date.Now.Millisecond) & _
		Format$(aleatorio.Next(0, 999))

		Dim ADODataAdapter2 As New MySql.Data.MySqlClient.MySqlDataAdapter(varSql2, ADOCom)
		ADODataAdapter2.SelectCommand.Parameters.AddWithValue("@CodigoLoja", varVG_Empresa.CodigoLoja)
		ADODataAdapter2.SelectCommand.Parameters.AddWithValue("@CodigoUsuario", varCodigoUsuario)
		ADODataAdapter2.SelectCommand.Parameters.AddWithValue("@CodigoFuncao", varCodFuncao)
		Dim dataTable2 As New DataTable
		Dim builder As New MySql.Data.MySqlClient.MySqlCommandBuilder(ADODataAdapter2)
		ADODataAdapter2.Fill(dataTable2)

		If dataTable2.Rows.Count > 0 Then
			varDataRow2 = dataTable2.Rows(0)
			' A TipoAcesso at or above the requested level grants access. A request for 2 with a
			' stored 1 is denied, and varAcessoPedido comes back as 1.
			If varDataRow2("TipoAcesso") >= varAcessoPedido Then
				varAcessoPedido = varDataRow2("TipoAcesso")
				Return True
			End If
			If varMostraMensagemSNO = varSNO.S Then
				MsgBox("Este usuário não tem acesso a esta rotina : " & vbNewLine & "- " & varAcessoNormalNome, MsgBoxStyle.Critical, "Aviso")
			End If
			varAcessoPedido = varDataRow2("TipoAcesso")
			Return False
		Else
			'grava acesso
			varDataRow2 = dataTable2.NewRow()
			' A missing access row is inserted with the function's default level, so later checks
			' find it. After the update, BD_Id_Chave is called with the table name and the new
			' key.
			dataTable2.Rows.Add(varDataRow2)
			varDataRow2("Cabin_Usu") = f_Principal.lblUsuarioCod.Text & " - " & f_Principal.lblUsuarioNome.Text

			' The key joins yyMMdd, HHmmss, the unpadded millisecond and a random value from 0 to
			' 998, so its length varies.
			varId_Chave = Format$(Date.Now, "yyMMdd") & _
			Format$(TimeOfDay, "HHmmss") & _
			Format$(Date.Now.Millisecond) & _
			Format$(aleatorio.Next(0, 999))

			varDataRow2("Id_Chave") = varId_Chave
			varDataRow2("CodigoLoja") = varVG_Empresa.CodigoLoja
			varDataRow2("CodigoUsuario") = varCodigoUsuario
			varDataRow2("CodigoFuncao") = varCodFuncao
			varDataRow2("TipoAcesso") = varAcessoNormal
			builder.GetUpdateCommand()
			ADODataAdapter2.Update(dataTable2)
			BD_Id_Chave("usuarios_acessos", varId_Chave)

			If varDataRow2("TipoAcesso") >= varAcessoPedido Then
				varAcessoPedido = varDataRow2("TipoAcesso")
				Return True
			Else
				If varMostraMensagemSNO = varSNO.S Then
					MsgBox("Este usuário não tem acesso a esta rotina : " & vbNewLine & "- " & varAcessoNormalNome, MsgBoxStyle.Critical, "Aviso")
				End If
				varAcessoPedido = varAcessoNormal
				Return False
			End If
		End If

	End Function

	''' <summary>
	''' True when the file exists. The ByRef varDataCriacao then receives the file's creation time,
	''' converted to text in the current culture's format.
	''' </summary>
	Function Dir_Info(ByVal varArquivo As String, Optional ByRef varDataCriacao As String = "") As Boolean

		If File.Exists(Path_Local(varArquivo)) Then
			varDataCriacao = File.GetCreationTime(Path_Local(varArquivo))
			Return True
		Else
			Return False
		End If

	End Function

	''' <summary>
	''' Accepts a single address or a ';'-separated list only when every trimmed entry passes
	''' EmailAddressCheck. '' is rejected. So is a list ending in ';', because its empty last entry
	''' fails the pattern.
	''' </summary>
	Function Verifica_Email(ByVal varEmail As String) As Boolean

		If varEmail = "" Then
			Return False
		End If

		Dim Emails() As String = varEmail.Split(";")

		For i = 0 To Emails.Length - 1
			If EmailAddressCheck(Emails(i).Trim) = False Then
				Return False
			End If
		Next

		Return True

	End Function

	Function EmailAddressCheck(ByVal emailAddress As String) As Boolean

		' The pattern needs at least two characters before '@', starting with a letter and ending
		' with a letter or digit. The domain must end in a dot followed by at least two letters.
		' Characters such as '+' are not accepted.
		Dim pattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
		Dim emailAddressMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(emailAddress, pattern)
		If emailAddressMatch.Success Then
			Return True
		Else
			Return False
		End If

	End Function

	' Escreve por extenso, em maiúsculas, a parte inteira de X; zero dá "" (Numero_Extenso_Moeda
	' junta reais e centavos e omite a parte que for zero).
	Function Numero_Extenso(ByVal X As Double) As String

		Dim varUnidades() As String = {"", "UM", "DOIS", "TRÊS", "QUATRO", "CINCO", "SEIS", "SETE", "OITO", "NOVE", "DEZ", "ONZE", "DOZE", "TREZE", "QUATORZE", "QUINZE", "DEZESSEIS", "DEZESSETE", "DEZOITO", "DEZENOVE"}
		Dim varDezenas() As String = {"", "", "VINTE", "TRINTA", "QUARENTA", "CINQUENTA", "SESSENTA", "SETENTA", "OITENTA", "NOVENTA"}
		Dim varCentenas() As String = {"", "CENTO", "DUZENTOS", "TREZENTOS", "QUATROCENTOS", "QUINHENTOS", "SEISCENTOS", "SETECENTOS", "OITOCENTOS", "NOVECENTOS"}
		Dim varSingular() As String = {"", " MIL", " MILHÃO", " BILHÃO"}
		Dim varPlural() As String = {"", " MIL", " MILHÕES", " BILHÕES"}
		Dim varNumero As Long = Int(X)
		Dim varTexto As String = ""
		Dim varMenor As Integer = -1   ' único grupo já escrito (-1: nenhum ou mais de um), para o "E" de ligação

		' Reads the number in groups of three digits, from the lowest up to billions (varGrupo 0
		' to 3), so digits above 999,999,999,999 are not read. Zero groups are skipped, and each
		' written group goes in front of the text so far.
		For varGrupo As Integer = 0 To 3
			Dim varTrio As Integer = varNumero Mod 1000
			varNumero = varNumero \ 1000
			If varTrio = 0 Then Continue For

			Dim varResto As Integer = varTrio Mod 100
			' Exactly 100 is "CEM", while 101-199 use "CENTO", so 150 reads "CENTO E CINQUENTA".
			Dim varParte As String = If(varTrio = 100, "CEM", varCentenas(varTrio \ 100))
			Dim varDezena As String = If(varResto < 20, varUnidades(varResto), varDezenas(varResto \ 10) & If(varResto Mod 10 > 0, " E " & varUnidades(varResto Mod 10), ""))
			If varDezena <> "" Then varParte = If(varParte = "", varDezena, varParte & " E " & varDezena)
			If varGrupo = 1 And varTrio = 1 Then varParte = ""   ' "MIL", não "UM MIL"
			varParte = Trim(varParte & If(varTrio = 1, varSingular(varGrupo), varPlural(varGrupo)))

			If varTexto = "" Then
				varTexto = varParte
				varMenor = varTrio
			ElseIf varMenor <> -1 And (varMenor < 100 Or varMenor Mod 100 = 0) Then
				varTexto = varParte & " E " & varTexto
				varMenor = -1
			Else
				varTexto = varParte & " " & varTexto
				varMenor = -1
			End If
		Next

		Return varTexto

	End Function

	''' <summary>
	''' Spells an amount in reais and centavos, with a comma between the parts when both are
	''' present. 1.25 gives "UM REAL, VINTE E CINCO CENTAVOS", 0.5 gives "CINQUENTA CENTAVOS" and 2
	''' gives "DOIS REAIS".
	''' </summary>
	Function Numero_Extenso_Moeda(ByVal X As Double)

		Dim y As Double
		Dim z As Double
		Dim reais As String
		Dim centavos As String

		y = Int(X)                                      ' Parte interia (Reais).
		' The 0.0001 nudge stops binary rounding from losing a cent. A fraction such as .29 can
		' give 28.999... after * 100, and Int would then return 28.
		z = Int(((X - Int(X)) * 100) + 0.0001#)         ' Parte decimal (Centavos).

		reais = ""
		centavos = ""

		If y > 1 Then
			reais = " REAIS"
		End If
		If y = 1 Then
			reais = " REAL"
		End If

		If Int(z) > 1 Then
			centavos = " CENTAVOS"
			If reais <> "" Then
				reais = reais & ", "
			End If
		End If

		If Int(z) = 1 Then
			centavos = " CENTAVO"
			If reais <> "" Then
				reais = reais & ", "
			End If

		End If

		Return Numero_Extenso(y) & (reais) & Numero_Extenso(z) & centavos

	End Function

End Module
