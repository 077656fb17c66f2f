Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

' Compras, estoque, consultas de vendas e balanças: cada tarefa pela tela que o programa abre e
' pelos seus próprios tratadores. As linhas criadas aqui usam códigos começando com 6.
Public Class StockJobsTests

    Private Shared ReadOnly varSorte As New Random

    ' As telas como o programa as abre (instâncias padrão de My.Forms).
    Private ReadOnly Property Telas As ZenteVio.My.MyProject.MyForms
        Get
            Return ZenteVio.My.MyProject.Forms
        End Get
    End Property

    Private Shared Sub Prepara()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
    End Sub

    ' Chama um tratador ou rotina privada da tela, como o clique ou a tecla fariam.
    Private Shared Function Chama(ByVal varTela As Object, ByVal varNome As String, ParamArray varArgs() As Object) As Object
        Dim varMetodo As MethodInfo = varTela.GetType.GetMethod(varNome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Return varMetodo.Invoke(varTela, varArgs)
    End Function

    ' Fornecedor e produto próprios deste teste (códigos 6xxxxx), com o código de barras do XML.
    Private Shared Sub Cadastra_Fornecedor_Produto(ByVal varCodigo As String, ByVal varCNPJ As String, ByVal varEAN As String)
        Consulta("Delete from clientes Where Codigo = @p0; Insert into clientes (Codigo, Nome, CPF, UF, TipoCF) values (@p0, @p1, @p2, 'SP', '|C0||F1|');", varCodigo, "FORNECEDOR " & varCodigo, varCNPJ)
        Consulta("Delete from produtos Where CodigoProduto = @p0; Insert into produtos (CodigoProduto, Descricao, Unidade, CodigoBarras, PrecoVenda, Margem, TipoItem, EstQuantidade_000001, MCusto_NotaFiscalGeral) values (@p0, @p1, 'UN', @p2, 20, 50, '00', 10, 8);", varCodigo, "PRODUTO " & varCodigo, "|" & varEAN & "|")
    End Sub

    ' Uma NF-e 4.00 de compra (leiaute público), do fornecedor para a empresa 1.
    Private Shared Function XML_Compra(ByVal varNF As String, ByVal varCNPJEmit As String, ByVal varCProd As String, ByVal varEAN As String, ByVal varQtd As String, ByVal varUnit As String, ByVal varTotal As String, ByVal varVenc As String) As String
        Dim varArquivo As String = Path.Combine(Path.GetTempPath, "compra-" & varNF & ".xml")
        File.WriteAllText(varArquivo,
"<?xml version=""1.0"" encoding=""UTF-8""?>
<nfeProc xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""4.00""><NFe><infNFe Id=""NFe35261261000000000100550010000" & varNF & "1000000010"" versao=""4.00"">
<ide><cUF>35</cUF><cNF>00000001</cNF><natOp>VENDA</natOp><mod>55</mod><serie>1</serie><nNF>" & varNF & "</nNF><dhEmi>2026-12-01T10:00:00-03:00</dhEmi><tpNF>1</tpNF><idDest>1</idDest><cMunFG>3550308</cMunFG><tpImp>1</tpImp><tpEmis>1</tpEmis><cDV>0</cDV><tpAmb>2</tpAmb><finNFe>1</finNFe><indFinal>0</indFinal><indPres>9</indPres><procEmi>0</procEmi><verProc>1</verProc></ide>
<emit><CNPJ>" & varCNPJEmit & "</CNPJ><xNome>DISTRIBUIDORA SEIS LTDA</xNome><xFant>SEIS</xFant><enderEmit><xLgr>RUA SEIS</xLgr><nro>6</nro><xBairro>CENTRO</xBairro><cMun>3550308</cMun><xMun>SAO PAULO</xMun><UF>SP</UF><CEP>01001000</CEP><cPais>1058</cPais><xPais>BRASIL</xPais><fone>1155550600</fone></enderEmit><IE>111111111111</IE><CRT>3</CRT></emit>
<dest><CNPJ>11222333000181</CNPJ><xNome>EMPRESA TESTE LTDA</xNome><enderDest><xLgr>RUA TESTE</xLgr><nro>100</nro><xBairro>CENTRO</xBairro><cMun>3550308</cMun><xMun>SAO PAULO</xMun><UF>SP</UF></enderDest><indIEDest>9</indIEDest></dest>
<det nItem=""1""><prod><cProd>" & varCProd & "</cProd><cEAN>" & varEAN & "</cEAN><xProd>ITEM DO FORNECEDOR " & varCProd & "</xProd><NCM>22021000</NCM><CFOP>5102</CFOP><uCom>UN</uCom><qCom>" & varQtd & "</qCom><vUnCom>" & varUnit & "</vUnCom><vProd>" & varTotal & "</vProd><cEANTrib>" & varEAN & "</cEANTrib><uTrib>UN</uTrib><qTrib>" & varQtd & "</qTrib><vUnTrib>" & varUnit & "</vUnTrib><indTot>1</indTot></prod>
<imposto><ICMS><ICMS00><orig>0</orig><CST>00</CST><modBC>3</modBC><vBC>" & varTotal & "</vBC><pICMS>18.00</pICMS><vICMS>0.00</vICMS></ICMS00></ICMS><PIS><PISAliq><CST>01</CST><vBC>" & varTotal & "</vBC><pPIS>1.65</pPIS><vPIS>0.00</vPIS></PISAliq></PIS><COFINS><COFINSAliq><CST>01</CST><vBC>" & varTotal & "</vBC><pCOFINS>7.60</pCOFINS><vCOFINS>0.00</vCOFINS></COFINSAliq></COFINS></imposto></det>
<total><ICMSTot><vBC>" & varTotal & "</vBC><vICMS>0.00</vICMS><vProd>" & varTotal & "</vProd><vNF>" & varTotal & "</vNF></ICMSTot></total>
<cobr><fat><nFat>" & varNF & "</nFat><vOrig>" & varTotal & "</vOrig><vLiq>" & varTotal & "</vLiq></fat><dup><nDup>001</nDup><dVenc>" & varVenc & "</dVenc><vDup>" & varTotal & "</vDup></dup></cobr>
</infNFe></NFe></nfeProc>")
        Return varArquivo
    End Function

    ' 19. Entrada de compra pelo XML do fornecedor: grava fiscalc/fiscali, dá entrada no estoque e
    ' passa o vencimento para o contas a pagar.
    <Fact>
    Public Sub Compra_pelo_XML_grava_a_nota_da_entrada_no_estoque_e_abre_o_contas_a_pagar()
        Prepara()
        Dim varNF As String = CStr(varSorte.Next(100000, 999999))
        Cadastra_Fornecedor_Produto("600001", "61.000.000/0001-06", "7890000600016")
        Dim varXML As String = XML_Compra(varNF, "61000000000106", "F-01", "7890000600016", "12.0000", "5.0000000000", "60.00", "2027-01-15")

        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_Compras_Add = Telas.f_Compras_Add
            varTela.Show()
            varTela.ofd1.FileName = varXML
            ' cmdXML: o arquivo escolhido em ofd1 é lido e a nota conferida.
            Chama(varTela, "Processa_XML", varXML)
            Chama(varTela, "Procura_NF_Ja_Gravada", True)

            Assert.Equal("600001", varTela.txtCliente.Text)
            Assert.Equal("600001", varTela.grdProd.Rows(0).Cells("CodigoProduto").Value)
            Assert.Equal(60.0, CDbl(varTela.lblTotalFinal.Text))
            Assert.Equal("60,00", varTela.grdVencimentos.Rows(0).Cells("Valor").Value)

            varTela.cmdGravar.PerformClick()

            Dim varNota As DataTable = Consulta("Select * from fiscalc Where TipoOperacao = 'Compra' and CodigoParticipante = '600001' and NumeroNFe = @p0", varNF)
            Assert.Equal(1, varNota.Rows.Count)
            Assert.Equal(60.0, CDbl(varNota.Rows(0)("TotalNotaFiscal")))
            Dim varItens As DataTable = Consulta("Select * from fiscali Where Id_Referencia = @p0", "NFC-" & varNota.Rows(0)("Id_Chave").ToString)
            Assert.Equal(1, varItens.Rows.Count)
            Assert.Equal(12.0, CDbl(varItens.Rows(0)("Quantidade")))
            Assert.Equal(22.0, CDbl(Consulta("Select EstQuantidade_000001 from produtos Where CodigoProduto = '600001'").Rows(0)(0)))
            Assert.Equal(1, Consulta("Select * from produtos_fornecedores Where CodigoFornecedor = '600001' and CodigoProdutoFornecedor = 'F-01'").Rows.Count)

            ' O vencimento da nota segue para o contas a pagar.
            Assert.Equal("NF-" & varNF, Telas.f_ContasP_Add.txtDocumento.Text)
            Assert.Equal("15/01/2027", Telas.f_ContasP_Add.grdVencimentos.Rows(0).Cells(3).Value)
            Telas.f_ContasP_Add.Close()
            varTela.Close()
        End Using
    End Sub

End Class
