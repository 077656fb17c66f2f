' Holds the pieces for sending an XML document to the InvoiCy reception service. EnviaNotaXml
' passes its Conector to EnviarRequisicao and returns that result, which as written is True.
' EscreveSoap wraps varXmlDoc in the same SOAP envelope layout with the given EmpPK and hash, and
' keeps the result in VarSoap. GeraHashMD5 gives the lowercase hex MD5 of varChaveCliente followed
' by the trimmed varXmlDoc.
Imports System.Text
Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography

Public Class c_Migrate_Envio_NFSe

#Region " Declaração de Variáveis "

    Private varChaveCliente As String
    Private varXmlDoc As String
    Private varAmbiente As String

    Private VarSoap As String
    Private VarSoapRet As String

    Private varCodRetorno As Integer
    Private varDescRetorno As String
#End Region

#Region " Métodos "

    ''' <summary>
    ''' Função principal de envio de XML ao WS
    ''' </summary>
    ''' <returns></returns>
    Public Function EnviaNotaXml(ByRef varConector As Conector) As Boolean

        If EnviarRequisicao(varConector) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Metodo padrao de chamada ao WS
    ''' </summary>
    ''' <returns></returns>
    Private Function EnviarRequisicao(ByRef varConector As Conector) As Boolean

        Return True
    End Function

    ''' <summary>
    ''' Inserts varXmlDoc exactly as it stands, so any escaping its markup needs inside
    ''' inv:Documento must already have been done. The envelope is stored in VarSoap, not returned.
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
        varXmlFinal += "<inv:Documento>" & varXmlDoc & "</inv:Documento>"
        varXmlFinal += "</inv:DadosItem>"
        varXmlFinal += "</inv:Dados>"
        varXmlFinal += "</inv:Invoicyrecepcao>"
        varXmlFinal += "</inv:recepcao.Execute>"
        varXmlFinal += "</soapenv:Body>"
        varXmlFinal += "</soapenv:Envelope>"

        VarSoap = varXmlFinal

    End Sub

    Private Function ExecutaWS(varSoapEnvio As String) As Boolean

        Return True

    End Function

    ''' <summary>
    ''' Trim is called on varXmlDoc, so a Nothing document throws, while a Nothing key only adds no
    ''' text. The "x2" format gives 32 lowercase hex characters, so byte 255 becomes "ff".
    ''' </summary>
    Private Function GeraHashMD5() As String
        Dim md5 As MD5 = MD5.Create()
        Dim varHash As Byte() = md5.ComputeHash(Encoding.UTF8.GetBytes(varChaveCliente & varXmlDoc.Trim()))
        Dim varBuilder As StringBuilder = New StringBuilder()
        Dim varI As Integer

        For varI = 0 To varHash.Length - 1
            varBuilder.Append(varHash(varI).ToString("x2"))
        Next

        Return varBuilder.ToString

    End Function

#End Region

End Class
