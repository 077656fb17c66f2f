Imports ZenteVio.My.MyProject
' Valor por extenso dos recibos (AFuncoes.Numero_Extenso_Moeda, usado em f_ContasR_Add e f_Vendas_Add).
Public Class FiscalScreensTests

    <Fact>
    Public Sub Valor_por_extenso_com_reais_e_centavos()
        ' For 1234.56 there is no "UM" before MIL, units join with "E", and reais and centavos are
        ' separated by a comma.
        Assert.Equal("MIL DUZENTOS E TRINTA E QUATRO REAIS, CINQUENTA E SEIS CENTAVOS", AFuncoes.Numero_Extenso_Moeda(1234.56))
    End Sub

    <Fact>
    Public Sub Valor_por_extenso_no_singular_redondo_e_sem_reais()
        ' Singular forms are used for 1, 100 is "CEM" with no centavos part, millions join
        ' thousands with "E", and 0.5 has no reais part.
        Assert.Equal("UM REAL, UM CENTAVO", AFuncoes.Numero_Extenso_Moeda(1.01))
        Assert.Equal("CEM REAIS", AFuncoes.Numero_Extenso_Moeda(100))
        Assert.Equal("DOIS MILHÕES E CEM MIL REAIS", AFuncoes.Numero_Extenso_Moeda(2100000))
        Assert.Equal("CINQUENTA CENTAVOS", AFuncoes.Numero_Extenso_Moeda(0.5))
    End Sub

    ' Documentos fiscais: XMLs no leiaute 4.00 (ide sem indPag, Id antes de versao, pag com detPag)
    ' importados pelo botão da SPED (NF-e) e conferidos contra as vendas (NFC-e).
    <Fact>
    Public Sub XML_do_leiaute_4_importado_e_conferido()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Inicia_Programa()
        ' Removes items and sales from earlier runs by the invoice numbers used below, items first
        ' while their sales still exist for the subquery.
        Consulta("delete from vendai where Id_Referencia in (select concat('VDC-', Id_Chave) from vendac where N_NFe = '500060' or N_CupomFiscal = '500061')")
        Consulta("delete from vendac where N_NFe = '500060' or N_CupomFiscal = '500061'")
        ' Placeholders: {0} is the model digit (mod 55 or 65), {1} is the number suffix (nNF
        ' 500060 or 500061), {2} is the digit in cNF and Id, {3} is vST and {4} is vNF. The NFC-e
        ' gets vST 5.00 and vNF 35.00 over the same vProd 30.00.
        Dim varIde As String = "<nfeProc xmlns='http://www.portalfiscal.inf.br/nfe' versao='4.00'><NFe><infNFe Id='NFe35261211222333000181{0}50010005000{1}15000006{2}7' versao='4.00'>" &
            "<ide><cUF>35</cUF><cNF>5000006{2}</cNF><natOp>Venda</natOp><mod>{0}5</mod><serie>1</serie><nNF>5000{1}</nNF><dhEmi>2026-12-11T09:00:00-03:00</dhEmi><tpNF>1</tpNF></ide>" &
            "<dest><CPF>52998224725</CPF><xNome>CONSUMIDOR FISCAL 6</xNome></dest>" &
            "<det nItem='1'><prod><cProd>500101</cProd><xProd>PRODUTO FISCAL 5A</xProd><CFOP>5102</CFOP><uCom>UN</uCom><qCom>2.0000</qCom><vUnCom>15.00</vUnCom><vProd>30.00</vProd></prod><imposto><ICMS><ICMSSN102><orig>0</orig><CSOSN>102</CSOSN></ICMSSN102></ICMS></imposto></det>" &
            "<total><ICMSTot><vBC>0.00</vBC><vICMS>0.00</vICMS><vST>{3}</vST><vProd>30.00</vProd><vDesc>0.00</vDesc><vNF>{4}</vNF></ICMSTot></total>" &
            "<pag><detPag><tPag>01</tPag><vPag>30.00</vPag></detPag></pag></infNFe></NFe></nfeProc>"
        Dim varPasta As String = Path.Combine(Path.GetTempPath(), "fiscal6-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(varPasta)
        Dim varNFe As String = Path.Combine(varPasta, "nfe-500060.xml"), varNFCe As String = Path.Combine(varPasta, "nfce-500061.xml")
        File.WriteAllText(varNFe, String.Format(varIde, "5", "60", "0", "0.00", "30.00"))
        File.WriteAllText(varNFCe, String.Format(varIde, "6", "61", "1", "5.00", "35.00"))
        Dim varPatchSave As String = BancoDados.Config_VeltaTia("NFe-PatchSave", "", False, False, "*", "")
        ' Points NFe-PatchSave at the temp folder during the import; Finally restores it.
        BancoDados.Config_VeltaTia("NFe-PatchSave", varPasta, False, True, "*", "")
        Try
            Using r As New Respostas(Windows.Forms.DialogResult.Yes)
                Dim varTela As f_NotasFiscais = Forms.f_NotasFiscais
                ' The NF-e goes through the private Processa_XML, the path the SPED button takes.
                varTela.GetType.GetMethod("Processa_XML", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(varTela, {varNFe})
                varTela.Verifica_XML_BD(varNFCe)
                ' Importada de novo (com ST no total), acha a venda que a primeira gravou e não a repete.
                varTela.Verifica_XML_BD(varNFCe)
                varTela.Close()
            End Using
        Finally
            BancoDados.Config_VeltaTia("NFe-PatchSave", varPatchSave, False, True, "*", "")
            Directory.Delete(varPasta, True)
        End Try
        Dim varVenda As DataRow = Consulta("select * from vendac where N_NFe = '500060'").Rows(0)
        Assert.Equal("NFe-35261211222333000181550010005000601500000607", varVenda("N_ChaveNFe"))
        ' TotalVenda is 30 for the NF-e.
        Assert.Equal(30.0, CDbl(varVenda("TotalVenda")))
        ' The second import must find the sale saved by the first, leaving one sale with one item.
        Assert.Equal(1, Consulta("select * from vendac where N_CupomFiscal = '500061'").Rows.Count)
        varVenda = Consulta("select * from vendac where N_CupomFiscal = '500061'").Rows(0)
        ' The NFC-e key is stored with an "NFCe-" prefix, and its series lands in NumeroSerie.
        Assert.Equal("NFCe-35261211222333000181650010005000611500000617", varVenda("N_ChaveNFCe"))
        Assert.Equal("1", varVenda("NumeroSerie"))
        Assert.Equal(1, Consulta("select * from vendai where Id_Referencia = @p0", "VDC-" & varVenda("Id_Chave").ToString).Rows.Count)
    End Sub

End Class
