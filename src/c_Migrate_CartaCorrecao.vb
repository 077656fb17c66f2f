' Sends a correction-letter XML document to the InvoiCy reception web service inside a hand-built
' SOAP envelope. The caller sets VarChaveCliente, VarXmlDoc and VarAmbiente, then calls
' CartaCorrecaoXML. That runs EnviarRequisição, which compacts the XML, hashes it with
' GeraHashMD5, escapes it, has EscreveSoap store the envelope in _varSoap, and posts it with
' ExecutaWS. The outcome is read from VarSoapRet, VarCodErro and VarDescErro, which each call
' overwrites. VarXmlDoc is rewritten in place, so after a call it holds the escaped text rather
' than what was set.
Imports System.Text
Imports System.IO
Imports System.Net
Imports System.Xml
Imports System.Security.Cryptography

Public Class c_Migrate_CartaCorrecao

#Region " Declaração de Variáveis "

    ''' <summary>
    ''' Filled by EscreveSoap. ExecutaWS writes this field, which holds the same text
    ''' EnviarRequisição passes it as an argument.
    ''' </summary>
    Private _varSoap As String
    Private _varChaveCliente As String
    Private _varXmlDoc As String
    ''' <summary>
    ''' Compared as a string in ExecutaWS: "1" selects the production endpoint and "2" the
    ''' homologation one.
    ''' </summary>
    Private _varAmbiente As String
    ''' <summary>
    ''' Holds the raw body of either a successful response or an HTTP error response.
    ''' </summary>
    Private _varSoapRet As String

    ''' <summary>
    ''' Set to 100 after a successful response, 801 after an HTTP error response and 999 after any
    ''' other exception; it is 0 on a fresh instance.
    ''' </summary>
    Private _varCodErro As Integer
    Private _varDescErro As String

#End Region

#Region " Getters & Setters "
    Public Property VarChaveCliente As String
        Get
            Return _varChaveCliente
        End Get
        Set(value As String)
            _varChaveCliente = value
        End Set
    End Property

    Public Property VarXmlDoc As String
        Get
            Return _varXmlDoc
        End Get
        Set(value As String)
            _varXmlDoc = value
        End Set
    End Property

    Public Property VarAmbiente As String
        Get
            Return _varAmbiente
        End Get
        Set(value As String)
            _varAmbiente = value
        End Set
    End Property

    Public ReadOnly Property VarSoapRet As String
        Get
            Return _varSoapRet
        End Get
    End Property

    Public ReadOnly Property VarCodErro As Integer
        Get
            Return _varCodErro
        End Get
    End Property

    Public ReadOnly Property VarDescErro As String
        Get
            Return _varDescErro
        End Get
    End Property
#End Region

#Region " Métodos "

    ''' <summary>
    ''' Função principal de envio de Carta de Correção ao WS
    ''' </summary>
    ''' <returns></returns>
    Public Function CartaCorrecaoXML() As Boolean

        ' True also covers an HTTP error answer, which is marked only by VarCodErro 801, so
        ' callers must check VarCodErro and not just this result.
        If EnviarRequisição() Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Metodo padrão de chamada ao WS
    ''' </summary>
    ''' <returns></returns>
    Private Function EnviarRequisição() As Boolean
        ' Any failure before the web call, such as XML that XElement.Parse rejects, returns
        ' False with VarCodErro 999 and the error text in VarDescErro.
        Try
            'XML não pode ter quebras de linha senão dá problema na soma do HASH na hora de enviar
            _varXmlDoc = System.Xml.Linq.XElement.Parse(_varXmlDoc).ToString(System.Xml.Linq.SaveOptions.DisableFormatting)
            ' Turns the serializer's escaped > back into a literal character before hashing, so
            ' the hash sees, for example, "a > b" rather than "a &gt; b".
            _varXmlDoc = _varXmlDoc.Replace("&gt;", ">")

            ' The hash is taken at this point, after compaction and before the escaping below, so
            ' it covers the compact document, not the escaped form placed in the envelope.
            Dim varHashGerado = GeraHashMD5()

            _varXmlDoc = _varXmlDoc.Replace("(?ism)(?<=>)[^a-z|0-9]*(?=<)", "")
            ' The document goes inside inv:Documento as text, so its markup is escaped. These
            ' run before the &amp; step so that the &lt; and &gt; they produce are not escaped
            ' twice.
            _varXmlDoc = _varXmlDoc.Replace("&lt;", "&#38;lt;")
            _varXmlDoc = _varXmlDoc.Replace("<", "&lt;")
            _varXmlDoc = _varXmlDoc.Replace(">", "&gt;")
            ' Existing entities gain one extra level. For example, "A &amp; B" becomes "A
            ' &amp;amp; B", which reads back as "A &amp; B" once the envelope is parsed.
            _varXmlDoc = _varXmlDoc.Replace("&amp;", "&amp;amp;")
            _varXmlDoc = _varXmlDoc.Replace("&quot;", "&amp;quot;")


            ' Sent in the envelope header as inv:EmpPK next to the hash; it is not part of the
            ' hashed text.
            Dim varEmpPK As String = "EMP_PK_PLACEHOLDER"

            EscreveSoap(varEmpPK, varHashGerado)

            ' When this is False, ExecutaWS has already stored the error code and text.
            If Not ExecutaWS(_varSoap) Then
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
    ''' Builds the envelope by plain concatenation with no escaping of its own, so VarXmlDoc must
    ''' already be escaped, as EnviarRequisição leaves it. The result goes into _varSoap instead of
    ''' being returned.
    ''' </summary>
    Sub EscreveSoap(EmpPK As String, HashGerado As String)
        Dim varXmlFinal As String = ""

        varXmlFinal += "<soapenv:Envelope xmlns:soapenv=" & Chr(34) & "http://schemas.xmlsoap.org/soap/envelope/" & Chr(34) & " xmlns:inv=" & Chr(34) & "InvoiCy" & Chr(34) & ">"
        varXmlFinal += "<soapenv:Header/>"
        varXmlFinal += "<soapenv:Body>"
        varXmlFinal += "<inv:recepcao.Execute>"
        varXmlFinal += "<inv:Invoicyrecepcao>"
        varXmlFinal += "<inv:Cabecalho>"
        varXmlFinal += "<inv:EmpPK>" & EmpPK & "</inv:EmpPK>"
        varXmlFinal += "<inv:EmpCK>" & HashGerado & "</inv:EmpCK>"
        varXmlFinal += "<inv:EmpCO></inv:EmpCO>"
        varXmlFinal += "</inv:Cabecalho>"
        varXmlFinal += "<inv:Informacoes>"
        varXmlFinal += "<inv:Texto></inv:Texto>"
        varXmlFinal += "</inv:Informacoes>"
        varXmlFinal += "<inv:Dados>"
        varXmlFinal += "<inv:DadosItem>"
        varXmlFinal += "<inv:Documento>" & VarXmlDoc & "</inv:Documento>"
        varXmlFinal += "</inv:DadosItem>"
        varXmlFinal += "</inv:Dados>"
        varXmlFinal += "</inv:Invoicyrecepcao>"
        varXmlFinal += "</inv:recepcao.Execute>"
        varXmlFinal += "</soapenv:Body>"
        varXmlFinal += "</soapenv:Envelope>"

        _varSoap = varXmlFinal

    End Sub

    Private Function ExecutaWS(varSoap As String) As Boolean
        Try
            Dim webReqSoap As HttpWebRequest

            ' With any other VarAmbiente value no request is created and webReqSoap stays Nothing,
            ' so the next line throws into the outer Catch and the call ends with code 999.
            If _varAmbiente = "1" Then
                'Producao
                webReqSoap = WebRequest.Create("https://web.invoicy.com.br/arecepcao.aspx?WSDL")
            ElseIf _varAmbiente = "2" Then
                'Homologação
                webReqSoap = WebRequest.Create("https://homolog.invoicy.com.br/arecepcao.aspx?wsdl")
            End If

            webReqSoap.Method = "POST"

            Dim requestStream As Stream = webReqSoap.GetRequestStream()

            Dim streamWriter As New StreamWriter(requestStream)
            streamWriter.Write(_varSoap)
            ' Closing the writer flushes the envelope into the request stream before the response
            ' is requested; StreamWriter's default encoding here is UTF-8 without a byte order
            ' mark.
            streamWriter.Close()
            streamWriter.Dispose()

            requestStream.Close()
            requestStream.Dispose()

            Try
                Dim webResponse2 As WebResponse = webReqSoap.GetResponse()
                Dim sr As New StreamReader(webResponse2.GetResponseStream)
                ' Removes outer whitespace, line feeds and tabs; carriage returns inside the body
                ' remain.
                _varSoapRet = sr.ReadToEnd.Trim.Replace(vbLf, "").Replace(vbTab, "")
                _varCodErro = 100
                sr.Close()
                sr.Dispose()
            Catch e As WebException
                ' If the exception carries no response, Myres is Nothing, so reading it throws
                ' into the outer Catch and yields 999 instead of 801.
                Dim Myres As HttpWebResponse = DirectCast(e.Response, HttpWebResponse)
                Dim r = New StreamReader(Myres.GetResponseStream)
                _varSoapRet = r.ReadToEnd

                _varDescErro = "Falha na comunicação: " & VarSoapRet
                ' After this the function still returns True, leaving the failure visible only
                ' through the code.
                _varCodErro = 801
                r.Close()
                r.Dispose()
            End Try
        Catch ex As Exception
            _varCodErro = 999
            _varDescErro = ex.Message & ex.StackTrace
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns the MD5 of the client key followed by the trimmed document, UTF-8 encoded, as 32
    ''' lowercase hex characters. The "x2" format pads each byte to two digits, so byte 10 becomes
    ''' "0a" and byte 255 becomes "ff". A Nothing key adds no text.
    ''' </summary>
    Private Function GeraHashMD5() As String
        Dim md5 As MD5 = MD5.Create()
        Dim varHash As Byte() = md5.ComputeHash(Encoding.UTF8.GetBytes(_varChaveCliente & _varXmlDoc.Trim()))
        Dim varBuilder As StringBuilder = New StringBuilder()
        Dim varI As Integer

        For varI = 0 To varHash.Length - 1
            varBuilder.Append(varHash(varI).ToString("x2"))
        Next

        Return varBuilder.ToString

    End Function

#End Region

End Class
