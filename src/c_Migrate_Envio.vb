' Sends an XML document to the InvoiCy reception web service inside a hand-built SOAP envelope.
' The caller sets VarChaveCliente, VarXmlDoc and VarAmbiente and calls EnviaNotaXml.
' EnviarRequisicao compacts the XML, hashes it with GeraHashMD5, escapes it, has EscreveSoap store
' the envelope in _VarSoap, and posts it with ExecutaWS. The result is read from VarSoapRet,
' VarCodErro and VarDescErro. VarXmlDoc is rewritten in place during the call, so afterwards it
' holds the escaped text.
Imports System.Net
Imports System.Text
Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography

Public Class c_Migrate_Envio

#Region " Declaração de Variáveis "


    ''' <summary>
    ''' Must be declared before the two fields that read from it, because field initializers run in
    ''' declaration order; if it came later, construction would throw when those fields read from
    ''' Nothing.
    ''' </summary>
    Dim _Conector As New Conector


    ''' <summary>
    ''' Declared without a type, so it is an Object. It starts with the connector's SoapEnvio value
    ''' and is replaced by EscreveSoap.
    ''' </summary>
    Dim _VarSoap = _Conector.SoapEnvio


    Private _varChaveCliente As String
    Private _varXmlDoc As String
    Private _varAmbiente As String

    ''' <summary>
    ''' Also an Object. VarSoapRet converts it to String on read, and it keeps the connector's
    ''' SoapRetorno value until ExecutaWS receives an answer.
    ''' </summary>
    Dim _VarSoapRet = _Conector.SoapRetorno

    ''' <summary>
    ''' Set to 100 after a successful response, 801 after an HTTP error response and 999 after
    ''' another exception in ExecutaWS; failures caught in EnviarRequisicao leave it unchanged.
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
    Public ReadOnly Property VarSoapRet As String
        Get
            Return _VarSoapRet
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

#End Region

#Region " Métodos "

    ''' <summary>
    ''' Função principal de envio de XML ao WS
    ''' </summary>
    ''' <returns></returns>
    Public Function EnviaNotaXml() As Boolean

        ' False covers parse failures, HTTP error responses and other exceptions alike, so
        ' VarCodErro tells them apart where it was set.
        If EnviarRequisicao() Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Metodo padrão de chamada ao WS
    ''' </summary>
    ''' <returns></returns>
    Private Function EnviarRequisicao() As Boolean
        Try
            'XML não pode ter quebras de linha senão dá problema na soma do HASH na hora de enviar
            VarXmlDoc = System.Xml.Linq.XElement.Parse(VarXmlDoc).ToString(System.Xml.Linq.SaveOptions.DisableFormatting)
            VarXmlDoc = VarXmlDoc.Replace("&gt;", ">")

            ' The hash is taken before escaping, over the compact document with literal >
            ' characters.
            Dim varHashGerado = GeraHashMD5()

            VarXmlDoc = VarXmlDoc.Replace("(?ism)(?<=>)[^a-z|0-9]*(?=<)", "")
            ' Existing entities gain one extra level. For example, "A &amp; B" becomes "A
            ' &amp;amp; B", which reads back as "A &amp; B" once the envelope is parsed.
            VarXmlDoc = VarXmlDoc.Replace("&", "&amp;")
            ' The document goes inside inv:Documento as text, so its markup is escaped. These
            ' run after the &amp; step so that the &lt; and &gt; they produce are not escaped
            ' twice.
            VarXmlDoc = VarXmlDoc.Replace("<", "&lt;")
            ' For example, "<infNFe>" becomes "&lt;infNFe&gt;", which the envelope's parser reads
            ' back as the original tag text.
            VarXmlDoc = VarXmlDoc.Replace(">", "&gt;")

            ' Sent in the envelope header as inv:EmpPK next to the hash; it is not part of the
            ' hashed text.
            Dim varEmpPK As String = "EMP_PK_PLACEHOLDER"

            EscreveSoap(varEmpPK, varHashGerado)

            ' When this is False, ExecutaWS has already stored the code and text.
            If Not ExecutaWS(_VarSoap) Then
                Return False
            End If

        Catch ex As Exception
            ' Returns False without setting VarCodErro or VarDescErro, so after, for example, a
            ' parse failure they keep their previous values, which are 0 and Nothing on a fresh
            ' instance.
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Concatenates VarXmlDoc as it stands, so it must already be escaped. The envelope replaces
    ''' _VarSoap instead of being returned.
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

        _VarSoap = varXmlFinal

    End Sub

    ''' <summary>
    ''' Returns True only after a successful response sets code 100. An HTTP error response returns
    ''' False with 801, and any other exception returns False with 999.
    ''' </summary>
    Private Function ExecutaWS(varSoap As String) As Boolean
        Try
            Dim webReqSoap As HttpWebRequest

            ' With a VarAmbiente other than "1" or "2", webReqSoap stays Nothing and the next line
            ' throws into the outer Catch, giving 999.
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
            streamWriter.Write(_VarSoap)
            streamWriter.Close()
            streamWriter.Dispose()

            requestStream.Close()
            requestStream.Dispose()

            Try
                Using webResponse2 As WebResponse = webReqSoap.GetResponse()
                    Using sr As New StreamReader(webResponse2.GetResponseStream)
                        ' Removes outer whitespace, line feeds and tabs; carriage returns inside
                        ' the body remain.
                        _VarSoapRet = sr.ReadToEnd.Trim.Replace(vbLf, "").Replace(vbTab, "")
                        _varCodErro = 100
                        sr.Close()
                        sr.Dispose()
                    End Using
                End Using
            Catch e As WebException
                ' If the exception has no response, Myres is Nothing and reading it throws into
                ' the outer Catch, giving 999 instead of 801.
                Dim Myres As HttpWebResponse = DirectCast(e.Response, HttpWebResponse)
                Dim r = New StreamReader(Myres.GetResponseStream)
                _VarSoapRet = r.ReadToEnd

                _varDescErro = "Falha na comunicação: " & VarSoapRet
                _varCodErro = 801
                r.Close()
                r.Dispose()
                Return False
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
    ''' lowercase hex characters; for example, byte 10 becomes "0a".
    ''' </summary>
    Private Function GeraHashMD5() As String
        Dim md5 As MD5 = MD5.Create()
        Dim varHash As Byte() = md5.ComputeHash(Encoding.UTF8.GetBytes(_varChaveCliente & VarXmlDoc.Trim()))
        Dim varBuilder As StringBuilder = New StringBuilder()
        Dim varI As Integer

        For varI = 0 To varHash.Length - 1
            varBuilder.Append(varHash(varI).ToString("x2"))
        Next

        Return varBuilder.ToString

    End Function

#End Region

End Class
