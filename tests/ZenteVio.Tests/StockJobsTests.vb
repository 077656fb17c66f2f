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

    ' Programa ligado ao banco e o usuário 001 entrado, como f_Login deixa f_Principal.
    Private Sub Prepara()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        Telas.f_Principal.lblUsuarioCod.Text = "001"
        Telas.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
    End Sub

    ' Chama um tratador ou rotina privada da tela, como o clique ou a tecla fariam.
    Private Shared Function Chama(ByVal varTela As Object, ByVal varNome As String, ParamArray varArgs() As Object) As Object
        Dim varMetodo As MethodInfo = varTela.GetType.GetMethod(varNome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Return varMetodo.Invoke(varTela, varArgs)
    End Function

    ' Clique num botão da tela (o OnClick do próprio botão, mesmo em aba que não está à vista).
    Private Shared Sub Clica(ByVal varBotao As Button)
        GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varBotao, {EventArgs.Empty})
    End Sub

    ' Uma venda já gravada (vendac, vendai, pagamentos) do cliente 6xxxxx na data dada.
    Private Shared Function Grava_Venda(ByVal varCliente As String, ByVal varData As Date, ByVal varProduto As String, ByVal varQtd As Double, ByVal varTotal As Double, ByVal varPgto As String, Optional ByVal varSituacao As String = "1") As String
        Dim varChave As String = "6" & CStr(varSorte.Next(10000000, 99999999))
        Consulta("Insert into vendac (Id_Chave, CodigoLoja, CodigoCliente, NomeCliente, CodigoVendedor, CodigoTipoVenda, DataOperacao, Data, DataIND, HoraTXT, Situacao, SituacaoNF, TotalVenda, N_ChaveNFCe) values (@p0, '000001', @p1, @p2, '001', '001', @p3, @p3, @p4, '10:00:00', @p5, '00', @p6, '')",
                 varChave, varCliente, "CLIENTE " & varCliente, Format(varData, "yyyy-MM-dd"), Format(varData, "yyyyMMdd"), varSituacao, varTotal)
        Consulta("Insert into vendai (Id_Chave, Id_Referencia, Item, CodigoProduto, Descricao, Quantidade, ValorUnitario, Subtotal, TipoES, Unidade) values (@p0, @p1, 1, @p2, 'PRODUTO', @p3, @p4, @p4, 'S', 'UN')",
                 varChave & "1", "VDC-" & varChave, varProduto, varQtd, varTotal)
        Consulta("Insert into pagamentos (Id_Chave, Id_Referencia, CodigoLoja, CodigoPagamento, DescricaoPagamento, Valor, DataIND, DataMovimento, OrigemPagamento) values (@p0, @p1, '000001', @p2, @p3, @p4, @p5, @p6, 'Venda')",
                 varChave & "2", "VDC-" & varChave, varPgto, If(varPgto = "Din", "Dinheiro", "Cartão Visa"), varTotal, Format(varData, "yyyyMMdd"), Format(varData, "yyyy-MM-dd"))
        Return varChave
    End Function

    ' Cliente 6xxxxx próprio destes testes.
    Private Shared Sub Cadastra_Cliente(ByVal varCodigo As String)
        Consulta("Delete from clientes Where Codigo = @p0; Insert into clientes (Codigo, Nome, CPF, UF, TipoCF) values (@p0, @p1, '', 'SP', '|C1|');", varCodigo, "CLIENTE " & varCodigo)
    End Sub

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

    ' 27. Operações realizadas: o filtro por cliente lista a venda e a exclusão a marca como excluída.
    <Fact>
    Public Sub Operacoes_realizadas_filtram_pelo_cliente_e_excluem_a_venda()
        Prepara()
        Cadastra_Cliente("600020")
        Dim varChave As String = Grava_Venda("600020", Date.Today, "600001", 2, 40, "Din")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_Vendas_ConsE = Telas.f_Vendas_ConsE
            varTela.Show()
            varTela.cmdDataIni.Checked = False
            varTela.cmdDataFim.Checked = False
            varTela.txtCliente.Text = "600020"
            Chama(varTela, "txtCliente_LostFocus", varTela.txtCliente, EventArgs.Empty)
            Assert.Equal(1, varTela.grdDet.Rows.Count)
            Assert.Equal(40.0, CDbl(varTela.LblTotalDia.Text))

            varTela.grdDet.CurrentCell = varTela.grdDet.Rows(0).Cells("Id")
            Clica(varTela.cmdExcluir)
            Assert.Equal("4", Consulta("Select Situacao from vendac Where Id_Chave = @p0", varChave).Rows(0)(0).ToString)
            varTela.Close()
        End Using
    End Sub

    ' 28. Resumo do dia (Meu dia): vendas do dia por grupo de produtos.
    <Fact>
    Public Sub Resumo_do_dia_soma_as_vendas_por_grupo()
        Prepara()
        Dim varDia As New Date(2036, 6, 16)
        Consulta("Delete from produtos_grupos Where Codigo = '611'; Insert into produtos_grupos (Codigo, Descricao) values ('611', 'GRUPO SEIS');")
        Cadastra_Fornecedor_Produto("600030", "", "7890000600030")
        Consulta("Update produtos set Grupo = '611' Where CodigoProduto = '600030'")
        Consulta("Delete vendai from vendai join vendac on vendai.Id_Referencia = concat('VDC-', vendac.Id_Chave) Where vendac.DataOperacao = @p0; Delete from vendac Where DataOperacao = @p0", Format(varDia, "yyyy-MM-dd"))
        Grava_Venda("600020", varDia, "600030", 1, 25, "Din")
        Grava_Venda("600020", varDia, "600030", 1, 15, "Din")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_Vendas_ConsD = Telas.f_Vendas_ConsD
            varTela.cmdDate.Value = varDia
            varTela.Show()
            Application.DoEvents()
            varTela.Procura_Registros()
            Assert.Equal(1, varTela.grd1.Rows.Count)
            Assert.Equal(40.0, CDbl(varTela.grd1.Rows(0).Cells("Valor").Value))
            varTela.Close()
        End Using
    End Sub

    ' 29. Vendas do mês: calendário do mês, total e ticket médio.
    <Fact>
    Public Sub Vendas_do_mes_montam_o_calendario_e_o_total()
        Prepara()
        Dim varDia As New Date(2037, 3, 10)
        Consulta("Delete vendai from vendai join vendac on vendai.Id_Referencia = concat('VDC-', vendac.Id_Chave) Where vendac.DataOperacao between '2037-03-01' and '2037-03-31'; Delete from vendac Where DataOperacao between '2037-03-01' and '2037-03-31'")
        Cadastra_Fornecedor_Produto("600030", "", "7890000600030")
        Grava_Venda("600020", varDia, "600030", 1, 30, "Din")
        Grava_Venda("600020", varDia.AddDays(1), "600030", 1, 50, "Din")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_VendaMetas = Telas.f_VendaMetas
            varTela.Show()
            varTela.cmdMesAno.Value = varDia
            Clica(varTela.cmdAtualizar)
            Assert.Equal(80.0, CDbl(varTela.LblTotal.Text))
            varTela.Close()
        End Using
    End Sub

    ' 30. Vendas detalhadas: filtro pelo cliente e total.
    <Fact>
    Public Sub Vendas_detalhadas_listam_as_vendas_do_cliente()
        Prepara()
        Cadastra_Cliente("600040")
        Grava_Venda("600040", Date.Today, "600001", 1, 12, "Din")
        Grava_Venda("600040", Date.Today, "600001", 2, 24, "Din", "2")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_vendaConsG = Telas.f_vendaConsG
            varTela.Show()
            varTela.cmdDataIni.Value = Date.Today.AddDays(-1)
            varTela.cmdDataFim.Value = Date.Today
            varTela.txtCliente.Text = "600040"
            Chama(varTela, "txtCliente_LostFocus", varTela.txtCliente, EventArgs.Empty)
            Console.WriteLine("DBG lbl=" & varTela.lblCliente.Text & " vis=" & varTela.grdVendas.Visible & " tab=" & varTela.Tab1.SelectedIndex)
            Try
                Clica(varTela.PN_BotaoFlat1)
            Catch ex As Exception
                Console.WriteLine("DBG rows=" & varTela.grdVendas.Rows.Count & " cur=" & (varTela.grdVendas.CurrentRow Is Nothing) & " v=" & (varTela.grdVendas.Rows(0).Cells("vId").Value Is Nothing))
                Throw
            End Try
            Assert.Equal(1, varTela.grdVendas.Rows.Count)
            varTela.Close()
        End Using
    End Sub

    ' 31. Pontos de clientes: premiação pede ao menos 3 vendas e marca as escolhidas.
    <Fact>
    Public Sub Pontos_de_clientes_premiam_com_tres_vendas()
        Prepara()
        Cadastra_Cliente("600050")
        Consulta("Delete from vendac Where CodigoCliente = '600050'")
        For i As Integer = 1 To 3
            Grava_Venda("600050", Date.Today, "600001", 1, 10 * i, "Din")
        Next
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_vendaConsCli = Telas.f_vendaConsCli
            varTela.Show()
            varTela.txtCliente.Text = "600050"
            Chama(varTela, "txtCliente_LostFocus", varTela.txtCliente, EventArgs.Empty)
            Clica(varTela.PN_BotaoFlat1)
            Assert.Equal(3, varTela.grdVendas.Rows.Count)
            varTela.grdVendas.Rows(0).Cells("Selecionar").Value = True
            varTela.grdVendas.Rows(1).Cells("Selecionar").Value = True
            Clica(varTela.cmdPremiado)
            Assert.Contains("É necessário pelo menos 3 vendas para efeturar a premiação.", r.Textos)
            varTela.grdVendas.Rows(2).Cells("Selecionar").Value = True
            Clica(varTela.cmdPremiado)
            Assert.Equal(3, CInt(Consulta("Select count(*) from vendac Where CodigoCliente = '600050' and ControleRND is not null").Rows(0)(0)))
            varTela.Close()
        End Using
    End Sub

    ' 32. Vendas por forma de pagamento: resumo do mês.
    <Fact>
    Public Sub Vendas_por_pagamento_somam_o_mes_por_forma()
        Prepara()
        Dim varDia As New Date(2038, 7, 20)
        Consulta("Delete from pagamentos Where DataIND between '20380701' and '20380731'")
        Grava_Venda("600020", varDia, "600001", 1, 30, "Din")
        Grava_Venda("600020", varDia, "600001", 1, 70, "Crt")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_vendaConsPg = Telas.f_vendaConsPg
            varTela.Show()
            varTela.dtpResumos.Value = varDia
            Clica(varTela.btnPesquisa)
            Assert.Equal("R$ 100,00", varTela.lblTotalP.Text)
            varTela.Close()
        End Using
    End Sub

    ' 35. Inventário: a contagem digitada grava produtos_inventario e acerta o estoque.
    <Fact>
    Public Sub Contagem_de_estoque_grava_o_inventario_e_acerta_o_estoque()
        Prepara()
        Cadastra_Fornecedor_Produto("600060", "", "7890000600061")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_ProdutosInventarios = Telas.f_ProdutosInventarios
            varTela.Show()
            Clica(varTela.cmdContagem)
            varTela.grdProdCont.Rows.Clear()
            varTela.grdProdCont.Rows.Add()
            varTela.grdProdCont.Rows(0).Cells("CodigoProduto").Value = "600060"
            varTela.Procura_Produto(0)
            Assert.Equal("PRODUTO 600060", varTela.grdProdCont.Rows(0).Cells("Descricao").Value)
            varTela.grdProdCont.Rows(0).Cells("Quantidade").Value = "7"
            Clica(varTela.cmdGravar)
            Assert.Equal(7.0, CDbl(Consulta("Select EstQuantidade_000001 from produtos Where CodigoProduto = '600060'").Rows(0)(0)))
            Dim varInv As DataTable = Consulta("Select * from produtos_inventario Where CodigoProduto = '600060' Order by Id desc")
            Assert.Equal("C", varInv.Rows(0)("Fechado").ToString)
            Assert.Equal(1, Consulta("Select * from produtos_movestoquef Where CodigoProduto = '600060' and TipoES = 'C' and ID_Referencia = @p0", "INV-" & varInv.Rows(0)("Id_Chave").ToString).Rows.Count)
            varTela.Close()
        End Using
    End Sub

End Class
