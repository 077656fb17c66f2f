' Registers a company with a remote SOAP recepcao service and sends cancellation XML to the same
' service. c_Migrate builds a CadastroEmpresa XML document from an NFeEmitente and compacts it to
' one line. It signs that text with an MD5 of a key plus the XML, escapes it into a SOAP envelope,
' posts it, and copies the returned EmpAK back into the emitter. c_Migrate_Cancelamento takes the
' key, the XML and the environment through properties. Its CancelaNotaXml runs the same normalize,
' hash, escape, envelope and post sequence, then exposes the response and an error code through
' read-only properties. Both classes pick the production URL for environment "1" and the
' homologation URL for "2".
Imports System.Net
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class c_Migrate
    ''' <summary>
    ''' Environment selector read by ExecutaWS. "1" posts to production and "2" to homologation. Any
    ''' other value leaves the request unset, and ExecutaWS returns False from its general handler.
    ''' It is fixed at "1" here and has no setter.
    ''' </summary>
    Private varAmbiente As String = "1"
    ''' <summary>
    ''' Builds the registration XML, posts it, and returns True when the post step succeeded, not
    ''' only when the server accepted it. Acceptance shows up through the Codigo 100 check that
    ''' fills _ChaveMigrateRet. Because varEmpresa is ByRef, the caller sees the defaulted _Apelido
    ''' and _ChaveMigrateRet. varMsg gets the raw response on success, or the exception text
    ''' appended after "&lt;/br&gt;"; a failed post leaves varMsg unchanged.
    ''' </summary>
    Public Function CadastrarEmpresa(ByRef varEmpresa As NFeEmitente, ByRef varMsg As String) As Boolean
        Try
            Dim varCertificado As String = ""
            ' The certificate is looked up as Cert-<Somente_Numero of the CNPJ>.pfx, relative to
            ' the process working directory. If the file exists, varCertificado becomes its Base64
            ' content. Otherwise it keeps the file name, which serves as the "no certificate"
            ' marker when the document is chosen.
            varCertificado = "Cert-" & Somente_Numero(varEmpresa.CNPJ) & ".pfx"
            Dim varArquivoPFX As String = varCertificado
            If File.Exists(varArquivoPFX) Then
                Dim conteudoBin As Byte() = File.ReadAllBytes(varArquivoPFX)
                varCertificado = Convert.ToBase64String(conteudoBin)
            End If
            ' An empty nickname falls back to NomeFantasia, so EmpApelido is never sent empty
            ' unless NomeFantasia is empty too.
            If varEmpresa._Apelido = "" Then varEmpresa._Apelido = varEmpresa.NomeFantasia

            Dim varXmlD As XDocument
            ' The first document holds the full registration, including a Certificado block with
            ' the Base64 PFX, a password placeholder and TipoCertificado 1. Emitter properties
            ' that are Nothing produce empty elements.
            Dim varXmlDoc As New XDocument(New XDeclaration("1.0", "UTF-8", Nothing), Nothing)
            varXmlDoc.Add(
                New XElement(XName.Get("CadastroEmpresa", ""),
                             New XElement(XName.Get("EmpNomFantasia", ""), varEmpresa.NomeFantasia),
                             New XElement(XName.Get("EmpApelido", ""), varEmpresa._Apelido),
                             New XElement(XName.Get("EmpRazSocial", ""), varEmpresa.Nome),
                             New XElement(XName.Get("EmpCNPJ", ""), varEmpresa.CNPJ),
                             New XElement(XName.Get("EmpIE", ""), varEmpresa.InscricaoEstadual),
                             New XElement(XName.Get("EmpIM", ""), varEmpresa.InscricaoMunicipal),
                             New XElement(XName.Get("EmpTelefone", ""), varEmpresa.Telefone),
                             New XElement(XName.Get("EmpEndereco", ""), varEmpresa.End_Rua),
                             New XElement(XName.Get("EmpNumero", ""), varEmpresa.End_Numero),
                             New XElement(XName.Get("EmpBairro", ""), varEmpresa.End_Bairro),
                             New XElement(XName.Get("EmpCEP", ""), varEmpresa.CEP),
                             New XElement(XName.Get("MunCodigo", ""), varEmpresa.CodigoMunicipio),
                             New XElement(XName.Get("EmpCRT", ""), varEmpresa.CRT),
                             New XElement(XName.Get("EmpEmail", ""), varEmpresa.E_mail),
                             New XElement(XName.Get("EmpTpoEndereco", ""), "Comercial"),
                             New XElement(XName.Get("Certificado", ""),
                                          New XElement(XName.Get("ArquivoPFX", ""), varCertificado),
                                          New XElement(XName.Get("Senha", ""), "SENHA_CERTIFICADO"),
                                          New XElement(XName.Get("TipoCertificado", ""), "1")),
                             New XElement(XName.Get("Usuarios", ""),
                                          New XElement(XName.Get("UsuariosItem", ""),
                                                       New XElement(XName.Get("UsrNome", ""), "Fulano"),
                                                       New XElement(XName.Get("UsrEmail", ""), "fulano@mail.example"),
                                                       New XElement(XName.Get("UsrSenha", ""), "SENHA_USUARIO"))),
                             New XElement(XName.Get("Licenciamento", ""),
                                          New XElement(XName.Get("LicenciamentoItem", ""),
                                                       New XElement(XName.Get("Modulo", ""), "NFe"),
                                                       New XElement(XName.Get("Modelo", ""), "1"),
                                                       New XElement(XName.Get("Autor", ""), "PN")),
                                          New XElement(XName.Get("LicenciamentoItem", ""),
                                                       New XElement(XName.Get("Modulo", ""), "NFCe"),
                                                       New XElement(XName.Get("Modelo", ""), "1"),
                                                       New XElement(XName.Get("Autor", ""), "PN"))),
                             New XElement(XName.Get("Parametros", ""),
                                          New XElement(XName.Get("NFCe", ""),
                                                       New XElement(XName.Get("IDTokenCscSEFAZ", ""), varEmpresa.IDTokenCscSEFAZ),
                                                       New XElement(XName.Get("CscSEFAZ", ""), varEmpresa.CSCSefaz))
                                          )
                             )
                         )

            Dim varXml As String
            ' Keeps the version with the Certificado block, which is serialized when a PFX file
            ' was found.
            varXmlD = varXmlDoc
            ' varCertificado still equals the file name only when no PFX file existed. In that
            ' case a second document is built without the Certificado block, so a file name is
            ' never sent as certificate content.
            If varCertificado = "Cert-" & Somente_Numero(varEmpresa.CNPJ) & ".pfx" Then
                varXmlDoc = New XDocument(New XDeclaration("1.0", "UTF-8", Nothing), Nothing)
                varXmlDoc.Add(
                    New XElement(XName.Get("CadastroEmpresa", ""),
                                 New XElement(XName.Get("EmpNomFantasia", ""), varEmpresa.NomeFantasia),
                                 New XElement(XName.Get("EmpApelido", ""), varEmpresa._Apelido),
                                 New XElement(XName.Get("EmpRazSocial", ""), varEmpresa.Nome),
                                 New XElement(XName.Get("EmpCNPJ", ""), varEmpresa.CNPJ),
                                 New XElement(XName.Get("EmpIE", ""), varEmpresa.InscricaoEstadual),
                                 New XElement(XName.Get("EmpIM", ""), varEmpresa.InscricaoMunicipal),
                                 New XElement(XName.Get("EmpTelefone", ""), varEmpresa.Telefone),
                                 New XElement(XName.Get("EmpEndereco", ""), varEmpresa.End_Rua),
                                 New XElement(XName.Get("EmpNumero", ""), varEmpresa.End_Numero),
                                 New XElement(XName.Get("EmpBairro", ""), varEmpresa.End_Bairro),
                                 New XElement(XName.Get("EmpCEP", ""), varEmpresa.CEP),
                                 New XElement(XName.Get("MunCodigo", ""), varEmpresa.CodigoMunicipio),
                                 New XElement(XName.Get("EmpCRT", ""), varEmpresa.CRT),
                                 New XElement(XName.Get("EmpEmail", ""), varEmpresa.E_mail),
                                 New XElement(XName.Get("EmpTpoEndereco", ""), "Comercial"),
                                 New XElement(XName.Get("Usuarios", ""),
                                              New XElement(XName.Get("UsuariosItem", ""),
                                                           New XElement(XName.Get("UsrNome", ""), "Fulano"),
                                                           New XElement(XName.Get("UsrEmail", ""), "fulano@mail.example"),
                                                           New XElement(XName.Get("UsrSenha", ""), "SENHA_USUARIO"))),
                                 New XElement(XName.Get("Licenciamento", ""),
                                              New XElement(XName.Get("LicenciamentoItem", ""),
                                                           New XElement(XName.Get("Modulo", ""), "NFe"),
                                                           New XElement(XName.Get("Modelo", ""), "1"),
                                                           New XElement(XName.Get("Autor", ""), "Ciclano")),
                                              New XElement(XName.Get("LicenciamentoItem", ""),
                                                           New XElement(XName.Get("Modulo", ""), "NFCe"),
                                                           New XElement(XName.Get("Modelo", ""), "1"),
                                                           New XElement(XName.Get("Autor", ""), "Ciclano"))),
                                 New XElement(XName.Get("Parametros", ""),
                                              New XElement(XName.Get("NFCe", ""),
                                                           New XElement(XName.Get("IDTokenCscSEFAZ", ""), varEmpresa.IDTokenCscSEFAZ),
                                                           New XElement(XName.Get("CscSEFAZ", ""), varEmpresa.CSCSefaz))
                                              )
                                 )
                             )
                varXml = varXmlDoc.ToString()
            Else
                varXml = varXmlD.ToString()
            End If

            'Chaves Do Cadastro
            Dim varEmpPK As String = "SUA_CHAVE_EMPPK"
            ' Reparsing and saving with DisableFormatting gives one line with no indentation and
            ' no XML declaration, e.g. "<CadastroEmpresa><EmpNomFantasia>X</EmpNomFantasia>…".
            ' This exact text is what gets hashed.
            varXml = XElement.Parse(varXml).ToString(SaveOptions.DisableFormatting)
            ' LINQ to XML writes a ">" in text as "&gt;". Turning it back makes the hashed text
            ' carry the literal character, and the escaping below turns every ">" into "&gt;"
            ' exactly once.
            varXml = varXml.Replace("&gt;", ">")
            'Gerando o hash da requisição
            Dim varhashgerado As String = GeraHashMD5(varEmpPK, varXml)

            ' ped is the hashed XML escaped to be carried as text inside inv:Documento. Example:
            ' "<a>x</a>" becomes "&lt;a&gt;x&lt;/a&gt;". An existing "&amp;" becomes "&amp;amp;",
            ' so it is still "&amp;" after one level of unescaping.
            Dim ped As String
            ' ped starts as the exact text that was hashed. The digest is taken before any
            ' escaping, so EmpCK covers the plain compact XML rather than the escaped copy placed
            ' in the envelope.
            ped = varXml
            ped = ped.Replace("(?ism)(?<=>)[^a-z|0-9]*(?=<)", "")
            ' This runs before "<" is escaped, so an "&lt;" already present in a value becomes
            ' "&#38;lt;". The next replacement only touches real markup, and this step has no
            ' counterpart in c_Migrate_Cancelamento.
            ped = ped.Replace("&lt;", "&#38;lt;")
            ped = ped.Replace("<", "&lt;")
            ped = ped.Replace(">", "&gt;")
            ped = ped.Replace("&amp;", "&amp;amp;")
            ' "&quot;" entities gain the same extra level as "&amp;", e.g. "&quot;" becomes
            ' "&amp;quot;".
            ped = ped.Replace("&quot;", "&amp;quot;")

            ' The escaped text goes into inv:Documento, with the key as EmpPK and the digest as
            ' EmpCK.
            Dim varEnvelope As String = EscreveEnvelope(varEmpPK, varhashgerado, ped)
            ' ExecutaWS overwrites varEnvelope through ByRef with the response text, or with
            ' exception text when it returns False.
            If ExecutaWS(varEnvelope) = False Then
                Return False
            Else
                varMsg = varEnvelope
                Dim varRet As String = varEnvelope

                ' InStr returns a 1-based position or 0, so any occurrence of success code 100 in
                ' the response counts.
                If InStr(varRet, "<Codigo>100</Codigo>") Then
                    ' Example: for "…<EmpAK>AB12</EmpAK>…", Mid starts 7 characters past the tag
                    ' start (the length of "<EmpAK>") and gives "AB12</EmpAK>…". The next cut
                    ' keeps the text before "</EmpAK>", i.e. "AB12". If the closing tag is
                    ' missing, Mid gets length -1 and throws, so the method returns False.
                    varRet = Mid(varRet, InStr(varRet, "<EmpAK>") + 7, 99999)
                    varRet = Mid(varRet, 1, InStr(varRet, "</EmpAK>") - 1)
                    varEmpresa._ChaveMigrateRet = varRet
                End If
            End If
        Catch ex As Exception
            varMsg = varMsg & "</br>" & ex.Message
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Builds the SOAP 1.1 envelope by plain concatenation. EmpPK, HashGerado and the document are
    ''' inserted as given, so the document must already be escaped as text. EmpCO and Texto are sent
    ''' empty.
    ''' </summary>
    Public Function EscreveEnvelope(ByVal EmpPK As String, ByVal HashGerado As String, ByVal VarXmlDoc As String) As String
        Dim varSoap As String = ""
        varSoap += "<soapenv:Envelope xmlns:soapenv=" & Chr(34) & "http://schemas.xmlsoap.org/soap/envelope/" & Chr(34) & " xmlns:inv=" & Chr(34) & "InvoiCy" & Chr(34) & ">"
        varSoap += "<soapenv:Header/>"
        varSoap += "<soapenv:Body>"
        varSoap += "<inv:recepcao.Execute>"
        varSoap += "<inv:Invoicyrecepcao>"
        varSoap += "<inv:Cabecalho>"
        varSoap += "<inv:EmpPK>" & EmpPK & "</inv:EmpPK>"
        varSoap += "<inv:EmpCK>" & HashGerado & "</inv:EmpCK>"
        varSoap += "<inv:EmpCO></inv:EmpCO>"
        varSoap += "</inv:Cabecalho>"
        varSoap += "<inv:Informacoes>"
        varSoap += "<inv:Texto></inv:Texto>"
        varSoap += "</inv:Informacoes>"
        varSoap += "<inv:Dados>"
        varSoap += "<inv:DadosItem>"
        varSoap += "<inv:Documento>" & VarXmlDoc & "</inv:Documento>"
        varSoap += "<inv:Parametros/>"
        varSoap += "</inv:DadosItem>"
        varSoap += "</inv:Dados>"
        varSoap += "</inv:Invoicyrecepcao>"
        varSoap += "</inv:recepcao.Execute>"
        varSoap += "</soapenv:Body>"
        varSoap += "</soapenv:Envelope>"
        Return varSoap
    End Function
    ''' <summary>
    ''' Posts varSoap and, through ByRef, replaces it with the outcome. On success it holds the
    ''' response body and on an HTTP error response the error body, and both cases return True. When
    ''' it returns False, it holds the exception message plus stack trace.
    ''' </summary>
    Private Function ExecutaWS(ByRef varSoap As String) As Boolean
        Dim varRequisicao As HttpWebRequest
        Dim varRet As String = ""
        Dim varRetErr As String = ""
        Try
            'Cria a requisição de acordo com o Ambiente:
            If varAmbiente = "1" Then
                'Produção:
                varRequisicao = HttpWebRequest.Create("https://web.invoicy.com.br/arecepcao.aspx?WSDL")
            ElseIf varAmbiente = "2" Then
                'Homologação:
                varRequisicao = HttpWebRequest.Create("https://homolog.invoicy.com.br/arecepcao.aspx?wsdl")
            End If
            'Método de envio SEMPRE POST (Exigência do InvoiCy).
            varRequisicao.Method = "POST"
            'Envia a requisição ao webservice.
            Dim requestWriter As Stream = varRequisicao.GetRequestStream()
            ' Closing the writer flushes the envelope into the request stream and closes that
            ' stream. This must finish before GetResponse so the request body is complete.
            Dim sw As New StreamWriter(requestWriter)
            sw.Write(varSoap)
            sw.Close()
            sw.Dispose()
            Try
                'Obtém a resposta.
                Dim respostaReader As WebResponse = varRequisicao.GetResponse
                'Cria um stream para leitura da resposta.
                Dim respostaStream As New StreamReader(respostaReader.GetResponseStream())
                ' The response is trimmed and stripped of line feeds and tabs, while carriage
                ' returns stay. The EmpAK search in the caller runs on this text.
                varRet = respostaStream.ReadToEnd()
                varRet = varRet.Trim()
                varRet = varRet.Replace(vbLf, "")
                varRet = varRet.Replace(vbTab, "")
                respostaStream.Close()
                respostaStream.Dispose()
            Catch ex As WebException
                'Caso ocorra algum erro com a comunicação.
                Dim errResp As HttpWebResponse = DirectCast(ex.Response, HttpWebResponse)
                ' ex.Response is Nothing when no HTTP answer arrived. The exception raised here
                ' then reaches the outer Catch, which makes the method return False.
                Dim respStream As New StreamReader(errResp.GetResponseStream())
                varRet = respStream.ReadToEnd()
                ' Only the raw error body in varRet is copied back to the caller. varRetErr is
                ' overwritten by the outer handler on the False path.
                varRetErr = "Falha na comunicação: " & varRet
                respStream.Close()
                respStream.Dispose()
            End Try
        Catch ex As Exception
            varRetErr = ex.Message & ex.StackTrace
            ' On this path the caller receives the error text instead of a response.
            varSoap = varRetErr
            Return False
        End Try
        varSoap = varRet
        Return True
    End Function

    ''' <summary>
    ''' Returns the MD5 of the UTF-8 bytes of the key followed by the trimmed XML, as 32 lowercase
    ''' hex characters. "x2" pads each byte to two digits, e.g. 10 becomes "0a" and 255 becomes
    ''' "ff".
    ''' </summary>
    Private Function GeraHashMD5(varChaveCliente As String, varXmlDoc As String) As String
        'Cria o cript do hashbox.
        Dim varCript As MD5 = MD5.Create()
        'Gera o hashbox...
        Dim varHashB As Byte() = varCript.ComputeHash(Encoding.UTF8.GetBytes(varChaveCliente & varXmlDoc.Trim()))
        'Cria a string hash para guardar o cálculo.
        Dim varS As New StringBuilder()
        Dim i As Integer
        For i = 0 To varHashB.Length - 1
            varS.Append(varHashB(i).ToString("x2"))
        Next
        Return varS.ToString()
    End Function

End Class

''' <summary>
''' Set VarChaveCliente, VarXmlDoc and VarAmbiente before calling CancelaNotaXml, then read
''' VarSoapRet, VarCodErro and VarDescErro. The instance keeps its state between calls.
''' </summary>
Public Class c_Migrate_Cancelamento
    'Soap:
    Private _varSoap As String
    ''' <summary>
    ''' Key prefixed to the XML in the MD5 digest. The EmpPK sent in the envelope header is a
    ''' separate constant in EnviarRequisição.
    ''' </summary>
    Private _varChaveCliente As String
    ''' <summary>
    ''' Holds the caller's XML, then is overwritten in place with the compacted and escaped text. A
    ''' second CancelaNotaXml call therefore parses already escaped content and ends with code 999.
    ''' </summary>
    Private _varXmlDoc As String
    Private _varAmbiente As String
    ''' <summary>
    ''' Trimmed response body, or the error body after an HTTP error response.
    ''' </summary>
    Private _varSoapRet As String

    'Controle de Exceção:
    Private _varCodErro As Integer
    ''' <summary>
    ''' Message for codes 801 and 999. It is not cleared on success, so text from an earlier failure
    ''' can remain.
    ''' </summary>
    Private _varDescErro As String
    Public Property VarChaveCliente() As String
        Get
            Return _varChaveCliente
        End Get
        Set(value As String)
            _varChaveCliente = value
        End Set
    End Property

    Public Property VarXmlDoc() As String
        Get
            Return _varXmlDoc
        End Get
        Set(value As String)
            _varXmlDoc = value
        End Set
    End Property

    Public Property VarAmbiente() As String
        Get
            Return _varAmbiente
        End Get
        Set(value As String)
            _varAmbiente = value
        End Set
    End Property

    Public ReadOnly Property VarSoapRet() As String
        Get
            Return _varSoapRet
        End Get
    End Property

    ''' <summary>
    ''' 100 after a response was read, 801 after an HTTP error response, 999 after any other
    ''' exception, and 0 before the first send.
    ''' </summary>
    Public ReadOnly Property VarCodErro() As Integer
        Get
            Return _varCodErro
        End Get
    End Property

    Public ReadOnly Property VarDescErro() As String
        Get
            Return _varDescErro
        End Get
    End Property
    ''' <summary>
    ''' Returns the result of EnviarRequisição. True also covers an HTTP error response (code 801),
    ''' so VarCodErro tells the cases apart.
    ''' </summary>
    Public Function CancelaNotaXml() As Boolean
        'Tenta enviar...
        If EnviarRequisição() = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Order matters here: compact, hash, escape, build the envelope, post. The hash must see the
    ''' compact text before it is escaped.
    ''' </summary>
    Private Function EnviarRequisição() As Boolean
        Try
            'Reescreve o XML.
            VarXmlDoc = XElement.Parse(VarXmlDoc).ToString(SaveOptions.DisableFormatting)
            ' Backslashes become "&quot;" before hashing, so the digest covers that replacement.
            VarXmlDoc = VarXmlDoc.Replace("\", "&quot;")
            VarXmlDoc = VarXmlDoc.Replace("&gt;", ">")
            'Gerando o hash da requisição
            Dim varhashgerado As String = GeraHashMD5()
            VarXmlDoc = VarXmlDoc.Replace("(?ism)(?<=>)[^a-z|0-9]*(?=<)", "")
            ' From here the text is escaped for inv:Documento: markup becomes "&lt;"/"&gt;", and
            ' existing "&amp;" and "&quot;" gain one extra "&amp;" level. For example,
            ' "<a>&quot;</a>" ends as "&lt;a&gt;&amp;quot;&lt;/a&gt;".
            VarXmlDoc = VarXmlDoc.Replace("<", "&lt;")
            VarXmlDoc = VarXmlDoc.Replace(">", "&gt;")
            VarXmlDoc = VarXmlDoc.Replace("\", "&quot;")
            VarXmlDoc = VarXmlDoc.Replace("&amp;", "&amp;amp;")
            VarXmlDoc = VarXmlDoc.Replace("&quot;", "&amp;quot;")

            'Chaves Do CancelamentoMigrate
            Dim varEmpPK As String = "SUA_CHAVE_EMPPK"
            'Chama o método para escrever o soap.
            EscreveSoap(varEmpPK, varhashgerado)
            'Executa o WebService...
            If ExecutaWS(_varSoap) = False Then
                ' _varCodErro and _varDescErro were already set by ExecutaWS.
                Return False
            End If
        Catch ex As Exception
            _varCodErro = 999
            _varDescErro = ex.Message & ex.StackTrace
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Same envelope as EscreveEnvelope but without inv:Parametros. It reads the escaped document
    ''' from VarXmlDoc and stores the result in _varSoap for ExecutaWS.
    ''' </summary>
    Public Sub EscreveSoap(ByVal EmpPK As String, ByVal HashGerado As String)
        Dim varSoap As String = ""
        varSoap += "<soapenv:Envelope xmlns:soapenv=" & Chr(34) & "http://schemas.xmlsoap.org/soap/envelope/" & Chr(34) & " xmlns:inv=" & Chr(34) & "InvoiCy" & Chr(34) & ">"
        varSoap += "<soapenv:Header/>"
        varSoap += "<soapenv:Body>"
        varSoap += "<inv:recepcao.Execute>"
        varSoap += "<inv:Invoicyrecepcao>"
        varSoap += "<inv:Cabecalho>"
        varSoap += "<inv:EmpPK>" & EmpPK & "</inv:EmpPK>"
        varSoap += "<inv:EmpCK>" & HashGerado & "</inv:EmpCK>"
        varSoap += "<inv:EmpCO></inv:EmpCO>"
        varSoap += "</inv:Cabecalho>"
        varSoap += "<inv:Informacoes>"
        varSoap += "<inv:Texto></inv:Texto>"
        varSoap += "</inv:Informacoes>"
        varSoap += "<inv:Dados>"
        varSoap += "<inv:DadosItem>"
        varSoap += "<inv:Documento>" & VarXmlDoc & "</inv:Documento>"
        varSoap += "</inv:DadosItem>"
        varSoap += "</inv:Dados>"
        varSoap += "</inv:Invoicyrecepcao>"
        varSoap += "</inv:recepcao.Execute>"
        varSoap += "</soapenv:Body>"
        varSoap += "</soapenv:Envelope>"
        _varSoap = varSoap
    End Sub

    ''' <summary>
    ''' Posts the envelope stored in _varSoap and stores the trimmed response in _varSoapRet. An
    ''' environment other than "1" or "2" leaves the request unset and yields code 999.
    ''' </summary>
    Private Function ExecutaWS(ByVal varSoap As String) As Boolean
        Dim varRequisicao As HttpWebRequest
        Try
            'Cria a requisição de acordo com o Ambiente:
            If _varAmbiente = "1" Then
                'Produção:
                varRequisicao = HttpWebRequest.Create("https://web.invoicy.com.br/arecepcao.aspx?WSDL")
            ElseIf _varAmbiente = "2" Then
                'Homologação:
                varRequisicao = HttpWebRequest.Create("https://homolog.invoicy.com.br/arecepcao.aspx?wsdl")
            End If
            'Método de envio SEMPRE POST (Exigência do InvoiCy).
            varRequisicao.Method = "POST"
            'Envia a requisição ao webservice.
            Dim requestWriter As Stream = varRequisicao.GetRequestStream()
            Dim swr As New StreamWriter(requestWriter)

            ' The writer and then the request stream are closed before GetResponse, so the whole
            ' envelope is sent first.
            swr.Write(_varSoap)
            swr.Close()
            swr.Dispose()
            requestWriter.Close()
            requestWriter.Dispose()

            Try
                'Obtém a resposta.
                Dim respostaReader As WebResponse = varRequisicao.GetResponse
                'Cria um stream para leitura da resposta.
                Dim respostaStream As New StreamReader(respostaReader.GetResponseStream())
                _varSoapRet = respostaStream.ReadToEnd()
                _varSoapRet = _varSoapRet.Trim()
                _varSoapRet = _varSoapRet.Replace("\n", "")
                _varSoapRet = _varSoapRet.Replace("\t", "")

                ' Code 100 only means a response was read; its content is not checked.
                _varCodErro = 100
                respostaStream.Close()
                respostaStream.Dispose()
            Catch ex As WebException
                'Caso ocorra algum erro com a comunicação.
                Dim errResp As HttpWebResponse = DirectCast(ex.Response, HttpWebResponse)
                Dim respStream As New StreamReader(errResp.GetResponseStream())
                _varSoapRet = respStream.ReadToEnd()
                _varDescErro = "Falha na comunicação: " & VarSoapRet
                _varCodErro = 801
                respStream.Close()
                respStream.Dispose()
            End Try
        Catch ex As Exception
            'Gerencia erros da classe:
            _varCodErro = 999
            _varDescErro = ex.Message & ex.StackTrace
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Same digest as in c_Migrate, keyed by _varChaveCliente and using the current VarXmlDoc. It
    ''' must run after compaction and before escaping.
    ''' </summary>
    Private Function GeraHashMD5() As String
        'Cria o cript do hashbox.
        Dim varCript As MD5 = MD5.Create()
        'Gera o hashbox...
        Dim varHashB As Byte() = varCript.ComputeHash(Encoding.UTF8.GetBytes(_varChaveCliente & VarXmlDoc.Trim()))
        'Cria a string hash para guardar o cálculo.
        Dim varS As New StringBuilder()
        Dim i As Integer
        For i = 0 To varHashB.Length - 1
            varS.Append(varHashB(i).ToString("x2"))
        Next
        Return varS.ToString()
    End Function
End Class
