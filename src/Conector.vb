' Sends an XML document held in Doc_PNxml to the InvoiCy SOAP reception service and stores the
' reply, saving the returned PDF and XML files when the status code is 100. EnviaRequisicao drives
' the flow through ProcessaDocumento_Migrate, which pulls the payload out by root name, computes
' an MD5 check key, escapes the payload, builds the envelope with EscreveSoap and posts it with
' ExecutaWS. The public fields carry state between these steps. Doc_PNxml and
' ChaveMigrateComunicacao must be set before sending, and the Retorno_* and Path_* fields hold the
' results afterwards.
Imports System.Net
Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Text

Public Class Conector
    ''' <summary>
    ''' Input document. Its root name (Consultar, Envio or EnvioEvento) decides what is extracted,
    ''' and its tpAmb element selects the endpoint.
    ''' </summary>
    Public Doc_PNxml As XDocument
    ''' <summary>
    ''' Key prepended to the payload before MD5 hashing to produce the EmpCK header value.
    ''' </summary>
    Public ChaveMigrateComunicacao As String
    Public SoapEnvio As String
    Public SoapRetorno As String
    Public Retorno_WS_Mensagem As String
    Public Retorno_WS_Codigo As String
    Public Retorno_Situacao_Codigo As String
    Public Retorno_Situacao_Mensagem As String
    Public Retorno_Saida As XDocument
    Public Retorno_DocumentoXML As XDocument
    Public DocumentoXML_Base64 As String
    Public DocumentoPDF_Base64 As String
    Public Path_Conector As String
    Public Path_WS_Saida As String
    Public Path_DocumentoXML As String
    Public Path_DocumentoPDF As String
    Enum DestinoDoc
        migrate
        fazenda
        prefeitura
    End Enum
    Public Sub New()
        ' Base folder for saved files. SalvaPDF_XML appends a trailing backslash if missing and
        ' builds the Arquivos\XML and Arquivos\PDF subpaths under it.
        Path_Conector = "C:\PNConector"
        Path_WS_Saida = ""
        Path_DocumentoXML = ""
        Path_DocumentoPDF = ""
    End Sub
    ''' <summary>
    ''' Only the migrate destination is handled. fazenda and prefeitura fall through and return
    ''' False without sending anything.
    ''' </summary>
    Public Function EnviaRequisicao(varDestino As DestinoDoc) As Boolean
        If varDestino = DestinoDoc.migrate Then
            If ProcessaDocumento_Migrate() Then
                Return True
            Else
                Return False
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns True once the request has been attempted. Whether the service call succeeded is
    ''' reported through Retorno_WS_Codigo and Retorno_WS_Mensagem, not through this result. Any
    ''' exception thrown during extraction or envelope building returns False.
    ''' </summary>
    Private Function ProcessaDocumento_Migrate()
        Try
            Dim AmbienteEmissao As String = SeparaXML_String(Doc_PNxml, "<tpAmb>", "</tpAmb>")
            Dim xmlRoot As XElement = Doc_PNxml.Root
            Dim Doc_PNxmlString As String = ""
            Dim Doc_Parametros As String = ""
            ' For a Consultar root only the inner Consulta element is sent, plus
            ' ParametrosConsulta as separate parameters. Envio and EnvioEvento send the whole root
            ' element. Any other root leaves both strings empty.
            If xmlRoot.Name.ToString = "Consultar" Then
                Doc_PNxmlString = SeparaXML_String(Doc_PNxml, "<Consulta>", "</Consulta>", True, True)
                Doc_Parametros = SeparaXML_String(Doc_PNxml, "<ParametrosConsulta>", "</ParametrosConsulta>", True, True)
            End If
            If xmlRoot.Name.ToString = "Envio" Then
                Doc_PNxmlString = SeparaXML_String(Doc_PNxml, "<Envio>", "</Envio>", True, True)
            End If
            If xmlRoot.Name.ToString = "EnvioEvento" Then
                Doc_PNxmlString = SeparaXML_String(Doc_PNxml, "<EnvioEvento>", "</EnvioEvento>", True, True)
            End If
            ' The hash is taken before escaping, so the service must verify it against the
            ' unescaped payload.
            Dim varCK As String = GeraHashMD5(Doc_PNxmlString, ChaveMigrateComunicacao)
            FormataXMLMigrate(Doc_PNxmlString, Doc_Parametros) 'depois de gerar o CK , formata o documento para mandar na integração
            EscreveSoap(varCK, Doc_PNxmlString, Doc_Parametros)
            ExecutaWS(SoapEnvio, AmbienteEmissao)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Works on the serialized text rather than the XML tree, so it returns the first textual
    ''' occurrence of the tag pair. When the tag is absent, tagI is -1 and Substring throws, so the
    ''' result is "". Passing "CDATA" as tagInicial instead returns the contents of the first CDATA
    ''' section.
    ''' </summary>
    Public Function SeparaXML_String(xml As XDocument, tagInicial As String, tagFinal As String, Optional incluirTags As Boolean = False, Optional formatoSoap As Boolean = False) As String
        Dim xmlString As String
        Dim tagI, tagF, lenTag, length As Integer
        Dim xmlRetorno As String = ""
        If tagInicial <> "CDATA" Then
            xmlString = xml.ToString
            tagI = xmlString.IndexOf(tagInicial)
            ' The search for the closing tag starts just after the opening tag, so an earlier
            ' closing tag of the same name cannot be matched.
            tagF = xmlString.IndexOf(tagFinal, tagI + 1)
            lenTag = tagF - tagI
            length = lenTag + tagFinal.Length
            Try
                xmlRetorno = xmlString.Substring(tagI, length)
                If incluirTags = False Then
                    ' The closing tag is one character longer than the opening tag (the slash),
                    ' hence the length minus twice the opening length minus 1. For
                    ' "<tpAmb>2</tpAmb>" the length is 16, so Substring(7, 16 - 14 - 1 = 1) gives
                    ' "2".
                    xmlRetorno = xmlRetorno.Substring(tagInicial.Length, xmlRetorno.Length - (tagInicial.Length * 2) - 1)
                Else
                    If formatoSoap = True Then
                        ' Reparsing and reserializing without formatting removes the indentation
                        ' and line breaks added by XDocument.ToString, giving a single-line
                        ' element for the envelope.
                        xmlRetorno = XElement.Parse(xmlRetorno).ToString(SaveOptions.DisableFormatting) 'SEM FORMATAÇÃO
                        xmlRetorno = xmlRetorno.Replace("&gt;", ">")
                    End If
                End If
            Catch ex As Exception
                xmlRetorno = ""
            End Try
        Else
            Try
                Dim img As XCData = (xml.DescendantNodes.OfType(Of XCData)()).FirstOrDefault
                ' XCData.ToString yields "<![CDATA[...]]>". Skipping the 9-character prefix and
                ' dropping 12 characters in total (prefix plus the 3-character "]]>") leaves the
                ' raw content.
                xmlRetorno = img.ToString.Substring(9, img.ToString.Length - 12)
            Catch ex As Exception
                xmlRetorno = ""
            End Try
        End If
        Return xmlRetorno
    End Function
    ''' <summary>
    ''' Both arguments are ByRef, so the escaped text replaces the caller's strings that EscreveSoap
    ''' then embeds.
    ''' </summary>
    Private Function FormataXMLMigrate(ByRef Doc_PNxmlString As String, ByRef Doc_Parametros As String) As Boolean
        Try
            Doc_PNxmlString = Doc_PNxmlString.Replace("(?ism)(?<=>)[^a-z|0-9]*(?=<)", "")
            Doc_Parametros = Doc_Parametros.Replace("(?ism)(?<=>)[^a-z|0-9]*(?=<)", "")
            ' The markup is escaped first, so the &lt; and &gt; produced here are not matched by
            ' the &amp; doubling below.
            Doc_PNxmlString = Doc_PNxmlString.Replace("&lt;", "&#38;lt;")
            Doc_PNxmlString = Doc_PNxmlString.Replace("<", "&lt;")
            Doc_PNxmlString = Doc_PNxmlString.Replace(">", "&gt;")
            Doc_Parametros = Doc_Parametros.Replace("&lt;", "&#38;lt;")
            Doc_Parametros = Doc_Parametros.Replace("<", "&lt;")
            Doc_Parametros = Doc_Parametros.Replace(">", "&gt;")
            ' Existing entities are escaped a second level so they still decode to entities once
            ' the service unescapes the Documento text.
            Doc_PNxmlString = Doc_PNxmlString.Replace("&amp;", "&amp;amp;")
            Doc_PNxmlString = Doc_PNxmlString.Replace("&quot;", "&amp;quot;")
            Doc_Parametros = Doc_Parametros.Replace("&amp;", "&amp;amp;")
            Doc_Parametros = Doc_Parametros.Replace("&quot;", "&amp;quot;")
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Builds the whole envelope into SoapEnvio, which ExecutaWS posts. The payload travels as
    ''' escaped text inside inv:Documento rather than as child elements.
    ''' </summary>
    Public Sub EscreveSoap(varCK As String, Doc_PNxmlString As String, Doc_Parametros As String)
        SoapEnvio = "<soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:inv=""InvoiCy"">"
        SoapEnvio += "<soapenv:Header/>"
        SoapEnvio += "<soapenv:Body>"
        SoapEnvio += "<inv:recepcao.Execute>"
        SoapEnvio += "<inv:Invoicyrecepcao>"
        SoapEnvio += "<inv:Cabecalho>" 'INICIO CABEÇALHO
        SoapEnvio += "<inv:EmpPK>EMP_PK_PLACEHOLDER</inv:EmpPK>"
        SoapEnvio += "<inv:EmpCK>" & varCK & "</inv:EmpCK>"
        SoapEnvio += "<inv:EmpCO></inv:EmpCO>"
        SoapEnvio += "</inv:Cabecalho>" 'FIM CABEÇALHO
        SoapEnvio += "<inv:Informacoes>"
        SoapEnvio += "<inv:Texto></inv:Texto>"
        SoapEnvio += "</inv:Informacoes>"
        SoapEnvio += "<inv:Dados>"
        SoapEnvio += "<inv:DadosItem>"
        SoapEnvio += "<inv:Documento>" & Doc_PNxmlString & "</inv:Documento>"
        ' Only a Consultar request produces parameters, so the Parametros element appears only for
        ' queries.
        If Doc_Parametros <> "" Then
            SoapEnvio += "<inv:Parametros>" & Doc_Parametros & "</inv:Parametros>"
        End If
        SoapEnvio += "</inv:DadosItem>"
        SoapEnvio += "</inv:Dados>"
        SoapEnvio += "</inv:Invoicyrecepcao>"
        SoapEnvio += "</inv:recepcao.Execute>"
        SoapEnvio += "</soapenv:Body>"
        SoapEnvio += "</soapenv:Envelope>"
    End Sub
    ''' <summary>
    ''' Only "1" (production) and "2" (homologation) select a URL. With any other value httpRequest
    ''' stays Nothing, the exception is caught by the outer handler, and the code is set to 999.
    ''' </summary>
    Private Function ExecutaWS(varSoap As String, AmbienteEmissao As String) As Boolean
        Dim httpRequest As HttpWebRequest
        Try
            'ABRE CONEXÃO
            If AmbienteEmissao = "1" Then
                'Produção
                httpRequest = HttpWebRequest.Create("https://web.invoicy.com.br/arecepcao.aspx?WSDL")
            ElseIf AmbienteEmissao = "2" Then
                'Homologação
                httpRequest = HttpWebRequest.Create("https://homolog.invoicy.com.br/arecepcao.aspx?wsdl")
            End If
            httpRequest.Method = "POST"
            Dim sw As StreamWriter
            Dim req As Stream = httpRequest.GetRequestStream()
            sw = New StreamWriter(req)
            ' Posts the SoapEnvio field as built by EscreveSoap.
            sw.Write(SoapEnvio)
            sw.Close()
            sw.Dispose()
            req.Close()
            req.Dispose()
            Try
                'RECEBE RETORNO
                Using httpResponse As WebResponse = httpRequest.GetResponse
                    Using responseStream As StreamReader = New StreamReader(httpResponse.GetResponseStream)
                        ' Removing line feeds and tabs keeps the reply on one line for the
                        ' string-based tag extraction below.
                        SoapRetorno = responseStream.ReadToEnd.Trim.Replace(vbLf, "").Replace(vbTab, "")
                        responseStream.Close()
                        responseStream.Dispose()
                    End Using
                End Using
                Retorno_DocumentoXML = XDocument.Parse(SoapRetorno)
                'PEGA DADOS IMPORTANTES DO XML DE RETORNO
                Retorno_WS_Codigo = SeparaXML_String(Retorno_DocumentoXML, "<Codigo>", "</Codigo>")
                Retorno_WS_Mensagem = SeparaXML_String(Retorno_DocumentoXML, "<Descricao>", "</Descricao>")
                Retorno_Situacao_Codigo = SeparaXML_String(Retorno_DocumentoXML, "<SitCodigo>", "</SitCodigo>")
                Retorno_Situacao_Mensagem = SeparaXML_String(Retorno_DocumentoXML, "<SitDescricao>", "</SitDescricao>")
                ' Some replies carry the status under DocSitCodigo/DocSitDescricao instead of
                ' SitCodigo/SitDescricao, so those are tried when the first pair is absent.
                If Retorno_Situacao_Codigo = "" Then Retorno_Situacao_Codigo = SeparaXML_String(Retorno_DocumentoXML, "<DocSitCodigo>", "</DocSitCodigo>")
                If Retorno_Situacao_Mensagem = "" Then Retorno_Situacao_Mensagem = SeparaXML_String(Retorno_DocumentoXML, "<DocSitDescricao>", "</DocSitDescricao>")
                ' Files are saved only for status 100. The empty file argument makes SalvaPDF_XML
                ' write both the PDF and the XML to the default paths.
                If Retorno_Situacao_Codigo = "100" Then
                    SalvaPDF_XML(Retorno_DocumentoXML, "")
                End If
            Catch ex As WebException
                ' The Integer 999 is converted to the String "999" by implicit conversion.
                Retorno_WS_Codigo = 999
                Retorno_WS_Mensagem = ex.Message & ex.StackTrace
                Return False
            End Try
        Catch ex As Exception
            Retorno_WS_Codigo = 999
            Retorno_WS_Mensagem = ex.Message & ex.StackTrace
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Hashes the UTF-8 bytes of key followed by the trimmed payload and returns 32 lowercase hex
    ''' characters, two per byte of the 16-byte MD5 digest.
    ''' </summary>
    Private Function GeraHashMD5(Doc_PNxmlString As String, ChaveMigrateComunicacao As String) As String
        Dim oMD5 As MD5 = MD5.Create()
        Dim res As Byte() = oMD5.ComputeHash(Encoding.UTF8.GetBytes(ChaveMigrateComunicacao & Doc_PNxmlString.Trim))
        Dim texto As New StringBuilder()
        For i As Integer = 0 To res.Length - 1
            texto.Append(res(i).ToString("x2"))
        Next
        Return texto.ToString
    End Function
    ''' <summary>
    ''' Path_DocumentoXML and Path_DocumentoPDF are filled only when empty. Once set, they are
    ''' reused by later calls on the same instance unless cleared.
    ''' </summary>
    Public Function SalvaPDF_XML(varXmlRetorno As XDocument, Optional varArquivo As String = "") As Boolean
        Dim mod_doc As String
        Dim num_doc As String
        Dim serie_doc As String
        Dim nome_pdf As String
        Dim nome_xml As String
        If Right(Path_Conector, 1) <> "\" And Right(Path_Conector, 1) <> "/" Then
            Path_Conector += "\"
        End If
        mod_doc = SeparaXML_String(varXmlRetorno, "<DocModelo>", "</DocModelo>")
        ' Model 55 is named NFe and 65 NFCe. Any other model code is used as it stands in the file
        ' name.
        If mod_doc = "55" Then mod_doc = "NFe"
        If mod_doc = "65" Then mod_doc = "NFCe"
        ' The number is zero-padded to six digits, so "123" becomes "000123", giving names like
        ' NFe-000123-1.pdf.
        num_doc = SeparaXML_String(varXmlRetorno, "<DocNumero>", "</DocNumero>").PadLeft(6, "0"c)
        serie_doc = SeparaXML_String(varXmlRetorno, "<DocSerie>", "</DocSerie>")
        nome_pdf = NomeArquivoValido(mod_doc & "-" & num_doc & "-" & serie_doc & ".pdf")
        nome_xml = NomeArquivoValido(mod_doc & "-" & num_doc & "-" & serie_doc & ".xml")
        If Path_DocumentoXML = "" Then
            Path_DocumentoXML = Path_Conector & "Arquivos\XML\" & nome_xml
        End If
        If Path_DocumentoPDF = "" Then
            Path_DocumentoPDF = Path_Conector & "Arquivos\PDF\" & nome_pdf
        End If
        ' A non-empty varArquivo saves only the file type matching its last three characters
        ' ("pdf" or "xml") to that exact path. Any other ending saves nothing.
        If varArquivo <> "" Then
            If Right(varArquivo.ToLower, 3) = "pdf" Then
                Path_DocumentoPDF = varArquivo
                Dim varDocPDF64 As String = SeparaXML_String(varXmlRetorno, "<DocPDFBase64>", "</DocPDFBase64>")
                ' The Base64 tag is tried first, then the plain DocPDF tag. Nothing is written
                ' when both are missing.
                If varDocPDF64 = "" Then varDocPDF64 = SeparaXML_String(varXmlRetorno, "<DocPDF>", "</DocPDF>")
                If varDocPDF64 <> "" Then ConverteBase64_Save(varDocPDF64, Path_DocumentoPDF)
            End If
            If Right(varArquivo.ToLower, 3) = "xml" Then
                Path_DocumentoXML = varArquivo
                Dim varDocXML64 As String = SeparaXML_String(varXmlRetorno, "<DocXMLBase64>", "</DocXMLBase64>")
                If varDocXML64 = "" Then varDocXML64 = SeparaXML_String(varXmlRetorno, "<DocXML>", "</DocXML>")
                If varDocXML64 <> "" Then ConverteBase64_Save(varDocXML64, Path_DocumentoXML)
            End If
        Else
            Dim varDocPDF64 As String = SeparaXML_String(varXmlRetorno, "<DocPDFBase64>", "</DocPDFBase64>")
            If varDocPDF64 = "" Then varDocPDF64 = SeparaXML_String(varXmlRetorno, "<DocPDF>", "</DocPDF>")
            If varDocPDF64 <> "" Then ConverteBase64_Save(varDocPDF64, Path_DocumentoPDF)

            Dim varDocXML64 As String = SeparaXML_String(varXmlRetorno, "<DocXMLBase64>", "</DocXMLBase64>")
            If varDocXML64 = "" Then varDocXML64 = SeparaXML_String(varXmlRetorno, "<DocXML>", "</DocXML>")
            If varDocXML64 <> "" Then ConverteBase64_Save(varDocXML64, Path_DocumentoXML)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Each character that is invalid in a file name is replaced with an underscore, so values
    ''' taken from the reply cannot break the path.
    ''' </summary>
    Private Function NomeArquivoValido(nome As String) As String
        For Each c As Char In Path.GetInvalidFileNameChars()
            nome = nome.Replace(c, "_"c)
        Next
        Return nome
    End Function
    Private Sub ConverteBase64_Save(varArquivo As String, varDestino As String)
        Dim path_arquivo As String
        varDestino = varDestino.Replace("/", "\")
        'CRIA DIRETORIO
        path_arquivo = varDestino
        ' Trims characters from the end back to the last backslash to get the folder. A path with
        ' no backslash is passed on whole.
        If InStr(path_arquivo, "\") Then
            Do Until Right(path_arquivo, 1) = "\"
                path_arquivo = Left(path_arquivo, Len(path_arquivo) - 1)
            Loop
        End If
        Call AFuncoes.MKDirSub(path_arquivo)
        ' Decoding happens before the existing file is deleted, so invalid Base64 throws before
        ' any file on disk is removed.
        Dim bytes As Byte() = Convert.FromBase64String(varArquivo)
        If File.Exists(Path_Local(varDestino)) Then
            File.Delete(Path_Local(varDestino))
        End If
        Dim arquivo As New FileStream(varDestino, FileMode.Create)
        arquivo.Write(bytes, 0, bytes.Length)
        arquivo.Close()
        arquivo.Dispose()
    End Sub
End Class
