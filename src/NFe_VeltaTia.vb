Imports System.Xml

' Documento fiscal (NF-e modelo 55 / NFC-e modelo 65): LeiaXML le o XML autorizado (layout
' publico 4.00: nfeProc/NFe/infNFe e protNFe) para as partes abaixo; GeraNFePDF, GeraNFePDF2 e
' GeraNFCePDF (NFe_VeltaTia.GeracaoPDF.vb) geram o DANFE e o cupom da NFC-e em Conector.Path_DocumentoPDF.
Partial Public Class NFe_VeltaTia

    ''' <summary>
    ''' GeraNFCePDF checks only for LogoCenter, which puts the logo above centred text. Any other
    ''' value uses the left-logo layout.
    ''' </summary>
    Public Enum TipoCabechalhoNFCe
        LogoEsquerdo
        LogoCenter
    End Enum

    ''' <summary>
    ''' Path_DocumentoXML is the default input for LeiaXML. Path_DocumentoPDF is overwritten by
    ''' every GeraNFePDF, GeraNFePDF2 and GeraNFCePDF call.
    ''' </summary>
    Public Class NFeConector
        Public Path_DocumentoXML As String = ""
        Public Path_DocumentoPDF As String = ""
        Public ChaveMigrateComunicacao As String = ""
    End Class

    Public Class NFeConfiguracao
        ''' <summary>
        ''' When this is not empty, it is printed as a phone line in the NFC-e consumer block.
        ''' </summary>
        Public NFCe_ClienteTelefone As String = ""
    End Class

    ''' <summary>
    ''' LeiaXML replaces these objects with new ones on every read. References taken before a read
    ''' keep the old data.
    ''' </summary>
    Public Conector As New NFeConector
    Public NFeConfig As New NFeConfiguracao
    Public NFeEmitente As New NFeEmitente
    Public NFeDestinatario As New NFeDestinatario
    Public NFeIDE As New NFeIDE
    Public NFeProdutos As New List(Of NFeProduto)
    Public NFeTotalizador As New NFeTotalizador

    ' Caminho da imagem do logotipo impresso no cabecalho ("" = sem logo).
    Public PathLogoCliente As String = ""
    ' Deslocamento (em pontos) da margem esquerda do cupom da NFC-e.
    Public MargemEsquerda As Integer = 0

    ' Dados do XML usados so na impressao (protocolo, ambiente, QR Code e pagamentos da NFC-e).
    Private varProtocolo As String = ""
    Private varDataAutorizacao As String = ""
    ''' <summary>
    ''' This holds the tpAmb text. The printers compare it with "2" to add the homologação warnings.
    ''' </summary>
    Private varAmbiente As String = ""
    Private varQRCode As String = ""
    Private varUrlChave As String = ""
    Private varValorTributos As Double = 0.0
    Private varTroco As Double = 0.0
    ''' <summary>
    ''' Each entry pairs the tPag code with vPag, in the XML's detPag order.
    ''' </summary>
    Private varPagamentos As New List(Of KeyValuePair(Of String, Double))

    ''' <summary>
    ''' This is rebuilt on each successful load. XML_Texto needs it, so XML_Texto and XML_Valor work
    ''' only after LeiaXML has loaded a document.
    ''' </summary>
    Private varNS As XmlNamespaceManager

    ''' <summary>
    ''' Le o XML (nfeProc ou NFe) em varPath, ou em Conector.Path_DocumentoXML quando varPath e "".
    ''' Cada leitura recomeca do zero; um arquivo ausente ou invalido deixa o documento vazio
    ''' (sem produtos), sem erro, para quem chama poder tentar de novo.
    ''' </summary>
    Public Sub LeiaXML(ByVal varPath As String)
        ' The reset below happens before loading, so an early exit leaves empty parts instead of
        ' leftovers from the previous document.
        If varPath = "" Then varPath = Conector.Path_DocumentoXML
        NFeEmitente = New NFeEmitente
        NFeDestinatario = New NFeDestinatario
        NFeIDE = New NFeIDE
        NFeProdutos = New List(Of NFeProduto)
        NFeTotalizador = New NFeTotalizador
        varProtocolo = "" : varDataAutorizacao = "" : varAmbiente = "" : varQRCode = "" : varUrlChave = ""
        varValorTributos = 0 : varTroco = 0
        varPagamentos = New List(Of KeyValuePair(Of String, Double))

        Dim vDoc As New XmlDocument
        ' Without a resolver, external DTDs and entities referenced by the file are not fetched.
        vDoc.XmlResolver = Nothing
        Try
            vDoc.Load(varPath)
        Catch ex As Exception
            Exit Sub
        End Try
        varNS = New XmlNamespaceManager(vDoc.NameTable)
        ' Every XPath built by XML_Texto prefixes its element names with this "nfe" prefix.
        varNS.AddNamespace("nfe", "http://www.portalfiscal.inf.br/nfe")

        ' The "//" search finds infNFe whether the root is nfeProc or a bare NFe. If it is
        ' missing, the read ends with empty parts.
        Dim vInf As XmlNode = vDoc.SelectSingleNode("//nfe:NFe/nfe:infNFe", varNS)
        If vInf Is Nothing Then Exit Sub
        ' infNFeSupl (QR code and URL) is a sibling of infNFe, so it is read through the parent
        ' NFe node.
        Dim vNFe As XmlNode = vInf.ParentNode
        ' A bare NFe has no protNFe, so vProt is Nothing and XML_Texto returns "" for protocol,
        ' receipt date and the fallback key.
        Dim vProt As XmlNode = vDoc.SelectSingleNode("//nfe:protNFe/nfe:infProt", varNS)

        '--IDE--------------------------------------------------------------------------------
        If Not vInf.Attributes("Id") Is Nothing Then NFeIDE.ChaveDocumento = vInf.Attributes("Id").Value.Replace("NFe", "")
        If NFeIDE.ChaveDocumento = "" Then NFeIDE.ChaveDocumento = XML_Texto(vProt, "chNFe")
        NFeIDE.TipoDoc = XML_Texto(vInf, "ide/mod")
        NFeIDE.SerieNFe = XML_Texto(vInf, "ide/serie")
        NFeIDE.NumeroNFe = XML_Texto(vInf, "ide/nNF")
        NFeIDE.NaturezaOp = XML_Texto(vInf, "ide/natOp")
        NFeIDE.TipoES = XML_Texto(vInf, "ide/tpNF")
        NFeIDE.FinalidadeNFe = XML_Texto(vInf, "ide/finNFe")
        ' No layout 4.00 o indicador de pagamento fica em pag/detPag; antes ficava em ide.
        NFeIDE.IndPagamento = XML_Texto(vInf, "ide/indPag")
        ' When ide has no indPag, the value is taken from the first detPag that has one.
        If NFeIDE.IndPagamento = "" Then NFeIDE.IndPagamento = XML_Texto(vInf, "pag/detPag/indPag")
        NFeIDE.InformacoesComplementares = XML_Texto(vInf, "infAdic/infCpl")
        ' dhEmi traz o fuso ("2024-03-15T10:20:30-03:00"): vale a hora local escrita no XML.
        Dim vData As String = XML_Texto(vInf, "ide/dhEmi")
        ' A date-only dEmi parses to midnight of that day. If neither date exists, DataHoraEmissao
        ' keeps its default Date value.
        If vData = "" Then vData = XML_Texto(vInf, "ide/dEmi")
        If vData <> "" Then NFeIDE.DataHoraEmissao = DateTimeOffset.Parse(vData, Globalization.CultureInfo.InvariantCulture).DateTime
        varAmbiente = XML_Texto(vInf, "ide/tpAmb")

        '--Emitente---------------------------------------------------------------------------
        NFeEmitente.CNPJ = XML_Texto(vInf, "emit/CNPJ")
        ' An emitter that is a person has CPF instead of CNPJ, and it is stored in the same field.
        If NFeEmitente.CNPJ = "" Then NFeEmitente.CNPJ = XML_Texto(vInf, "emit/CPF")
        NFeEmitente.Nome = XML_Texto(vInf, "emit/xNome")
        NFeEmitente.NomeFantasia = XML_Texto(vInf, "emit/xFant")
        NFeEmitente.End_Rua = XML_Texto(vInf, "emit/enderEmit/xLgr")
        NFeEmitente.End_Numero = XML_Texto(vInf, "emit/enderEmit/nro")
        NFeEmitente.End_Complemento = XML_Texto(vInf, "emit/enderEmit/xCpl")
        NFeEmitente.End_Bairro = XML_Texto(vInf, "emit/enderEmit/xBairro")
        NFeEmitente.CodigoMunicipio = XML_Texto(vInf, "emit/enderEmit/cMun")
        NFeEmitente.Municipio = XML_Texto(vInf, "emit/enderEmit/xMun")
        NFeEmitente.UF = XML_Texto(vInf, "emit/enderEmit/UF")
        NFeEmitente.CEP = XML_Texto(vInf, "emit/enderEmit/CEP")
        NFeEmitente.Pais = XML_Texto(vInf, "emit/enderEmit/xPais")
        NFeEmitente.Telefone = XML_Texto(vInf, "emit/enderEmit/fone")
        NFeEmitente.InscricaoEstadual = XML_Texto(vInf, "emit/IE")
        NFeEmitente.InscricaoMunicipal = XML_Texto(vInf, "emit/IM")
        NFeEmitente.CRT = XML_Texto(vInf, "emit/CRT")

        '--Destinatario-----------------------------------------------------------------------
        NFeDestinatario.CPF = XML_Texto(vInf, "dest/CNPJ")
        ' The CPF field receives whichever exists first, in this order: CNPJ, CPF, idEstrangeiro.
        If NFeDestinatario.CPF = "" Then NFeDestinatario.CPF = XML_Texto(vInf, "dest/CPF")
        If NFeDestinatario.CPF = "" Then NFeDestinatario.CPF = XML_Texto(vInf, "dest/idEstrangeiro")
        NFeDestinatario.Nome = XML_Texto(vInf, "dest/xNome")
        NFeDestinatario.InscricaoEstadual = XML_Texto(vInf, "dest/IE")
        NFeDestinatario.Logradouro = XML_Texto(vInf, "dest/enderDest/xLgr")
        NFeDestinatario.Numero = XML_Texto(vInf, "dest/enderDest/nro")
        NFeDestinatario.Bairro = XML_Texto(vInf, "dest/enderDest/xBairro")
        NFeDestinatario.CEP = XML_Texto(vInf, "dest/enderDest/CEP")
        NFeDestinatario.CodigoMunicipio = XML_Texto(vInf, "dest/enderDest/cMun")
        NFeDestinatario.Municipio = XML_Texto(vInf, "dest/enderDest/xMun")
        NFeDestinatario.UF = XML_Texto(vInf, "dest/enderDest/UF")

        '--Produtos---------------------------------------------------------------------------
        For Each vDet As XmlNode In vInf.SelectNodes("nfe:det", varNS)
            ' One NFeProduto is added per det, in document order. Missing numeric tags become 0
            ' through XML_Valor.
            Dim vProd As New NFeProduto
            vProd.CodigoProduto = XML_Texto(vDet, "prod/cProd")
            vProd.CodigoBarras = XML_Texto(vDet, "prod/cEAN")
            vProd.Descricao = XML_Texto(vDet, "prod/xProd")
            vProd.NCM = XML_Texto(vDet, "prod/NCM")
            vProd.CFOP = XML_Texto(vDet, "prod/CFOP")
            vProd.Unidade = XML_Texto(vDet, "prod/uCom")
            vProd.Quantidade = XML_Valor(vDet, "prod/qCom")
            vProd.ValorUnitario = XML_Valor(vDet, "prod/vUnCom")
            vProd.ValorTotal = XML_Valor(vDet, "prod/vProd")
            vProd.Desconto = XML_Valor(vDet, "prod/vDesc")
            vProd.Frete = XML_Valor(vDet, "prod/vFrete")
            vProd.OutrasDespesas = XML_Valor(vDet, "prod/vOutro")
            ' When indTot is absent, the class default "1" is kept.
            If XML_Texto(vDet, "prod/indTot") <> "" Then vProd.indTot = XML_Texto(vDet, "prod/indTot")

            ' ICMS: um unico grupo (ICMS00, ICMS10 ... ICMSSN102 ...); CST = origem + CST/CSOSN.
            vProd.CST = XML_Texto(vDet, "imposto/ICMS/*/orig") & XML_Texto(vDet, "imposto/ICMS/*/CST") & XML_Texto(vDet, "imposto/ICMS/*/CSOSN")
            ' The "*" step matches whatever ICMS group is present, taking the first. Origin "0"
            ' with CST "00" gives "000", and origin "0" with CSOSN "102" gives "0102".
            vProd.ICMS_Normal_BaseValor = XML_Valor(vDet, "imposto/ICMS/*/vBC")
            vProd.ICMS_Normal_Perc = XML_Valor(vDet, "imposto/ICMS/*/pICMS")
            vProd.ICMS_Normal_ValorICMS = XML_Valor(vDet, "imposto/ICMS/*/vICMS")
            vProd.ICMS_Desonerado = XML_Valor(vDet, "imposto/ICMS/*/vICMSDeson")
            vProd.ICMS_ST_BaseValor = XML_Valor(vDet, "imposto/ICMS/*/vBCST")
            vProd.ICMS_ST_Perc = XML_Valor(vDet, "imposto/ICMS/*/pICMSST")
            vProd.ICMS_ST_ValorICMS = XML_Valor(vDet, "imposto/ICMS/*/vICMSST")
            vProd.ICMS_ST_ValorRetido = XML_Valor(vDet, "imposto/ICMS/*/vICMSSTRet")
            vProd.ICMS_FCPST = XML_Valor(vDet, "imposto/ICMS/*/vFCPST")
            ' IPI is read only from IPITrib, so other IPI groups leave ValorIPI at 0.
            vProd.ValorIPI = XML_Valor(vDet, "imposto/IPI/IPITrib/vIPI")

            ' As with ICMS, "*" takes whichever PIS or COFINS group exists. Groups without vBC or
            ' an aliquota give 0.
            vProd.CSTPIS = XML_Texto(vDet, "imposto/PIS/*/CST")
            vProd.BasePIS = XML_Valor(vDet, "imposto/PIS/*/vBC")
            vProd.AliquotaPIS = XML_Valor(vDet, "imposto/PIS/*/pPIS")
            vProd.ValorPIS = XML_Valor(vDet, "imposto/PIS/*/vPIS")
            vProd.CSTCofins = XML_Texto(vDet, "imposto/COFINS/*/CST")
            vProd.BaseCofins = XML_Valor(vDet, "imposto/COFINS/*/vBC")
            vProd.AliquotaCofins = XML_Valor(vDet, "imposto/COFINS/*/pCOFINS")
            vProd.ValorCofins = XML_Valor(vDet, "imposto/COFINS/*/vCOFINS")
            NFeProdutos.Add(vProd)
        Next

        '--Totais-----------------------------------------------------------------------------
        NFeTotalizador.BaseICMS = XML_Valor(vInf, "total/ICMSTot/vBC")
        ' The totals come from ICMSTot as written in the XML, not from summing the items. Missing
        ' tags become 0.
        NFeTotalizador.ValorICMS = XML_Valor(vInf, "total/ICMSTot/vICMS")
        NFeTotalizador.BaseICMSSubs = XML_Valor(vInf, "total/ICMSTot/vBCST")
        NFeTotalizador.ValorICMSSubs = XML_Valor(vInf, "total/ICMSTot/vST")
        NFeTotalizador.ValorFCPST = XML_Valor(vInf, "total/ICMSTot/vFCPST")
        NFeTotalizador.ValorProdutos = XML_Valor(vInf, "total/ICMSTot/vProd")
        NFeTotalizador.ValorFrete = XML_Valor(vInf, "total/ICMSTot/vFrete")
        NFeTotalizador.ValorSeguro = XML_Valor(vInf, "total/ICMSTot/vSeg")
        NFeTotalizador.ValorDesconto = XML_Valor(vInf, "total/ICMSTot/vDesc")
        NFeTotalizador.ValorIPI = XML_Valor(vInf, "total/ICMSTot/vIPI")
        NFeTotalizador.ValorOutrasDespesas = XML_Valor(vInf, "total/ICMSTot/vOutro")
        NFeTotalizador.ValorTotalNota = XML_Valor(vInf, "total/ICMSTot/vNF")
        ' vTotTrib is kept for the NFC-e, which prints it only when greater than zero.
        varValorTributos = XML_Valor(vInf, "total/ICMSTot/vTotTrib")

        '--Pagamentos, protocolo e QR Code----------------------------------------------------
        For Each vPag As XmlNode In vInf.SelectNodes("nfe:pag/nfe:detPag", varNS)
            ' The code is kept as text so Forma_Pagamento can translate it at print time.
            varPagamentos.Add(New KeyValuePair(Of String, Double)(XML_Texto(vPag, "tPag"), XML_Valor(vPag, "vPag")))
        Next
        varTroco = XML_Valor(vInf, "pag/vTroco")
        varProtocolo = XML_Texto(vProt, "nProt")
        ' The receipt date is kept as text and formatted only when printed, by Data_Autorizacao.
        varDataAutorizacao = XML_Texto(vProt, "dhRecbto")
        ' A document without infNFeSupl (usual for model 55) leaves both strings empty.
        ' GeraNFCePDF then skips the QR code and prints no URL.
        varQRCode = XML_Texto(vNFe, "infNFeSupl/qrCode")
        varUrlChave = XML_Texto(vNFe, "infNFeSupl/urlChave")
    End Sub

    ' Texto do primeiro no em vCaminho ("ide/nNF"; "*" vale qualquer grupo), ou "" se faltar.
    Private Function XML_Texto(ByVal vNode As XmlNode, ByVal vCaminho As String) As String
        If vNode Is Nothing Then Return ""
        Dim vXPath As String = ""
        For Each vParte As String In vCaminho.Split("/"c)
            If vXPath <> "" Then vXPath &= "/"
            If vParte = "*" Then vXPath &= "*" Else vXPath &= "nfe:" & vParte
        Next
        Dim vAchado As XmlNode = vNode.SelectSingleNode(vXPath, varNS)
        If vAchado Is Nothing Then Return ""
        Return vAchado.InnerText.Trim
    End Function

    ' Valor decimal do XML (sempre com ponto), ou 0 se faltar.
    Private Function XML_Valor(ByVal vNode As XmlNode, ByVal vCaminho As String) As Double
        ' The invariant culture parses "1234.56" as 1234.56 whatever the machine's regional
        ' settings. An absent or empty tag returns 0.
        Dim vTexto As String = XML_Texto(vNode, vCaminho)
        If vTexto = "" Then Return 0.0
        Return Double.Parse(vTexto, Globalization.CultureInfo.InvariantCulture)
    End Function

