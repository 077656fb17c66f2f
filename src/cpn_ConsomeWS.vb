Imports System.IO
Imports System.Net
Imports System.Xml

''' <summary>
''' Cliente SOAP simples: envia XMLe (o elemento da operação, com o namespace do serviço) dentro de
''' um envelope SOAP 1.1 por POST ao serviço de URLWSDL e deixa a resposta em SoapRetXML.
''' </summary>
Public Class cpn_ConsomeWS

    Public URLWSDL As String = ""
    Public XMLe As String = ""
    Public SoapRetXML As XmlDocument

    ''' <summary>
    ''' True quando o serviço respondeu. SoapRetXML recebe o XML do resultado: o conteúdo do
    ''' elemento ...Result quando ele vem como texto XML, ou a resposta inteira nos demais casos.
    ''' Falha de rede ou resposta de erro devolve False.
    ''' </summary>
    Public Function ExecutaWSe() As Boolean
        SoapRetXML = Nothing
        Try
            'Operação e namespace (SOAPAction) vêm do elemento de XMLe
            Dim varOperacao As New XmlDocument
            varOperacao.LoadXml(XMLe)
            Dim varNS As String = varOperacao.DocumentElement.NamespaceURI
            Dim varAction As String = varNS & IIf(varNS.EndsWith("/"), "", "/") & varOperacao.DocumentElement.LocalName

            Dim varSoap As String = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & "?>" &
                "<soap:Envelope xmlns:soap=" & Chr(34) & "http://schemas.xmlsoap.org/soap/envelope/" & Chr(34) & ">" &
                "<soap:Body>" & XMLe & "</soap:Body></soap:Envelope>"

            'O serviço atende no endereço do WSDL sem o "?WSDL"
            Dim varURL As String = URLWSDL
            If varURL.Contains("?") Then varURL = varURL.Substring(0, varURL.IndexOf("?"))

            Dim varRequisicao As HttpWebRequest = HttpWebRequest.Create(varURL)
            varRequisicao.Method = "POST"
            varRequisicao.ContentType = "text/xml; charset=utf-8"
            varRequisicao.Headers.Add("SOAPAction", Chr(34) & varAction & Chr(34))
            Using sw As New StreamWriter(varRequisicao.GetRequestStream(), New Text.UTF8Encoding(False))
                sw.Write(varSoap)
            End Using

            Dim varRet As New XmlDocument
            Using varResposta As WebResponse = varRequisicao.GetResponse()
                Using sr As New StreamReader(varResposta.GetResponseStream())
                    varRet.LoadXml(sr.ReadToEnd())
                End Using
            End Using

            'Resultado que vem como texto XML dentro de <Operacao>Result
            Dim varResult As XmlNode = XML_SelectNode(varRet, varOperacao.DocumentElement.LocalName & "Result", 1)
            If Not IsNothing(varResult) AndAlso varResult.ChildNodes.Count = 1 AndAlso varResult.FirstChild.NodeType = XmlNodeType.Text AndAlso varResult.InnerText.TrimStart.StartsWith("<") Then
                Dim varInterno As New XmlDocument
                varInterno.LoadXml(varResult.InnerText)
                SoapRetXML = varInterno
            Else
                SoapRetXML = varRet
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
