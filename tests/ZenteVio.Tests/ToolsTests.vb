Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports ZenteVio.My.MyProject

' Ferramentas: balanças e integrações (f_Balancas_Cad), reparo do banco, envio de dados e cópias.
' As linhas gravadas por estes testes usam códigos começados por 6.
Public Class ToolsTests

    Private Shared Sub Clica(ByVal varBotao As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varBotao, {EventArgs.Empty})
    End Sub

    Private Shared Sub Entra()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        Forms.f_Principal.lblUsuarioCod.Text = "001"
        Forms.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
    End Sub

    ' KW: as NFC-e do dia, em <KW-PathD>\NFCEPROC\<CNPJ>\<data> (nfeProc sem namespace, como o KW grava e o
    ' código lê), viram vendas do PDV KW com seus itens.
    <Fact>
    Public Sub KW_importa_as_NFCe_da_pasta_do_dia()
        Entra()
        Dim varNumero As String = New Random().Next(600000, 699999).ToString
        Dim varChave As String = "3526121122233300018165001000" & varNumero & "1000" & varNumero
        Consulta("Delete from produtos Where CodigoProduto = '609992'; Insert into produtos (CodigoProduto, Descricao, PrecoVenda, Unidade, Ativo) values ('609992', 'QUEIJO KW', 39.9, 'KG', '1')")
        ' Uma pasta com letra de disco, como a padrão C:\KW: sob o Mono fica na pasta de trabalho.
        BancoDados.Config_VeltaTia("KW-PathD", "C:\KW" & varNumero, False, True, "*", "")
        Dim varDia As String = Path.Combine("C:", "KW" & varNumero, "NFCEPROC", AFuncoes.Somente_Numero(varVG_Empresa.CNPJ), Format(Date.Now, "yyyy-MM-dd"))
        Directory.CreateDirectory(varDia)
        File.WriteAllText(Path.Combine(varDia, varChave & "-procNFe.xml"),
            "<nfeProc versao='4.00'><NFe xmlns='http://www.portalfiscal.inf.br/nfe'><infNFe versao='4.00' Id='NFe" & varChave & "'>" &
            "<ide><nNF>" & varNumero & "</nNF><serie>1</serie><dhEmi>" & Format(Date.Now, "yyyy-MM-dd") & "T10:00:00-03:00</dhEmi><tpNF>1</tpNF></ide>" &
            "<det nItem='1'><prod><cProd>609992</cProd><cEAN>SEM GTIN</cEAN><xProd>QUEIJO KW</xProd><NCM>04069000</NCM><CFOP>5102</CFOP><uCom>KG</uCom><qCom>0.5000</qCom><vUnCom>39.90</vUnCom><vProd>19.95</vProd></prod>" &
            "<imposto><ICMS><ICMSSN102><orig>0</orig><CSOSN>102</CSOSN></ICMSSN102></ICMS></imposto></det>" &
            "<total><ICMSTot><vBC>0.00</vBC><vICMS>0.00</vICMS><vNF>19.95</vNF></ICMSTot></total></infNFe></NFe></nfeProc>")
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_Balancas_Cad = Forms.f_Balancas_Cad
            varTela.Show()
            Clica(varTela.cmdKWVendas)
            Dim varVenda As DataTable = Consulta("Select Id_Chave, TotalVenda from vendac Where N_ChaveNFCe = @p0", varChave)
            Assert.Equal(19.95, CDbl(varVenda.Rows(0)("TotalVenda")))
            Assert.Equal(0.5, CDbl(Consulta("Select Quantidade from vendai Where Id_Referencia = @p0", "VDC-" & varVenda.Rows(0)("Id_Chave").ToString).Rows(0)(0)))
            varTela.Close()
        End Using
    End Sub

End Class
