Imports System.Globalization
Imports System.Threading

' Emissão pelo conector PN: a resposta em Saida (ou o erro em Entrada\erros) lida por
' Fiscal_NFe.Verifica_Retorno e os dados do documento autorizado lidos por XML_DadosNF.
Public Class FiscalNFeTests

    Private Const XMLNFCe As String = "<nfeProc xmlns='http://www.portalfiscal.inf.br/nfe' versao='4.00'><NFe><infNFe Id='NFe43261211222333000181650010000001231123456780' versao='4.00'>" &
        "<ide><cUF>43</cUF><cNF>12345678</cNF><natOp>Venda</natOp><mod>65</mod><serie>1</serie><nNF>123</nNF><dhEmi>2026-12-14T10:20:30-03:00</dhEmi><tpNF>1</tpNF></ide>" &
        "<dest><CPF>11144477735</CPF></dest><total><ICMSTot><vBC>10.00</vBC><vICMS>1.70</vICMS><vProd>100.00</vProd><vDesc>9.50</vDesc><vNF>90.50</vNF></ICMSTot></total></infNFe></NFe>" &
        "<protNFe versao='4.00'><infProt><nProt>143260000012345</nProt></infProt></protNFe></nfeProc>"

    Private Function Pasta() As String
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Dim varPasta As String = Path.Combine(Path.GetTempPath(), "Conector-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(varPasta, "Saida"))
        Directory.CreateDirectory(Path.Combine(varPasta, "Entrada", "erros"))
        Fiscal_NFe.varVGPastaMigrate = varPasta & Path.DirectorySeparatorChar
        Return varPasta
    End Function

    <Fact>
    Public Sub NFCe_autorizada_e_lida_da_resposta_do_conector()
        Dim varPasta As String = Pasta()
        Try
            Dim varXML As String = Path.Combine(varPasta, "NFCe-000123-1.xml")
            File.WriteAllText(varXML, XMLNFCe)
            ' Outra resposta na Saida não encerra a espera deste documento.
            File.WriteAllText(Path.Combine(varPasta, "Saida", "a.xml"), "<Documento><DocModelo>65</DocModelo><DocNumero>999</DocNumero></Documento>")
            File.WriteAllText(Path.Combine(varPasta, "Saida", "b.xml"), "<Documento><DocModelo>65</DocModelo><DocNumero>123</DocNumero><Situacao><SitCodigo>100</SitCodigo><SitDescricao>Autorizado o uso</SitDescricao></Situacao><CaminhoXML>" & varXML & "</CaminhoXML></Documento>")

            Dim varNumero As String = "000123", varPath As String = "NFCe-000123-1.xml", varCodigo As String = "", varArquivo As String = "", varMensagem As String = ""
            Assert.True(Fiscal_NFe.Verifica_Retorno(varNumero, 10, varPath, "", varCodigo, varArquivo, False, varMensagem, ""))
            Assert.Equal("100", varCodigo)
            Assert.Equal(varXML, varPath)

            ' A resposta leva ao XML do documento pelo CaminhoXML.
            Dim varData As String = "", varNF As String = "", varSerie As String = "", varChave As String = "", varProd As String = "", varTotal As String = ""
            Dim varDest As String = "", varBase As String = "", varICMS As String = "", varES As String = "", varCNF As String = "", varProt As String = ""
            Fiscal_NFe.XML_DadosNF(varArquivo, varData, varNF, varSerie, varChave, varProd, varTotal, varDest, varBase, varICMS, varES, varCNF, varProt)
            Assert.Equal(New Date(2026, 12, 14, 10, 20, 30), CDate(varData))
            Assert.Equal("000123", varNF)
            Assert.Equal("1", varSerie)
            Assert.Equal("43261211222333000181650010000001231123456780", varChave)
            Assert.Equal(100.0, CDbl(varProd))
            Assert.Equal(90.5, CDbl(varTotal))
            Assert.Equal("11144477735", varDest)
            Assert.Equal(1.7, CDbl(varICMS))
            Assert.Equal("S", varES)
            Assert.Equal("12345678", varCNF)
            Assert.Equal("143260000012345", varProt)
        Finally
            Directory.Delete(varPasta, True)
        End Try
    End Sub

    <Fact>
    Public Sub Erro_do_conector_para_o_pedido_encerra_com_117()
        Dim varPasta As String = Pasta()
        Try
            File.WriteAllText(Path.Combine(varPasta, "Entrada", "erros", "Cons-NFCe-000042-1.xml"), "Nenhum documento localizado na base de dados")
            Dim varNumero As String = "42", varPath As String = "Cons-NFCe-000042-1.xml", varCodigo As String = "", varArquivo As String = "", varMensagem As String = ""
            Assert.False(Fiscal_NFe.Verifica_Retorno(varNumero, 10, varPath, "", varCodigo, varArquivo, False, varMensagem, ""))
            Assert.Equal("117", varCodigo)
            Assert.Equal("Documento não localizado na base de dados da Sefaz.", varMensagem)
            ' O erro é renomeado para não ser lido de novo.
            Assert.Empty(Directory.GetFiles(Path.Combine(varPasta, "Entrada", "erros"), "*.xml"))
        Finally
            Directory.Delete(varPasta, True)
        End Try
    End Sub

    <Fact>
    Public Sub Sem_resposta_o_pedido_sai_da_Entrada_no_tempo_limite()
        Dim varPasta As String = Pasta()
        Try
            File.WriteAllText(Path.Combine(varPasta, "Entrada", "NFe-000777.xml"), "<Envio/>")
            Dim varNumero As String = "000777", varPath As String = "NFe-000777.xml", varCodigo As String = "", varArquivo As String = "", varMensagem As String = ""
            Assert.False(Fiscal_NFe.Verifica_Retorno(varNumero, 1, varPath, "", varCodigo, varArquivo, False, varMensagem, ""))
            Assert.Equal("", varCodigo)
            Assert.False(File.Exists(Path.Combine(varPasta, "Entrada", "NFe-000777.xml")))
        Finally
            Directory.Delete(varPasta, True)
        End Try
    End Sub

End Class