End Class

''' <summary>
''' LeiaXML creates a new instance on each read and fills the fields from ide, the Id and infCpl.
''' </summary>
Public Class NFeIDE
    Public ChaveDocumento As String = ""
    Public TipoDoc As String = ""
    Public SerieNFe As String = ""
    Public NumeroNFe As String = ""
    Public DataHoraEmissao As Date
    Public TipoES As String = ""
    Public NaturezaOp As String = ""
    Public FinalidadeNFe As String = ""
    Public IndPagamento As String = ""
    Public InformacoesComplementares As String = ""
    Public Referencia_TipoDoc As String = ""
    Public Referencia_Numero As String = ""
End Class

''' <summary>
''' CPF may hold a CNPJ or a foreign id as well, depending on which tag LeiaXML found first.
''' </summary>
Public Class NFeDestinatario
    Public _Codigo As String = ""
    Public CPF As String = ""
    Public Nome As String = ""
    Public InscricaoEstadual As String = ""
    Public Logradouro As String = ""
    Public Numero As String = ""
    Public Bairro As String = ""
    Public CEP As String = ""
    Public CodigoMunicipio As String = ""
    Public Municipio As String = ""
    Public UF As String = ""
End Class

''' <summary>
''' Each instance is one det of the XML. Numbers default to 0 and indTot to "1" when the tags are
''' absent.
''' </summary>
Public Class NFeProduto
    Public TipoItem As String = ""
    Public CodigoProduto As String = ""
    Public CodigoBarras As String = ""
    Public Descricao As String = ""
    Public NCM As String = ""
    Public CFOP As String = ""
    Public Unidade As String = ""
    Public Quantidade As Double = 0.0
    Public ValorUnitario As Double = 0.0
    Public ValorTotal As Double = 0.0
    Public Desconto As Double = 0.0
    Public Frete As Double = 0.0
    Public OutrasDespesas As Double = 0.0
    Public indTot As String = "1"
    Public CST As String = ""
    Public ICMS_Normal_BaseValor As Double = 0.0
    Public ICMS_Normal_Perc As Double = 0.0
    Public ICMS_Normal_ValorICMS As Double = 0.0
    Public ICMS_Desonerado As Double = 0.0
    Public ICMS_ST_BaseValor As Double = 0.0
    Public ICMS_ST_Perc As Double = 0.0
    Public ICMS_ST_ValorICMS As Double = 0.0
    Public ICMS_ST_ValorRetido As Double = 0.0
    Public ICMS_FCPST As Double = 0.0
    Public ValorIPI As Double = 0.0
    Public CSTPIS As String = ""
    Public BasePIS As Double = 0.0
    Public AliquotaPIS As Double = 0.0
    Public ValorPIS As Double = 0.0
    Public CSTCofins As String = ""
    Public BaseCofins As Double = 0.0
    Public AliquotaCofins As Double = 0.0
    Public ValorCofins As Double = 0.0
End Class

''' <summary>
''' The values are copied from total/ICMSTot, and the DANFE and cupom print them without
''' recomputing.
''' </summary>
Public Class NFeTotalizador
    Public BaseICMS As Double = 0.0
    Public ValorICMS As Double = 0.0
    Public BaseICMSSubs As Double = 0.0
    Public ValorICMSSubs As Double = 0.0
    Public ValorFCPST As Double = 0.0
    Public ValorProdutos As Double = 0.0
    Public ValorFrete As Double = 0.0
    Public ValorSeguro As Double = 0.0
    Public ValorDesconto As Double = 0.0
    Public ValorIPI As Double = 0.0
    Public ValorOutrasDespesas As Double = 0.0
    Public ValorTotalNota As Double = 0.0
End Class
