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
    Private Shared Sub Clica(ByVal varBotao As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varBotao, {EventArgs.Empty})
    End Sub

    ' Digita uma célula da grade como a pessoa faria: valor e fim da edição.
    Private Shared Sub Digita(ByVal varTela As Object, ByVal varGrade As DataGridView, ByVal varLinha As Integer, ByVal varColuna As String, ByVal varValor As Object)
        varGrade.CurrentCell = varGrade.Rows(varLinha).Cells(varColuna)
        varGrade.Rows(varLinha).Cells(varColuna).Value = varValor
        Chama(varTela, varGrade.Name & "_CellEndEdit", varGrade, New DataGridViewCellEventArgs(varGrade.Columns(varColuna).Index, varLinha))
    End Sub

    ' Uma venda já gravada (vendac, vendai, pagamentos) do cliente 6xxxxx na data dada.
    Private Shared Function Grava_Venda(ByVal varCliente As String, ByVal varData As Date, ByVal varProduto As String, ByVal varQtd As Double, ByVal varTotal As Double, ByVal varPgto As String, Optional ByVal varSituacao As String = "1") As String
        Dim varChave As String = "6" & CStr(varSorte.Next(10000000, 99999999))
        Consulta("Insert into vendac (Id_Chave, Cabin_Usu, CodigoLoja, CodigoCliente, NomeCliente, CodigoVendedor, CodigoTipoVenda, DataOperacao, Data, DataIND, HoraTXT, Situacao, SituacaoNF, TotalVenda, Desconto, N_ChaveNFCe) values (@p0, '001 - ADMINISTRADOR', '000001', @p1, @p2, '001', '001', @p3, @p3, @p4, '10:00:00', @p5, '00', @p6, 0, '')",
                 varChave, varCliente, "CLIENTE " & varCliente, Format(varData, "yyyy-MM-dd"), Format(varData, "yyyyMMdd"), varSituacao, varTotal)
        Consulta("Insert into vendai (Id_Chave, Id_Referencia, Item, CodigoProduto, Descricao, Quantidade, ValorUnitario, Subtotal, TipoES, Unidade) values (@p0, @p1, 1, @p2, 'PRODUTO', @p3, @p4, @p4, 'S', 'UN')",
                 varChave & "1", "VDC-" & varChave, varProduto, varQtd, varTotal)
        Consulta("Insert into pagamentos (Id_Chave, Id_Referencia, CodigoLoja, CodigoPagamento, DescricaoPagamento, Valor, DataIND, DataMovimento, OrigemPagamento) values (@p0, @p1, '000001', @p2, @p3, @p4, @p5, @p6, 'Venda')",
                 varChave & "2", "VDC-" & varChave, varPgto, If(varPgto = "Din", "Dinheiro", "Cartão Visa"), varTotal, Format(varData, "yyyyMMdd"), Format(varData, "yyyy-MM-dd"))
        Return varChave
    End Function

    ' Cliente 6xxxxx próprio de um teste, sem as vendas de execuções anteriores.
    Private Shared Sub Cadastra_Cliente(ByVal varCodigo As String)
        Consulta("Delete vendai, pagamentos from vendac left join vendai on vendai.Id_Referencia = concat('VDC-', vendac.Id_Chave) left join pagamentos on pagamentos.Id_Referencia = concat('VDC-', vendac.Id_Chave) Where vendac.CodigoCliente = @p0; Delete from vendac Where CodigoCliente = @p0", varCodigo)
        Consulta("Delete from clientes Where Codigo = @p0; Insert into clientes (Ativo, Codigo, Nome, CPF, UF, TipoCF) values ('1', @p0, @p1, '', 'SP', '|C1|');", varCodigo, "CLIENTE " & varCodigo)
    End Sub

    ' Fornecedor e produto próprios deste teste (códigos 6xxxxx), com o código de barras do XML.
    Private Shared Sub Cadastra_Fornecedor_Produto(ByVal varCodigo As String, ByVal varCNPJ As String, ByVal varEAN As String)
        Consulta("Delete from clientes Where Codigo = @p0; Insert into clientes (Ativo, Codigo, Nome, CPF, UF, TipoCF) values ('1', @p0, @p1, @p2, 'SP', '|C0||F1|');", varCodigo, "FORNECEDOR " & varCodigo, varCNPJ)
        Consulta("Delete from produtos Where CodigoProduto = @p0; Insert into produtos (Ativo, CodigoProduto, Descricao, Unidade, CodigoBarras, PrecoVenda, Margem, TipoItem, EstQuantidade_000001, MCusto_NotaFiscalGeral) values ('1', @p0, @p1, 'UN', @p2, 20, 50, '00', 10, 8);", varCodigo, "PRODUTO " & varCodigo, "|" & varEAN & "|")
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

    ' Entrada de compra pelo XML do fornecedor: grava fiscalc/fiscali, dá entrada no estoque e
    ' passa o vencimento para o contas a pagar.
    <Fact>
    Public Sub Compra_pelo_XML_grava_a_nota_da_entrada_no_estoque_e_abre_o_contas_a_pagar()
        Prepara()
        Dim varNF As String = CStr(varSorte.Next(100000, 999999))
        Cadastra_Fornecedor_Produto("600001", "61.000.000/0001-06", "7890000600016")
        Dim varXML As String = XML_Compra(varNF, "61000000000106", "F-01", "7890000600016", "12.0000", "5.0000000000", "60.00", "2027-01-15")

        Using r As New Respostas(DialogResult.OK)
            Clica(Telas.f_MenuCadastros.cmdCompras)
            Dim varTela As f_Compras_Add = Telas.f_Compras_Add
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

            ' f_Compras_Mais -> consulta das compras, filtrada pelo fornecedor.
            Clica(Telas.f_Compras_Mais.cmdConsCompras)
            Telas.f_Compras_ConsE.txtCliente.Text = "600001"
            Telas.f_Compras_ConsE.txtNotaFiscal.Text = varNF
            Clica(Telas.f_Compras_ConsE.cmdProcurar)
            Assert.Equal(1, Telas.f_Compras_ConsE.grdDet.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow))
            Assert.Equal(60.0, CDbl(Telas.f_Compras_ConsE.LblTotal.Text))
            Telas.f_Compras_ConsE.Close()
            Telas.f_Compras_Mais.Close()
            varTela.Close()
        End Using
    End Sub

    ' Operações realizadas: filtros por cliente e produto, reabrir a venda e excluí-la.
    <Fact>
    Public Sub Operacoes_realizadas_filtram_reabrem_e_excluem_a_venda()
        Prepara()
        Cadastra_Cliente("600021")
        Dim varChave As String = Grava_Venda("600021", Date.Today, "600001", 2, 40, "Din")
        ' O produto em duas linhas da venda (1 + 1).
        Consulta("Update vendai set Quantidade = 1, Subtotal = 20 Where Id_Referencia = @p0; Insert into vendai (Id_Chave, Id_Referencia, Item, CodigoProduto, Descricao, Quantidade, ValorUnitario, Subtotal, TipoES, Unidade) values (@p1, @p0, 2, '600001', 'PRODUTO', 1, 20, 20, 'S', 'UN')", "VDC-" & varChave, varChave & "3")
        Using r As New Respostas(DialogResult.Yes)
            Clica(Telas.f_MenuConsultas.cmdVendas)
            Dim varTela As f_Vendas_ConsE = Telas.f_Vendas_ConsE
            varTela.cmdDataIni.Checked = False
            varTela.cmdDataFim.Checked = False
            varTela.txtCliente.Text = "600021"
            Chama(varTela, "txtCliente_LostFocus", varTela.txtCliente, EventArgs.Empty)
            Assert.Equal(1, varTela.grdDet.Rows.Count)
            Assert.Equal(40.0, CDbl(varTela.LblTotalDia.Text))

            ' Filtro pelo produto (aba de filtros) e os produtos vendidos.
            Clica(varTela.cmdFiltros)
            varTela.txtProduto.Text = "600001"
            Chama(varTela, "txtProduto_LostFocus", varTela.txtProduto, EventArgs.Empty)
            Clica(varTela.cmdFiltros)
            Assert.Equal(1, varTela.grdDet.Rows.Count)
            Assert.Equal(2.0, CDbl(varTela.grdProd2.Rows(0).Cells("Quantidade2").Value))
            Assert.Equal(40.0, CDbl(varTela.grdDet.Rows(0).Cells("Caixa").Value))

            ' Reabrir: a venda volta para a tela de vendas.
            varTela.grdDet.CurrentCell = varTela.grdDet.Rows(0).Cells("Id")
            Clica(varTela.cmdAbrir)
            Assert.Equal("600021", Telas.f_Vendas_Add.txtCliente.Text)
            Assert.Equal("600001", Telas.f_Vendas_Add.grdProd.Rows(0).Cells("CodigoProduto").FormattedValue.ToString)
            ' A venda gravada abre os pagamentos desabilitados (só leitura); cancelar a tela de vendas
            ' os fecha, e a tela é fechada em seguida.
            Telas.f_Pagamentos.Enabled = True
            Telas.f_Vendas_Add.Cancelar()
            Telas.f_Vendas_Add.Close()

            ' Excluir aparece com o duplo clique no ícone da tela.
            Chama(varTela, "picIcone_DoubleClick", varTela.picIcone, EventArgs.Empty)
            Assert.True(varTela.cmdExcluir.Visible)
            Clica(varTela.cmdExcluir)
            Assert.Equal("4", Consulta("Select Situacao from vendac Where Id_Chave = @p0", varChave).Rows(0)(0).ToString)
            varTela.Close()
        End Using
    End Sub

    ' Resumo do dia (Meu dia): vendas do dia por grupo de produtos e por vendedor.
    <Fact>
    Public Sub Resumo_do_dia_soma_as_vendas_por_grupo()
        Prepara()
        Dim varDia As New Date(2036, 6, 16)
        Consulta("Delete from produtos_grupos Where Codigo = '611'; Insert into produtos_grupos (Codigo, Descricao) values ('611', 'GRUPO SEIS');")
        Cadastra_Fornecedor_Produto("600030", "", "7890000600030")
        Consulta("Update produtos set Grupo = '611' Where CodigoProduto = '600030'")
        Consulta("Delete vendai from vendai join vendac on vendai.Id_Referencia = concat('VDC-', vendac.Id_Chave) Where vendac.DataOperacao between @p0 and @p1; Delete from vendac Where DataOperacao between @p0 and @p1", Format(varDia, "yyyy-MM-dd"), Format(varDia.AddDays(1), "yyyy-MM-dd"))
        Grava_Venda("600020", varDia, "600030", 1, 25, "Din")
        Grava_Venda("600020", varDia, "600030", 1, 15, "Din")
        Using r As New Respostas(DialogResult.Yes)
            Clica(Telas.f_MenuMeuDia.cmdVendas)
            Dim varTela As f_Vendas_ConsD = Telas.f_Vendas_ConsD
            varTela.cmdDate.Value = varDia
            Assert.Equal(1, varTela.grd1.Rows.Count)
            Assert.Equal(40.0, CDbl(varTela.grd1.Rows(0).Cells("Valor").Value))
            ' Por vendedor (cmdVendedores): o vendedor 001 vendeu os 40,00.
            Clica(varTela.cmdVendedores)
            Assert.Equal("ADMINISTRADOR", varTela.grdGfVend.Rows(0).Cells("Titulo").Value)
            Assert.Equal(40.0, CDbl(varTela.grdGfVend.Rows(0).Cells("VendaLiquida").Value))
            ' Um dia só com estorno: a tela carrega, sem grupos.
            Consulta("Update vendac set CodigoTipoVenda = '003' Where Id_Chave = @p0", Grava_Venda("600020", varDia.AddDays(1), "600030", 1, 5, "Din"))
            varTela.cmdDate.Value = varDia.AddDays(1)
            Assert.Equal(0, varTela.grd1.Rows.Count)
            varTela.Close()
        End Using
    End Sub

    ' Vendas do mês: calendário do mês com o total, vendas por grupo no período e por vendedor.
    <Fact>
    Public Sub Vendas_do_mes_montam_o_calendario_e_o_total()
        Prepara()
        Dim varDia As New Date(2037, 3, 10)
        Consulta("Delete vendai from vendai join vendac on vendai.Id_Referencia = concat('VDC-', vendac.Id_Chave) Where vendac.DataOperacao between '2037-03-01' and '2037-03-31'; Delete from vendac Where DataOperacao between '2037-03-01' and '2037-03-31'")
        Cadastra_Fornecedor_Produto("600030", "", "7890000600030")
        Consulta("Delete from produtos_grupos Where Codigo = '611'; Insert into produtos_grupos (Codigo, Descricao) values ('611', 'GRUPO SEIS'); Update produtos set Grupo = '611' Where CodigoProduto = '600030'")
        Grava_Venda("600020", varDia, "600030", 1, 30, "Din")
        Grava_Venda("600020", varDia.AddDays(1), "600030", 1, 50, "Din")
        Using r As New Respostas(DialogResult.Yes)
            Clica(Telas.f_MenuConsultas.cmdCVendas)
            Dim varTela As f_VendaMetas = Telas.f_VendaMetas
            varTela.cmdMesAno.Value = varDia
            Clica(varTela.cmdAtualizar)
            Assert.Equal(80.0, CDbl(varTela.LblTotal.Text))
            Assert.Equal("2", varTela.LblQtdVendas.Text)
            Assert.Equal(40.0, CDbl(varTela.LblTicketMedio.Text))

            ' Vendas por grupo no período (árvore de grupos, todos marcados).
            Clica(varTela.cmdGrupos)
            varTela.cmdDataIni.Value = varDia
            varTela.cmdDataFim.Value = varDia.AddDays(1)
            Clica(varTela.cmdProcessaG)
            Dim varGrupo As DataGridViewRow = varTela.grdpG.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("GGrupo").FormattedValue.ToString = "GRUPO SEIS")
            Assert.Equal(80.0, CDbl(varGrupo.Cells("GValor").Value))

            ' Vendedores do mês (comissões): as duas vendas do vendedor 001.
            varTela.cmdAnoMesV.Value = varDia
            Clica(varTela.cmdVendedores)
            Dim varVendedor As DataGridViewRow = varTela.grdComissao.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("vdCodigo").FormattedValue.ToString = "001")
            Assert.Equal(80.0, CDbl(varVendedor.Cells("vdVendas").Value))
            Assert.Equal(2, CInt(varVendedor.Cells("QtdVendasVd").Value))

            ' Uma devolução do vendedor no mês: a linha dele guarda o nome e fica com o líquido.
            Consulta("Update vendac set CodigoTipoVenda = '003' Where Id_Chave = @p0", Grava_Venda("600020", varDia, "600030", 1, 10, "Din"))
            Clica(varTela.cmdAtualizar)
            Assert.Equal("ADMINISTRADOR", varTela.grd3.Rows(0).Cells("Vendedor").FormattedValue.ToString)
            Assert.Equal(70.0, CDbl(varTela.grd3.Rows(0).Cells("VdValor").Value))
            varTela.Close()
        End Using
    End Sub

    ' Vendas detalhadas: filtro pelo cliente e total.
    <Fact>
    Public Sub Vendas_detalhadas_listam_as_vendas_do_cliente()
        Prepara()
        Cadastra_Cliente("600040")
        Grava_Venda("600040", Date.Today, "600001", 1, 12, "Din")
        Grava_Venda("600040", Date.Today, "600001", 2, 24, "Din", "2")
        ' Em outro dia, com o vendedor oculto na venda (CodigoVendedor vazio): o produto em duas linhas
        ' da venda (1 + 1) e a devolução de 1.
        Dim varDia As New Date(2041, 2, 14)
        Cadastra_Fornecedor_Produto("600030", "", "7890000600030")
        Consulta("Delete from produtos_grupos Where Codigo = '611'; Insert into produtos_grupos (Codigo, Descricao) values ('611', 'GRUPO SEIS'); Update produtos set Grupo = '611' Where CodigoProduto = '600030'")
        Dim varVenda As String = Grava_Venda("600040", varDia, "600030", 1, 20, "Din")
        Consulta("Update vendac set CodigoVendedor = '', TotalVenda = 40 Where Id_Chave = @p0; Insert into vendai (Id_Chave, Id_Referencia, Item, CodigoProduto, Descricao, Quantidade, ValorUnitario, Subtotal, TipoES, Unidade) values (@p1, @p2, 2, '600030', 'PRODUTO', 1, 20, 20, 'S', 'UN')", varVenda, varVenda & "3", "VDC-" & varVenda)
        Consulta("Update vendac set CodigoVendedor = '', CodigoTipoVenda = '003' Where Id_Chave = @p0", Grava_Venda("600040", varDia, "600030", 1, 20, "Din"))
        Using r As New Respostas(DialogResult.Yes)
            Clica(Telas.f_MenuConsultas.cmdConsVDet)
            Dim varTela As f_vendaConsG = Telas.f_vendaConsG
            varTela.cmdDataIni.Value = Date.Today.AddDays(-1)
            varTela.cmdDataFim.Value = Date.Today
            varTela.txtCliente.Text = "600040"
            Chama(varTela, "txtCliente_LostFocus", varTela.txtCliente, EventArgs.Empty)
            Clica(varTela.PN_BotaoFlat1)
            ' A cancelada aparece (chbCanceladas) e fica fora do líquido.
            Assert.Equal(2, varTela.grdVendas.Rows.Count)
            Assert.Equal("36,00", varTela.LblTotalBruto.Text)
            Assert.Equal("12,00", varTela.LblLiq.Text)
            Assert.Equal("-24,00", varTela.LblCancel.Text)

            ' Filtro pelo produto: a venda com ele em duas linhas aparece uma vez.
            varTela.cmdDataIni.Value = varDia
            varTela.cmdDataFim.Value = varDia
            varTela.txtProduto.Text = "600030"
            Chama(varTela, "txtProduto_LostFocus", varTela.txtProduto, EventArgs.Empty)
            Clica(varTela.PN_BotaoFlat1)
            Assert.Equal(2, varTela.grdVendas.Rows.Count)

            ' Vendedores: o grupo e o produto do vendedor, já sem a devolução.
            Clica(varTela.cmdVendedores)
            varTela.cmdDataIniV.Value = varDia
            varTela.cmdDataFimV.Value = varDia
            Clica(varTela.PN_BotaoFlat2)
            varTela.grdComissao.CurrentCell = varTela.grdComissao.Rows(0).Cells("vdVendedor")
            Assert.Equal(20.0, CDbl(varTela.grdVGrupos.Rows(0).Cells("VdGValor").Value))
            varTela.grdVGrupos.CurrentCell = varTela.grdVGrupos.Rows(0).Cells("GrupoVd")
            Clica(varTela.cmdProdutos)
            Assert.Equal(1.0, CDbl(varTela.grdProd2.Rows(0).Cells("Quantidade2").Value))
            varTela.Close()
        End Using
    End Sub

    ' Pontos de clientes: melhores clientes; a premiação pede ao menos 3 vendas e marca as escolhidas.
    <Fact>
    Public Sub Pontos_de_clientes_premiam_com_tres_vendas()
        Prepara()
        Cadastra_Cliente("600050")
        For i As Integer = 1 To 3
            Grava_Venda("600050", Date.Today, "600001", 1, 10 * i, "Din")
        Next
        Using r As New Respostas(DialogResult.OK)
            Clica(Telas.f_MenuConsultas.cmdCliPontos)
            Dim varTela As f_vendaConsCli = Telas.f_vendaConsCli
            varTela.txtCliente.Text = "600050"
            Chama(varTela, "txtCliente_LostFocus", varTela.txtCliente, EventArgs.Empty)

            ' Melhores clientes: as três vendas ainda não premiadas somam 60,00.
            Clica(varTela.PN_BotaoFlat2)
            Dim varTop As DataGridViewRow = varTela.grdTopClientes.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("CodCliente").Value.ToString = "600050")
            Assert.Equal(60.0, CDbl(varTop.Cells("DataGridViewTextBoxColumn10").Value))
            Clica(varTela.PN_BotaoFlat2)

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

    ' Vendas por forma de pagamento: resumo do mês e detalhe por dia.
    <Fact>
    Public Sub Vendas_por_pagamento_somam_o_mes_por_forma()
        Prepara()
        Dim varDia As New Date(2038, 7, 20)
        Consulta("Delete from pagamentos Where DataIND between '20380701' and '20380731'")
        Grava_Venda("600020", varDia, "600001", 1, 30, "Din")
        Grava_Venda("600020", varDia, "600001", 1, 70, "Crt")
        ' Uma conta paga com cartão no mês fica fora dos totais.
        Consulta("Insert into pagamentos (Id_Referencia, CodigoLoja, CodigoPagamento, DescricaoPagamento, Valor, DataIND, OrigemPagamento) values ('CPG-600001', '000001', 'Crt', 'Cartão Visa', 5, '20380720', 'C.Pagar')")
        Using r As New Respostas(DialogResult.Yes)
            Clica(Telas.f_MenuConsultas.cmdPagamentos)
            Dim varTela As f_vendaConsPg = Telas.f_vendaConsPg
            varTela.dtpResumos.Value = varDia
            Clica(varTela.btnPesquisa)
            Assert.Equal("R$ 100,00", varTela.lblTotalP.Text)
            Assert.Equal("R$ 70,00", varTela.lblTotalCB.Text)

            ' Detalhe por dia: o dinheiro do dia 20 na coluna "20".
            Clica(varTela.btnDetalhesP)
            Dim varDinheiro As DataGridViewRow = varTela.grdVendas.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("DescricaoPagamento").FormattedValue.ToString = "Dinheiro")
            Assert.Equal(30.0, CDbl(varDinheiro.Cells("20").Value))
            ' A tabela do gráfico fecha as linhas e o corpo.
            Dim varTabela As String = File.ReadAllText(AFuncoes.App_Path() & "\Relatorios\Vendas\Detalhes.html")
            Assert.Equal(Split(varTabela, "<tr").Length, Split(varTabela, "</tr>").Length)
            Assert.Contains("</tbody>", varTabela)
            varTela.Close()
        End Using
    End Sub

    ' Inventário: a contagem lançada grava produtos_inventario e acerta o estoque.
    <Fact>
    Public Sub Contagem_de_estoque_grava_o_inventario_e_acerta_o_estoque()
        Prepara()
        Cadastra_Fornecedor_Produto("600060", "", "7890000600061")
        Using r As New Respostas(DialogResult.Yes)
            Clica(Telas.f_MenuCadastrosOutros.cmdInventarios)
            Dim varTela As f_ProdutosInventarios = Telas.f_ProdutosInventarios
            Clica(varTela.cmdContagem)
            varTela.grdProdCont.Rows.Clear()
            ' O produto escolhido na pesquisa (cmdFindProd) entra na grade da contagem.
            Clica(varTela.cmdFindProd)
            Telas.f_Produtos_Find.lblCodigo.Text = "600060"
            Telas.f_Produtos_Find.Confirma_Codigo()
            Telas.f_Produtos_Find.Close()
            Assert.Equal("PRODUTO 600060", varTela.grdProdCont.Rows(0).Cells("Descricao").Value)
            varTela.grdProdCont.Rows(0).Cells("Quantidade").Value = "7"
            Clica(varTela.cmdGravar)
            Assert.Equal(7.0, CDbl(Consulta("Select EstQuantidade_000001 from produtos Where CodigoProduto = '600060'").Rows(0)(0)))
            Dim varInv As DataTable = Consulta("Select * from produtos_inventario Where CodigoProduto = '600060' Order by Id desc")
            Assert.Equal("C", varInv.Rows(0)("Fechado").ToString)
            Assert.Equal(1, Consulta("Select * from produtos_movestoquef Where CodigoProduto = '600060' and TipoES = 'C' and ID_Referencia = @p0", "INV-" & varInv.Rows(0)("Id_Chave").ToString).Rows.Count)

            ' Histórico: com as contagens marcadas, a de hoje aparece (Fechado C) na aba que a lista.
            Clica(varTela.cmdHistoricos)
            Assert.Equal(0, varTela.tab1.SelectedIndex)
            varTela.chkContagens.Checked = True
            Dim varHoje As DataGridViewRow = varTela.grdInventarios.Rows.Cast(Of DataGridViewRow).First(Function(x) CDate(x.Cells("DataInventario").Value) = Date.Today And x.Cells("Situacao").Value.ToString = "C")
            ' Detalhada, a impressão da aba Inventarios lista os itens dela.
            varTela.grdInventarios.CurrentCell = varHoje.Cells("DataInventario")
            Clica(varTela.cmdDetalhar)
            Dim varArquivo As String = App_Path() & "/Relatorios/Produtos/PDF2-Inventario.pdf"
            File.Delete(varArquivo)
            Clica(varTela.cmdImprimeCE)
            Assert.Contains("600060", Textos_Tj(varArquivo))

            ' Movimento do produto: a contagem aparece como "Contagem manual".
            Clica(varTela.cmdMovES)
            varTela.cmdDate.Checked = False
            varTela.cmdDataFim.Checked = False
            varTela.txtProduto.Text = "600060"
            Chama(varTela, "txtProduto_LostFocus", varTela.txtProduto, EventArgs.Empty)
            Dim varUltima As DataGridViewRow = varTela.grdMovEstoque.Rows.Cast(Of DataGridViewRow).Last(Function(x) Not x.IsNewRow)
            Assert.StartsWith("Contagem manual", varUltima.Cells("Historico").Value.ToString)
            ' O duplo clique no movimento (que não é de nota de compra) abre o cadastro do produto.
            Chama(varTela, "grdMovEstoque_CellDoubleClick", varTela.grdMovEstoque, New DataGridViewCellEventArgs(0, varUltima.Index))
            Assert.Equal("PRODUTO 600060", Telas.f_Produtos.txtDescricao.Text)
            ' O botão de estoque do cadastro mostra a aba Mov. E/S que preenche.
            varTela.tab1.SelectedIndex = 0
            Clica(Telas.f_Produtos.cmdFindEstoque)
            Assert.Equal(3, varTela.tab1.SelectedIndex)
            Telas.f_Produtos.Close()
            ' Código desconhecido: aviso e a lista limpa.
            varTela.txtProduto.Text = "XYZ-INEXISTENTE"
            Chama(varTela, "txtProduto_LostFocus", varTela.txtProduto, EventArgs.Empty)
            Assert.Contains("Produto não encontrado : XYZ-INEXISTENTE", r.Textos)
            Assert.Equal(0, varTela.grdMovEstoque.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow))
            varTela.Close()
        End Using
    End Sub

    ' Contagem: a quantidade dada antes do produto ("3*" antes do código de barras, ou a da etiqueta
    ' de balança) é a contada e é a gravada, não o estoque do cadastro.
    <Fact>
    Public Sub Contagem_grava_a_quantidade_do_asterisco_e_da_etiqueta_de_balanca()
        Prepara()
        Cadastra_Fornecedor_Produto("600064", "", "7890000600641")
        Cadastra_Fornecedor_Produto("600065", "", "2600065")
        Using r As New Respostas(DialogResult.Yes)
            Clica(Telas.f_MenuCadastrosOutros.cmdInventarios)
            Dim varTela As f_ProdutosInventarios = Telas.f_ProdutosInventarios
            Clica(varTela.cmdContagem)
            varTela.grdProdCont.Rows.Clear()
            varTela.grdProdCont.Rows.Add()
            varTela.grdProdCont.Rows.Add()
            Digita(varTela, varTela.grdProdCont, 0, "CodBarras", "3*7890000600641")
            ' Etiqueta de balança: valor 00040 sobre o preço 20 dá 2.
            Digita(varTela, varTela.grdProdCont, 1, "CodBarras", "2600065000405")
            Assert.Equal("PRODUTO 600065", varTela.grdProdCont.Rows(1).Cells("Descricao").Value)
            Clica(varTela.cmdGravar)
            varTela.Close()
        End Using
        Assert.Equal(3.0, CDbl(Consulta("Select EstQuantidade_000001 from produtos Where CodigoProduto = '600064'").Rows(0)(0)))
        Assert.Equal(2.0, CDbl(Consulta("Select EstQuantidade_000001 from produtos Where CodigoProduto = '600065'").Rows(0)(0)))
    End Sub

    ' Balanças: arquivos do KW (clientes e produtos), tabela de preços do Gertec e vendas do KW.
    <Fact>
    Public Sub Balancas_geram_os_arquivos_do_KW_e_do_Gertec()
        Prepara()
        Cadastra_Fornecedor_Produto("600070", "", "7890000600078")
        Dim varPasta As String = Path.Combine(Path.GetTempPath, "kw-" & varSorte.Next(100000, 999999))
        Directory.CreateDirectory(varPasta)
        BancoDados.Config_VeltaTia("KW-PathD", varPasta, False, True, "*", "")
        BancoDados.Config_VeltaTia("Patch-Gertec", varPasta, False, True, "*", "")
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_Balancas_Cad = Telas.f_Balancas_Cad
            varTela.Show()
            Clica(varTela.cmdKWExp)
            Assert.Contains("PRODUTO 600070", File.ReadAllText(Path.Combine(varPasta, "Produtos.xml")))
            Assert.True(File.Exists(Path.Combine(varPasta, "Clientes.xml")))
            Clica(varTela.PN_BotaoFlat1)
            Assert.Contains("7890000600078|PRODUTO 600070|20,00||||", File.ReadAllLines(Path.Combine(varPasta, "PRICETAB.txt")))

            ' Vendas do KW: cada NFC-e da pasta do dia vira uma venda (PDV KW) com a saída do estoque.
            Dim varChave As String = "3540051122233300018165001" & CStr(varSorte.Next(100000000, 999999999)) & "1000000015"
            Consulta("Delete from vendac Where N_ChaveNFCe = @p0", varChave)
            Dim varDia As String = Path.Combine(varPasta, "NFCEPROC", "11222333000181", "2040-05-05")
            Directory.CreateDirectory(varDia)
            File.WriteAllText(Path.Combine(varDia, "nfce.xml"),
"<?xml version=""1.0"" encoding=""UTF-8""?>
<NFe xmlns=""http://www.portalfiscal.inf.br/nfe""><infNFe Id=""NFe" & varChave & """ versao=""4.00"">
<ide><cUF>35</cUF><cNF>00000001</cNF><natOp>VENDA</natOp><mod>65</mod><serie>1</serie><nNF>1234</nNF><dhEmi>2040-05-05T15:30:00-03:00</dhEmi><tpNF>1</tpNF></ide>
<emit><CNPJ>11222333000181</CNPJ><xNome>EMPRESA TESTE LTDA</xNome></emit>
<det nItem=""1""><prod><cProd>600070</cProd><cEAN>7890000600078</cEAN><xProd>PRODUTO 600070</xProd><NCM>22021000</NCM><CFOP>5102</CFOP><uCom>UN</uCom><qCom>3.0000</qCom><vUnCom>20.00</vUnCom><vProd>60.00</vProd></prod>
<imposto><ICMS><ICMSSN102><orig>0</orig><CSOSN>102</CSOSN></ICMSSN102></ICMS></imposto></det>
<total><ICMSTot><vBC>0.00</vBC><vICMS>0.00</vICMS><vProd>60.00</vProd><vNF>60.00</vNF></ICMSTot></total>
<pag><detPag><tPag>01</tPag><vPag>60.00</vPag></detPag></pag>
</infNFe></NFe>")
            varTela.cmdDataIni.Value = New Date(2040, 5, 5, 8, 0, 0)
            varTela.cmdDataFim.Value = New Date(2040, 5, 5, 8, 0, 0)
            Clica(varTela.cmdKWVendas)
            Clica(varTela.cmdKWVendas)
            Dim varVenda As DataTable = Consulta("Select * from vendac Where N_ChaveNFCe = @p0", varChave)
            Assert.Equal(1, varVenda.Rows.Count)
            Assert.Equal("KW", varVenda.Rows(0)("PDV").ToString)
            Assert.Equal(60.0, CDbl(varVenda.Rows(0)("TotalVenda")))
            Assert.Equal(3.0, CDbl(Consulta("Select Quantidade from vendai Where Id_Referencia = @p0", "VDC-" & varVenda.Rows(0)("Id_Chave").ToString).Rows(0)(0)))
            Assert.Equal(7.0, CDbl(Consulta("Select EstQuantidade_000001 from produtos Where CodigoProduto = '600070'").Rows(0)(0)))
            ' A NFC-e guardada depois de autorizada, dentro do nfeProc, também vira venda.
            Dim varChaveProc As String = "3540051122233300018165001" & CStr(varSorte.Next(100000000, 999999999)) & "1000000015"
            Consulta("Delete from vendac Where N_ChaveNFCe = @p0", varChaveProc)
            File.WriteAllText(Path.Combine(varDia, "nfceproc.xml"), File.ReadAllText(Path.Combine(varDia, "nfce.xml")).Replace(varChave, varChaveProc).Replace("<?xml version=""1.0"" encoding=""UTF-8""?>", "<nfeProc xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""4.00"">") & "<protNFe/></nfeProc>")
            Clica(varTela.cmdKWVendas)
            Assert.Equal(1, Consulta("Select Id from vendac Where N_ChaveNFCe = @p0", varChaveProc).Rows.Count)
            varTela.Close()
        End Using
    End Sub

    ' Consulta das condicionais: em aberto, do cliente, com os itens da escolhida.
    <Fact>
    Public Sub Consulta_de_condicionais_lista_as_em_aberto_do_cliente()
        Prepara()
        Cadastra_Cliente("600080")
        Consulta("Delete condicionali from condicionali join condicionalc on condicionali.Id_Referencia = concat('CDC-', condicionalc.Id_Chave) Where condicionalc.CodigoCliente = '600080'; Delete from condicionalc Where CodigoCliente = '600080'")
        Dim varChave As String = "6" & CStr(varSorte.Next(10000000, 99999999))
        Consulta("Insert into condicionalc (Id_Chave, CodigoCliente, CodigoVendedor) values (@p0, '600080', '001'); Insert into condicionali (Id_Chave, Id_Referencia, Item, CodigoProduto, ValorUnitario) values (@p1, @p2, 1, '600001', 20)", varChave, varChave & "1", "CDC-" & varChave)
        Consulta("Insert into condicionalc (Id_Chave, CodigoCliente, CodigoVendedor, Situacao) values (@p0, '600080', '001', 'Faturada')", varChave & "9")
        Using r As New Respostas(DialogResult.Yes)
            Clica(Telas.f_MenuConsultas.cmdCondicional)
            Dim varTela As f_Condicional_ConsE = Telas.f_Condicional_ConsE
            varTela.txtCliente.Text = "600080"
            Clica(varTela.cmdProcurar)
            Assert.Equal(1, varTela.grdDet.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow))
            varTela.grdDet.CurrentCell = varTela.grdDet.Rows(0).Cells("CodigoCliente")
            Chama(varTela, "grdDet_CellClick", varTela.grdDet, New DataGridViewCellEventArgs(0, 0))
            Assert.Equal(1, varTela.grdProd.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow))
            varTela.Close()
        End Using
    End Sub

    ' --- Regras e caminhos de erro em que as tarefas acima se apoiam ---

    ' Compra digitada à vista: o custo leva frete e IPI e tira o desconto; o total vai inteiro
    ' para o contas a pagar.
    <Fact>
    Public Sub Compra_digitada_calcula_o_custo_e_passa_o_total_a_vista()
        Prepara()
        Cadastra_Fornecedor_Produto("600002", "62.000.000/0001-06", "7890000600023")
        Dim varNF As String = CStr(varSorte.Next(100000, 999999))
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_Compras_Add = Telas.f_Compras_Add
            varTela.Show()
            Clica(varTela.cmdCancelar)
            varTela.txtCliente.Text = "600002"
            varTela.Procura_Cliente()
            varTela.txtNotaFiscal.Text = varNF
            varTela.cboTipoNF.SelectedIndex = 0
            varTela.grdProd.Rows.Add()
            Digita(varTela, varTela.grdProd, 0, "CodigoProduto", "600002")
            Assert.Equal("PRODUTO 600002", varTela.grdProd.Rows(0).Cells("Descricao").Value)
            Digita(varTela, varTela.grdProd, 0, "Quantidade", "10")
            Digita(varTela, varTela.grdProd, 0, "Total", "100")
            Digita(varTela, varTela.grdProd, 0, "Frete", "10")
            Digita(varTela, varTela.grdProd, 0, "ValorIPI", "5")
            Digita(varTela, varTela.grdProd, 0, "Desconto", "2")
            ' Custo unitário: 10,00 + (10 + 5 - 2) / 10 = 11,30; nota: 100 + 10 + 5 - 2 = 113.
            Assert.Equal(11.3, CDbl(varTela.grdProd.Rows(0).Cells("Custo").Value))
            Assert.Equal(113.0, CDbl(varTela.lblTotalFinal.Text))

            varTela.cmdGravar.PerformClick()
            Assert.Equal(113.0, CDbl(Consulta("Select TotalNotaFiscal from fiscalc Where CodigoParticipante = '600002' and NumeroNFe = @p0", varNF).Rows(0)(0)))
            Assert.Equal(11.3, CDbl(Consulta("Select UCusto_NotaFiscalGeral from produtos Where CodigoProduto = '600002'").Rows(0)(0)))
            Assert.Equal(0, Telas.f_ContasP_Add.cboTipo.SelectedIndex)
            Assert.Equal(113.0, CDbl(Telas.f_ContasP_Add.txtValor.Text))
            Telas.f_ContasP_Add.Close()

            ' A mesma nota do mesmo fornecedor não é gravada de novo.
            varTela.txtCliente.Text = "600002"
            varTela.Procura_Cliente()
            varTela.txtNotaFiscal.Text = varNF
            varTela.cmdGravar.PerformClick()
            Assert.Contains("Esta nota fiscal já foi gravada anteriormente.", r.Textos)
            Assert.Equal(1, Consulta("Select * from fiscalc Where CodigoParticipante = '600002' and NumeroNFe = @p0", varNF).Rows.Count)
            varTela.Close()
        End Using
    End Sub

    ' Compra de fornecedor e produto sem cadastro: a gravação recusa o item sem código, o
    ' fornecedor entra pelo XML e cmdCadAuto cadastra o produto.
    <Fact>
    Public Sub Compra_de_fornecedor_novo_cadastra_fornecedor_e_produto_pelo_XML()
        Prepara()
        Dim varNF As String = CStr(varSorte.Next(100000, 999999))
        Dim varCNPJ As String = "69" & CStr(varSorte.Next(100000000, 999999999)) & "106"
        Dim varEAN As String = "78969" & CStr(varSorte.Next(10000000, 99999999))
        Dim varXML As String = XML_Compra(varNF, varCNPJ, "NOVO-1", varEAN, "2.0000", "7.5000000000", "15.00", "2027-02-10")
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_Compras_Add = Telas.f_Compras_Add
            varTela.Show()
            varTela.ofd1.FileName = varXML
            Chama(varTela, "Processa_XML", varXML)
            Try
                Assert.True(varTela.LblAutoForn.Visible)
                Assert.Equal("DISTRIBUIDORA SEIS LTDA", varTela.lblCliente.Text)
                Assert.Equal("ITEM DO FORNECEDOR NOVO-1", varTela.grdProd.Rows(0).Cells("Descricao").Value)
                Assert.Equal("", varTela.grdProd.Rows(0).Cells("CodigoProduto").FormattedValue.ToString)

                varTela.cmdGravar.PerformClick()
                Assert.Contains(r.Textos, Function(x) x.StartsWith("Produto sem cadastro"))
                Assert.Equal(0, Consulta("Select * from fiscalc Where NumeroNFe = @p0 and CodigoParticipante = @p1", varNF, varTela.txtCliente.Text).Rows.Count)

                varTela.grdProd.CurrentCell = varTela.grdProd.Rows(0).Cells("Descricao")
                Clica(varTela.cmdCadAuto)
                Dim varProduto As DataTable = Consulta("Select * from produtos Where CodigoBarras = @p0", "|" & varEAN & "|")
                Assert.Equal(1, varProduto.Rows.Count)
                Assert.Equal(varProduto.Rows(0)("CodigoProduto").ToString, varTela.grdProd.Rows(0).Cells("CodigoProduto").Value)
                Assert.Equal("22021000", varProduto.Rows(0)("NCM_SH").ToString)
            Finally
                varTela.Close()
                Consulta("Delete from produtos Where CodigoBarras = @p0", "|" & varEAN & "|")
                Consulta("Delete from clientes Where replace(replace(replace(replace(CPF, '.', ''), ',', ''), '/', ''), '-', '') = @p0", varCNPJ)
            End Try
        End Using
    End Sub

    ' Rateio das despesas da nota (aba de totais): proporcional ao total de cada item, com a
    ' sobra dos centavos no primeiro item.
    <Fact>
    Public Sub Compra_rateia_as_despesas_pelos_itens()
        Prepara()
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_Compras_Add = Telas.f_Compras_Add
            varTela.Show()
            Clica(varTela.cmdCancelar)
            For i As Integer = 0 To 2
                varTela.grdProd.Rows.Add()
                varTela.grdProd.Rows(i).Cells("Descricao").Value = "ITEM " & i
                varTela.grdProd.Rows(i).Cells("Quantidade").Value = "1"
                varTela.grdProd.Rows(i).Cells("Total").Value = "100"
            Next
            varTela.txtDespesasS.Text = "10,00"
            varTela.txtDescontos.Text = "0,00"
            Clica(varTela.cmdCalcS)
            Assert.Equal(3.34, CDbl(varTela.grdProd.Rows(0).Cells("Despesa").Value))
            Assert.Equal(3.33, CDbl(varTela.grdProd.Rows(1).Cells("Despesa").Value))
            Assert.Equal(3.33, CDbl(varTela.grdProd.Rows(2).Cells("Despesa").Value))
            Assert.Equal(310.0, CDbl(varTela.lblTotalFinal.Text))
            varTela.Close()
        End Using
    End Sub

    ' Fornecedor de outro estado: a diferença de ICMS (17,5% menos a alíquota da nota) entra no
    ' custo, e desmarcá-la a tira.
    <Fact>
    Public Sub Compra_de_outro_estado_soma_a_diferenca_de_ICMS_ao_custo()
        Prepara()
        Cadastra_Fornecedor_Produto("600004", "64.000.000/0001-06", "7890000600047")
        Consulta("Update clientes set UF = 'MG' Where Codigo = '600004'")
        Dim varXML As String = XML_Compra(CStr(varSorte.Next(100000, 999999)), "64000000000106", "F-04", "7890000600047", "10.0000", "10.0000000000", "100.00", "2027-01-15")
        File.WriteAllText(varXML, File.ReadAllText(varXML).Replace("<pICMS>18.00</pICMS>", "<pICMS>12.00</pICMS>"))
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_Compras_Add = Telas.f_Compras_Add
            varTela.Show()
            Chama(varTela, "Processa_XML", varXML)
            Assert.True(varTela.chkDifEstatual.Checked)
            Assert.Equal("5,50", varTela.grdProd.Rows(0).Cells("DiferencaICMS").Value)
            Assert.Equal(10.55, CDbl(varTela.grdProd.Rows(0).Cells("Custo").Value))
            varTela.chkDifEstatual.Checked = False
            Assert.Equal(10.0, CDbl(varTela.grdProd.Rows(0).Cells("Custo").Value))
            varTela.Close()
        End Using
    End Sub

    ' O XML de outra empresa (destinatário diferente) não entra na compra.
    <Fact>
    Public Sub Compra_recusa_o_XML_de_outro_destinatario()
        Prepara()
        Dim varXML As String = XML_Compra("600", "61000000000106", "F-01", "7890000600016", "1.0000", "1.00", "1.00", "2027-01-15")
        File.WriteAllText(varXML, File.ReadAllText(varXML).Replace("<dest><CNPJ>11222333000181", "<dest><CNPJ>99888777000100"))
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_Compras_Add = Telas.f_Compras_Add
            varTela.Show()
            Chama(varTela, "Processa_XML", varXML)
            Assert.Contains(r.Textos, Function(x) x.StartsWith("O destinatário deste XML não confere com o cadastro da empresa."))
            Assert.Equal("", varTela.txtNotaFiscal.Text)
            varTela.Close()
        End Using
    End Sub

    ' Cancelar na aba Vencimentos e de novo (como o Importar XML depois de gravar): a tela segue aberta, limpa, na aba dos produtos.
    <Fact>
    Public Sub Compra_cancelada_duas_vezes_na_aba_de_vencimentos_segue_usavel()
        Prepara()
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_Compras_Add = Telas.f_Compras_Add
            varTela.Show()
            Clica(varTela.cmdVencimentos)
            Clica(varTela.cmdCancelar)
            Application.DoEvents()
            Clica(varTela.cmdCancelar)
            Application.DoEvents()
            Assert.Equal(1, varTela.grdProd.Rows.Count)
            Assert.Equal(0, varTela.tab1.SelectedIndex)
            varTela.Close()
        End Using
    End Sub

    ' BD Repair (F4 no splash): fechado o diálogo, a tela das balanças volta a abrir na sua primeira aba.
    <Fact>
    Public Sub Reparo_do_banco_devolve_a_tela_das_balancas_a_primeira_aba()
        Prepara()
        Dim varAntes As String = varVG_RegistroPN
        Using varFecha As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler varFecha.Tick, Sub() If Telas.f_Balancas_Cad.Visible Then Telas.f_Balancas_Cad.Close()
            varFecha.Start()
            BancoDados.Repara_Banco()
        End Using
        Assert.Equal(varAntes, varVG_RegistroPN)
        Telas.f_Balancas_Cad.Show()
        Assert.Equal(0, Telas.f_Balancas_Cad.tabI.SelectedIndex)
        Telas.f_Balancas_Cad.Close()
    End Sub

    ' Etiquetas: o código lança o produto com o preço; "3*" no código de barras dá a quantidade.
    <Fact>
    Public Sub Etiquetas_lancam_o_produto_e_a_quantidade_digitada_com_asterisco()
        Prepara()
        Cadastra_Fornecedor_Produto("600061", "", "7890000600610")
        Using r As New Respostas(DialogResult.Yes)
            Clica(Telas.f_MenuCadastrosOutros.cmdInventarios)
            Dim varTela As f_ProdutosInventarios = Telas.f_ProdutosInventarios
            Clica(varTela.cmdEtiquetas)
            varTela.grdEtiquetas.Rows.Clear()
            varTela.grdEtiquetas.Rows.Add()
            Digita(varTela, varTela.grdEtiquetas, 0, "EtqCodigoProduto", "600061")
            Assert.Equal("PRODUTO 600061", varTela.grdEtiquetas.Rows(0).Cells("EtqDescricao").Value)
            Assert.Equal(20.0, CDbl(varTela.grdEtiquetas.Rows(0).Cells("EtqPrecoVenda").Value))
            Assert.Equal("1", varTela.LblQtdEtiquetas.Text)
            Digita(varTela, varTela.grdEtiquetas, 0, "EtqCodigoBarras", "3*")
            Assert.Equal("3", varTela.grdEtiquetas.Rows(0).Cells("EtqQuantidade").Value)
            Assert.Equal("", varTela.grdEtiquetas.Rows(0).Cells("EtqCodigoBarras").Value)
            varTela.Close()
        End Using
    End Sub

    ' Lança dois produtos na grade de etiquetas com as quantidades e imprime no modelo dado.
    Private Function Imprime_Etiquetas(ByVal varModelo As String, ParamArray varItens() As String) As f_ProdutosInventarios
        Clica(Telas.f_MenuCadastrosOutros.cmdInventarios)
        Dim varTela As f_ProdutosInventarios = Telas.f_ProdutosInventarios
        Clica(varTela.cmdEtiquetas)
        varTela.grdEtiquetas.Rows.Clear()
        For i As Integer = 0 To varItens.Length - 1 Step 2
            varTela.grdEtiquetas.Rows.Add()
            Cadastra_Fornecedor_Produto(varItens(i), "", "78900" & varItens(i) & "1")
            Digita(varTela, varTela.grdEtiquetas, i \ 2, "EtqCodigoProduto", varItens(i))
            Digita(varTela, varTela.grdEtiquetas, i \ 2, "EtqQuantidade", varItens(i + 1))
        Next
        varTela.cboEtiqueta.Text = varModelo
        Clica(varTela.cmdImprimirEtq)
        Return varTela
    End Function

    ' Etiquetas "PDF - Argox": uma etiqueta por unidade pedida de cada produto.
    <Fact>
    Public Sub Etiquetas_PDF_Argox_saem_na_quantidade_pedida()
        Prepara()
        Af_Fontes.Fontes_PDF()
        Dim varPDF As String = App_Path() & "/Relatorios/Produtos/Etiquetas/PDF-Argox.PDF"
        File.Delete(varPDF)
        Using r As New Respostas(DialogResult.OK)
            Try
                Imprime_Etiquetas("PDF - Argox", "600101", "3", "600102", "2").Close()
            Catch ex As TargetInvocationException When TypeOf ex.InnerException Is System.ComponentModel.Win32Exception
                ' Sem programa que abra o PDF na máquina de testes; o arquivo já está gravado.
                Telas.f_ProdutosInventarios.Close()
            End Try
        End Using
        Dim varTextos As List(Of String) = Textos_Tj(varPDF)
        ' Cada etiqueta traz o código duas vezes: na descrição ("PRODUTO 600101") e na coluna do código.
        Assert.Equal(2 * 3, varTextos.Where(Function(x) x = "600101").Count)
        Assert.Equal(2 * 2, varTextos.Where(Function(x) x = "600102").Count)
    End Sub

    ' Etiquetas "Html - A4": a folha é gravada; sem impressora o trabalho para ali com aviso e a
    ' tela fica.
    <Fact>
    Public Sub Etiquetas_A4_gravam_a_folha_e_param_sem_impressora()
        Prepara()
        BancoDados.Config_VeltaTia("CR-ParcelamentoPadrao", "4", False, True, "*", "")
        Using r As New Respostas(DialogResult.OK)
            Dim varTela As f_ProdutosInventarios = Imprime_Etiquetas("Html - A4", "600103", "2")
            Assert.Contains(r.Textos, Function(x) x.StartsWith("Não foi possível imprimir"))
            Assert.Contains("id=""Descricao-2"">PRODUTO 600103", File.ReadAllText(App_Path() & "/Relatorios/Produtos/Etiquetas/Rel-ModeloA4.Html"))
            ' Preço 20,00 em 4 parcelas: 5,00 cada.
            Assert.Contains("id=""ValorParcela-2"">5,00", File.ReadAllText(App_Path() & "/Relatorios/Produtos/Etiquetas/Rel-ModeloA4.Html"))
            Assert.True(varTela.Visible)
            Telas.f_Relatorio.Close()
            varTela.Close()
        End Using
    End Sub

    ' Contagem: a lista do grupo segue as opções da tela; o relatório de promoção a deixa só com
    ' os produtos em promoção, e gravar uma contagem vazia não traz os produtos ativos.
    <Fact>
    Public Sub Contagem_lista_o_grupo_pelas_opcoes_e_pela_promocao()
        Prepara()
        Consulta("Delete from produtos_grupos Where Codigo = '613'; Insert into produtos_grupos (Codigo, Descricao) values ('613', 'GRUPO CONTAGEM');")
        For Each varCodigo As String In {"600111", "600112", "600113"}
            Cadastra_Fornecedor_Produto(varCodigo, "", "78900" & varCodigo & "1")
        Next
        Consulta("Update produtos set Grupo = '613' Where CodigoProduto in ('600111', '600112', '600113'); Update produtos set PrecoPromocao = 15, DataFimPromocao = '2099-12-31' Where CodigoProduto = '600111'; Update produtos set EstQuantidade_000001 = 0 Where CodigoProduto = '600113'")
        Using r As New Respostas(DialogResult.Yes)
            Clica(Telas.f_MenuCadastrosOutros.cmdInventarios)
            Dim varTela As f_ProdutosInventarios = Telas.f_ProdutosInventarios
            Dim Codigos = Function() String.Join(" ", varTela.grdProdCont.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) x.Cells("CodigoProduto").Value))
            Clica(varTela.cmdContagem)
            varTela.chkPositivos.Checked = True
            varTela.txtGrupoInterno.Text = "613"
            Chama(varTela, "txtGrupoInterno_LostFocus", varTela.txtGrupoInterno, EventArgs.Empty)
            Assert.Equal("600111 600112", Codigos())
            varTela.cboTipoRel.Text = "Produtos em Promoção"
            Assert.Equal("600111", Codigos())
            varTela.txtGrupoInterno.Text = ""
            Chama(varTela, "txtGrupoInterno_LostFocus", varTela.txtGrupoInterno, EventArgs.Empty)
            varTela.grdProdCont.Rows.Clear()
            Clica(varTela.cmdGravar)
            Assert.Equal("", Codigos())
            varTela.Close()
        End Using
    End Sub

    ' Estoque mínimo: média de venda por dia do período vezes o fator K, gravada no produto.
    <Fact>
    Public Sub Estoque_minimo_calcula_pela_venda_media_e_grava()
        Prepara()
        Consulta("Delete from produtos_grupos Where Codigo = '612'; Insert into produtos_grupos (Codigo, Descricao) values ('612', 'GRUPO MINIMO');")
        Cadastra_Fornecedor_Produto("600090", "", "7890000600092")
        Consulta("Update produtos set Grupo = '612', EstMinimo_000001 = null Where CodigoProduto = '600090'")
        Cadastra_Cliente("600091")
        Consulta("Delete vendai from vendai join vendac on vendai.Id_Referencia = concat('VDC-', vendac.Id_Chave) Where vendac.DataIND between '20390101' and '20390131'; Delete from vendac Where DataIND between '20390101' and '20390131'")
        Grava_Venda("600091", New Date(2039, 1, 3), "600090", 12, 120, "Din")
        Grava_Venda("600091", New Date(2039, 1, 8), "600090", 18, 180, "Din")
        Using r As New Respostas(DialogResult.Yes)
            Clica(Telas.f_MenuCadastrosOutros.cmdInventarios)
            Dim varTela As f_ProdutosInventarios = Telas.f_ProdutosInventarios
            Clica(varTela.cmdMinimo)
            varTela.txtMinGrupo.Text = "612"
            Chama(varTela, "txtMinGrupo_LostFocus", varTela.txtMinGrupo, EventArgs.Empty)
            Assert.Equal("600090", varTela.grdMinimo.Rows(0).Cells("MinCodigoProduto").Value)
            ' Início e fim no mesmo dia: a média é a venda desse dia, sem dividir por zero.
            varTela.txtFatorK.Text = "10"
            varTela.cmdMinDataIni.Value = New Date(2039, 1, 3)
            varTela.cmdMinDataIni.Checked = True
            varTela.cmdMinDataFIM.Value = New Date(2039, 1, 3)
            varTela.cmdMinDataFIM.Checked = True
            Clica(varTela.cmdCalcMinimo)
            Assert.Equal("12,000", varTela.grdMinimo.Rows(0).Cells("VMD").Value)
            ' 30 vendidos em 10 dias (1 a 10, os dois inclusos): 3 por dia; fator K 10 dá mínimo 30.
            varTela.cmdMinDataIni.Value = New Date(2039, 1, 1)
            varTela.cmdMinDataFIM.Value = New Date(2039, 1, 10)
            Clica(varTela.cmdCalcMinimo)
            Assert.Equal("3,000", varTela.grdMinimo.Rows(0).Cells("VMD").Value)
            Assert.Equal(30, CInt(varTela.grdMinimo.Rows(0).Cells("MinMinimo").Value))
            Clica(varTela.cmdGravaMinimo)
            Assert.Equal(30.0, CDbl(Consulta("Select EstMinimo_000001 from produtos Where CodigoProduto = '600090'").Rows(0)(0)))
            ' 999: os produtos sem grupo.
            Consulta("Update produtos set Grupo = null Where CodigoProduto = '600090'")
            varTela.txtMinGrupo.Text = "999"
            Chama(varTela, "txtMinGrupo_LostFocus", varTela.txtMinGrupo, EventArgs.Empty)
            Assert.Contains(varTela.grdMinimo.Rows.Cast(Of DataGridViewRow), Function(x) x.Cells("MinCodigoProduto").Value = "600090")
            varTela.Close()
        End Using
    End Sub

    ' Planilha Defend (ImportaDefend): a linha marcada com x na coluna 2 tira o produto da lista da sua loja (Sis: produtoss, Fer: produtosf).
    <Fact>
    Public Sub Planilha_Defend_tira_da_loja_os_produtos_marcados_com_x()
        Prepara()
        Consulta("Delete from produtoss Where CodigoProduto in ('600801', '600802'); Delete from produtosf Where CodigoProduto = '600803';" &
                 "Insert into produtoss (CodigoProduto) values ('600801'), ('600802'); Insert into produtosf (CodigoProduto) values ('600803')")
        Directory.CreateDirectory("C:/Intel")
        Dim varPlan = New Microsoft.Office.Interop.Excel.Application().Workbooks.Add()
        Dim varLinhas As String()() = {({"x", "Sis", "600801"}), ({Nothing, "Sis", "600802"}), ({"X", "Fer", "600803"})}
        For i As Integer = 0 To 2
            For c As Integer = 0 To 2
                If varLinhas(i)(c) IsNot Nothing Then varPlan.Worksheets(1).Cells(3 + i, 2 + c).Value = varLinhas(i)(c)
            Next
        Next
        varPlan.SaveAs("C:\Intel\Defend.xlsx")
        varPlan.Close()
        Using r As New Respostas(DialogResult.OK)
            Using varTela As New f_ProdutosInventarios
                Chama(varTela, "ImportaDefend")
            End Using
        End Using
        Assert.Equal({"600802"}, Consulta("Select CodigoProduto from produtoss Where CodigoProduto in ('600801', '600802')").Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString))
        Assert.Equal(0, Consulta("Select * from produtosf Where CodigoProduto = '600803'").Rows.Count)
    End Sub

    ' Planilha de estoques (ExportaNovaEra2): o código da aba EstoqueC que falta na EstoqueO fica em
    ' azul e negrito, também quando é o começo de um código de lá.
    <Fact>
    Public Sub Planilha_de_estoques_destaca_o_codigo_que_falta_mesmo_sendo_inicio_de_outro()
        Prepara()
        Using varLivro As New ClosedXML.Excel.XLWorkbook
            varLivro.AddWorksheet("EstoqueO").Cell(5, 2).SetValue("600123")
            Dim varPlan = varLivro.AddWorksheet("EstoqueC")
            varPlan.Cell(5, 2).SetValue("600123")
            varPlan.Cell(5, 5).SetValue(4)
            varPlan.Cell(6, 2).SetValue("60012")
            varPlan.Cell(6, 5).SetValue(2)
            varLivro.SaveAs("C:/NCM-2.xlsx")
        End Using
        For Each varAntigo As String In Directory.GetFiles("C:", "NCM-*.XLSX")
            File.Delete(varAntigo)
        Next
        ' A planilha é gravada em "c:\", que é a pasta "C:" como no disco do Windows e na pasta do
        ' programa (o start.sh liga "c:" a "C:"). A pasta "c:" à parte dos testes dá lugar a essa
        ' ligação enquanto isso: com as duas, o Mono copia o arquivo para uma e o procura na outra.
        Directory.CreateDirectory("c:")
        Directory.Move("c:", "c-testes")
        Process.Start("ln", "-s C: c:").WaitForExit()
        Try
            Using r As New Respostas(DialogResult.OK)
                Using varTela As New f_ProdutosInventarios
                    Chama(varTela, "ExportaNovaEra2")
                End Using
            End Using
        Finally
            File.Delete("c:")
            Directory.Move("c-testes", "c:")
        End Try
        Using varLivro As New ClosedXML.Excel.XLWorkbook(Directory.GetFiles("C:", "NCM-*.XLSX").Single)
            Assert.False(varLivro.Worksheet("EstoqueC").Cell(5, 2).Style.Font.Bold)
            Assert.True(varLivro.Worksheet("EstoqueC").Cell(6, 2).Style.Font.Bold)
        End Using
    End Sub

End Class
