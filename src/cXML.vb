''' <summary>
''' Conferência de documentos fiscais eletrônicos lidos de arquivo.
''' </summary>
Public Module cXML

    ''' <summary>
    ''' True quando o XML é uma NF-e (com ou sem nfeProc) cuja chave de 44 dígitos confere
    ''' (Verifica_ChaveNFe); varChave recebe a chave, tirada do Id de infNFe sem o prefixo "NFe".
    ''' </summary>
    Public Function Confere_DFe(ByVal varXML As System.Xml.XmlDocument, ByRef varChave As String) As Boolean
        Dim vInfNFe As System.Xml.XmlNode = XML_SelectNode(varXML, "infNFe", 1)
        If IsNothing(vInfNFe) OrElse IsNothing(vInfNFe.Attributes("Id")) Then Return False
        varChave = vInfNFe.Attributes("Id").Value.Replace("NFe", "")
        Return Fiscal_NFe.Verifica_ChaveNFe(varChave)
    End Function

End Module
