' Documento fiscal: leitura do XML autorizado (NF-e/NFC-e) e geracao do DANFE e do cupom da NFC-e.
Public Class NFeModelTests

    ''' <summary>
    ''' {0} appears twice, in the access key inside the Id and in &lt;mod&gt;, so formatting with
    ''' "55" gives a matching NF-e and "65" an NFC-e. Item 1 has ICMS00 and PIS; item 2 uses CSOSN
    ''' 500 and has no PIS. vNF 110,00 is vProd 115,00 minus vDesc 5,00, and the payment of 120,00
    ''' leaves 10,00 in change.
    ''' </summary>
    Private Const XMLNFe As String = "<nfeProc xmlns='http://www.portalfiscal.inf.br/nfe' versao='4.00'><NFe><infNFe Id='NFe35240311222333000181{0}0010000001231000001234' versao='4.00'>" &
        "<ide><natOp>Venda</natOp><mod>{0}</mod><serie>1</serie><nNF>123</nNF><dhEmi>2024-03-15T10:20:30-03:00</dhEmi><tpNF>1</tpNF><tpAmb>2</tpAmb><finNFe>1</finNFe></ide>" &
        "<emit><CNPJ>11222333000181</CNPJ><xNome>Loja Exemplo Ltda</xNome><enderEmit><xLgr>Rua A</xLgr><nro>100</nro><xBairro>Centro</xBairro><cMun>3550308</cMun><xMun>Sao Paulo</xMun><UF>SP</UF><CEP>01001000</CEP></enderEmit><IE>111222333444</IE><CRT>3</CRT></emit>" &
        "<dest><CPF>11144477735</CPF><xNome>Cliente Exemplo</xNome><enderDest><xLgr>Av. B</xLgr><nro>2</nro><xBairro>Jardim</xBairro><cMun>3304557</cMun><xMun>Rio de Janeiro</xMun><UF>RJ</UF></enderDest></dest>" &
        "<det nItem='1'><prod><cProd>000040</cProd><cEAN>SEM GTIN</cEAN><xProd>Parafuso sextavado 10mm</xProd><NCM>73181500</NCM><CFOP>5102</CFOP><uCom>CX</uCom><qCom>2.0000</qCom><vUnCom>50.00</vUnCom><vProd>100.00</vProd><vDesc>5.00</vDesc></prod>" &
        "<imposto><ICMS><ICMS00><orig>0</orig><CST>00</CST><vBC>95.00</vBC><pICMS>12.00</pICMS><vICMS>11.40</vICMS></ICMS00></ICMS><PIS><PISAliq><CST>01</CST><vBC>95.00</vBC><pPIS>1.65</pPIS><vPIS>1.57</vPIS></PISAliq></PIS></imposto></det>" &
        "<det nItem='2'><prod><cProd>000041</cProd><xProd>Porca</xProd><CFOP>5405</CFOP><uCom>UN</uCom><qCom>10</qCom><vUnCom>1.50</vUnCom><vProd>15.00</vProd></prod>" &
        "<imposto><ICMS><ICMSSN500><orig>1</orig><CSOSN>500</CSOSN></ICMSSN500></ICMS></imposto></det>" &
        "<total><ICMSTot><vBC>95.00</vBC><vICMS>11.40</vICMS><vProd>115.00</vProd><vDesc>5.00</vDesc><vNF>110.00</vNF></ICMSTot></total>" &
        "<pag><detPag><indPag>1</indPag><tPag>01</tPag><vPag>120.00</vPag></detPag><vTroco>10.00</vTroco></pag><infAdic><infCpl>Pedido 4567</infCpl></infAdic></infNFe>" &
        "<infNFeSupl><qrCode>https://nfce.exemplo/qrcode?p=1</qrCode><urlChave>https://nfce.exemplo/consulta</urlChave></infNFeSupl></NFe>" &
        "<protNFe versao='4.00'><infProt><nProt>135240000012345</nProt><dhRecbto>2024-03-15T10:21:00-03:00</dhRecbto></infProt></protNFe></nfeProc>"

    ''' <summary>
    ''' Writes the XML to a unique temp file and hands its path back through varPath, so the caller
    ''' can delete it, then reads it. With an empty argument, LeiaXML reads the file set in
    ''' Conector.Path_DocumentoXML.
    ''' </summary>
    Private Function Le(ByVal varModelo As String, ByRef varPath As String) As NFe_VeltaTia
        varPath = Path.Combine(Path.GetTempPath(), "NFeModel-" & Guid.NewGuid().ToString("N") & ".xml")
        File.WriteAllText(varPath, String.Format(XMLNFe, varModelo))
        Dim varNFe As New NFe_VeltaTia
        varNFe.Conector.Path_DocumentoXML = varPath
        varNFe.LeiaXML("")
        Return varNFe
    End Function

    <Fact>
    Public Sub LeiaXML_le_as_partes_da_NFe_autorizada()
        Dim varPath As String = ""
        Dim varNFe As NFe_VeltaTia = Le("55", varPath)
        Try
            ' The key is the Id without its "NFe" prefix, with the model code 55 inside it.
            Assert.Equal("35240311222333000181550010000001231000001234", varNFe.NFeIDE.ChaveDocumento)
            Assert.Equal("55", varNFe.NFeIDE.TipoDoc)
            Assert.Equal("123", varNFe.NFeIDE.NumeroNFe)
            ' In this XML, indPag exists only under pag/detPag, so IndPagamento is taken from
            ' there.
            Assert.Equal("1", varNFe.NFeIDE.IndPagamento)
            ' Date equality compares ticks, so the expected value is the clock time exactly as
            ' written in dhEmi, with the -03:00 offset not applied.
            Assert.Equal(New Date(2024, 3, 15, 10, 20, 30), varNFe.NFeIDE.DataHoraEmissao)
            Assert.Equal("11222333000181", varNFe.NFeEmitente.CNPJ)
            Assert.Equal("3550308", varNFe.NFeEmitente.CodigoMunicipio)
            Assert.Equal("11144477735", varNFe.NFeDestinatario.CPF)
            Assert.Equal(2, varNFe.NFeProdutos.Count)
            ' CST = origem + CST, ou origem + CSOSN no Simples.
            Assert.Equal("000", varNFe.NFeProdutos(0).CST)
            ' Worked example: orig 1 plus CSOSN 500 gives "1500", while item 1 gives orig 0 plus
            ' CST 00, which is "000".
            Assert.Equal("1500", varNFe.NFeProdutos(1).CST)
            Assert.Equal(2.0, varNFe.NFeProdutos(0).Quantidade)
            Assert.Equal(11.4, varNFe.NFeProdutos(0).ICMS_Normal_ValorICMS)
            Assert.Equal("01", varNFe.NFeProdutos(0).CSTPIS)
            ' ValorTotalNota is vNF (110,00), not the products' sum vProd (115,00).
            Assert.Equal(110.0, varNFe.NFeTotalizador.ValorTotalNota)

            ' Arquivo que falta: o documento fica vazio, sem erro (quem chama tenta de novo).
            varNFe.LeiaXML(varPath & ".falta")
            ' Reading a missing file also clears what the previous read left, so the same object
            ' must not keep the first document's products or key.
            Assert.Equal(0, varNFe.NFeProdutos.Count)
            Assert.Equal("", varNFe.NFeIDE.ChaveDocumento)
        Finally
            File.Delete(varPath)
        End Try
    End Sub

    <Fact>
    Public Sub GeraNFePDF2_grava_o_DANFE_no_caminho_dado()
        Dim varPath As String = ""
        Dim varNFe As NFe_VeltaTia = Le("55", varPath)
        Dim varPDF As String = varPath & ".pdf"
        Try
            varNFe.GeraNFePDF2(varPDF)
            ' The path passed in is stored in Conector.Path_DocumentoPDF.
            Assert.Equal(varPDF, varNFe.Conector.Path_DocumentoPDF)
            ' A PDF file begins with "%PDF"; that is the only part of the content checked.
            Assert.Equal("%PDF", File.ReadAllText(varPDF).Substring(0, 4))
        Finally
            File.Delete(varPath)
            File.Delete(varPDF)
        End Try
    End Sub

    <Fact>
    Public Sub GeraNFCePDF_grava_o_cupom_ao_lado_do_XML()
        Dim varPath As String = ""
        Dim varNFe As NFe_VeltaTia = Le("65", varPath)
        Try
            varNFe.NFeDestinatario.Nome = "Cliente da venda"
            varNFe.MargemEsquerda = 10
            ' No output path is passed here, so the coupon is written beside the XML with the
            ' extension changed to .pdf.
            varNFe.GeraNFCePDF(NFe_VeltaTia.TipoCabechalhoNFCe.LogoCenter, False)
            Assert.Equal(Path.ChangeExtension(varPath, ".pdf"), varNFe.Conector.Path_DocumentoPDF)
            Assert.Equal("%PDF", File.ReadAllText(varNFe.Conector.Path_DocumentoPDF).Substring(0, 4))
        Finally
            File.Delete(varPath)
            ' The PDF path is built the same way as in the assertion, so the file is removed even
            ' if that assertion fails.
            File.Delete(Path.ChangeExtension(varPath, ".pdf"))
        End Try
    End Sub

End Class
