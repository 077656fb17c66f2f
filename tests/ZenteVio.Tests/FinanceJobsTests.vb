Imports System.Windows.Forms

' Financeiro e caixa: contas a receber e a pagar, mensalidades, caixa, demonstrativo, centros de custo e DRE.
' As linhas gravadas por estes testes usam códigos começados por 7.
Public Class FinanceJobsTests

    ' As telas como o programa as abre (instâncias padrão de My.Forms).
    Private ReadOnly Property Telas As ZenteVio.My.MyProject.MyForms
        Get
            Return ZenteVio.My.MyProject.Forms
        End Get
    End Property

    Private Sub Entra()
        Inicia_Programa()
        Af_Fontes.Fontes_PDF() ' como f_Splash, antes do primeiro PDF
        Telas.f_Principal.lblUsuarioCod.Text = "001"
        Telas.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
        Consulta("insert into clientes (Codigo, Nome, CPF) select @p0, @p1, @p2 from dual where not exists (select 1 from clientes where Codigo = @p0)", "700021", "CLIENTE FINANCEIRO 7", "700.000.000-21")
        Consulta("insert into caixas (CodigoCaixa, CodigoLoja, Descricao, TipoCaixa) select @p0, @p1, @p2, @p3 from dual where not exists (select 1 from caixas where CodigoCaixa = @p0)", "721", varVG_Empresa.CodigoLoja, "CAIXA TESTE 721", "Geral")
    End Sub

    ' Chama o tratador (Private) de um botão que a tela deixa escondido por configuração.
    Private Sub Handler(ByVal varTela As Form, ByVal varNome As String)
        varTela.GetType.GetMethod(varNome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(varTela, {varTela, EventArgs.Empty})
    End Sub

    ' Job 21: inclui a conta, baixa com entrada no caixa, desfaz e exclui.
    <Fact>
    Public Sub Contas_receber_inclui_baixa_desfaz_e_exclui()
        Entra()
        Consulta("delete from contas_rp where CodigoParticipante = @p0", "700021")
        Consulta("delete from caixa_demonstrativo where CodigoCaixa = @p0", "721")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_ContasR_Add = Telas.f_ContasR_Add
            varTela.Show()
            Application.DoEvents()
            varTela.txtCliente.Text = "700021"
            varTela.Procura_Cliente()
            varTela.txtDocumento.Text = "7DOC21"
            varTela.grdVencimentos.Rows.Add("", "1", "", "", "10/01/2030", "150,00", "")
            varTela.cmdGravar.PerformClick()
            Dim varConta As DataTable = Consulta("select * from contas_rp where CodigoParticipante = @p0", "700021")
            Assert.Equal(1, varConta.Rows.Count)
            Assert.Equal("00", varConta.Rows(0)("Situacao"))
            Dim varChave As String = varConta.Rows(0)("Id_Chave").ToString

            varTela.txtCliente.Text = "700021"
            varTela.Procura_Cliente()
            varTela.cmdAberto.PerformClick()
            Assert.Equal(1, varTela.grdAbertas.Rows.Count)
            varTela.grdAbertas.Rows(0).Cells("Baixar").Value = True
            varTela.lblCaixaCod.Text = "721"
            varTela.Procura_Caixa()
            varTela.cmdBaixar.PerformClick()
            Console.WriteLine(String.Join("|", r.Textos))
            varConta = Consulta("select * from contas_rp where Id_Chave = @p0", varChave)
            Assert.Equal("90", varConta.Rows(0)("Situacao"))
            Assert.Equal(150.0, CDbl(varConta.Rows(0)("ValorRecebido")))
            Dim varCaixa As DataTable = Consulta("select * from caixa_demonstrativo where Id_Referencia = @p0", "CRc-" & varChave)
            Assert.Equal(1, varCaixa.Rows.Count)
            Assert.Equal(150.0, CDbl(varCaixa.Rows(0)("Valor")))
            Assert.True(File.Exists(Path.Combine(AFuncoes.App_Path, "Relatorios", "ContasReceber", "PDF-Recibo.PDF")))

            varTela.cmdHistorico.PerformClick()
            Assert.Equal(1, varTela.grdPagas.Rows.Count)
            varTela.grdPagas.CurrentCell = varTela.grdPagas.Rows(0).Cells("Id_ChavePg")
            varTela.cmdDesfazerPago.PerformClick()
            Assert.Equal("00", Consulta("select Situacao from contas_rp where Id_Chave = @p0", varChave).Rows(0)(0))
            Assert.Equal(0, Consulta("select * from caixa_demonstrativo where Id_Referencia = @p0", "CRc-" & varChave).Rows.Count)

            varTela.cmdAberto.PerformClick()
            varTela.grdAbertas.Rows(0).Cells("Baixar").Value = True
            varTela.cmdExcluir.PerformClick()
            Assert.Equal("80", Consulta("select Situacao from contas_rp where Id_Chave = @p0", varChave).Rows(0)(0))
            varTela.Close()
        End Using
    End Sub

    ' Job 20: inclui a conta a pagar (com plano de contas), baixa pelo caixa, desfaz e exclui.
    <Fact>
    Public Sub Contas_pagar_inclui_baixa_desfaz_e_exclui()
        Entra()
        Consulta("delete from contas_rp where CodigoParticipante = @p0", "700020")
        Consulta("insert into clientes (Codigo, Nome, CPF) select @p0, @p1, @p2 from dual where not exists (select 1 from clientes where Codigo = @p0)", "700020", "FORNECEDOR FINANCEIRO 7", "70.000.000/0001-20")
        Consulta("insert into caixa_planocontas (Codigo, Descricao) select @p0, @p1 from dual where not exists (select 1 from caixa_planocontas where Codigo = @p0)", "003.70", "DESPESAS TESTE 7")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_ContasP_Add = Telas.f_ContasP_Add
            varTela.Show()
            Application.DoEvents()
            varTela.txtCliente.Text = "700020"
            varTela.Procura_Cliente()
            varTela.txtPContas.Text = "3.70"
            varTela.Procura_PConta()
            varTela.cboTipo.Text = "Boletos"
            varTela.txtDocumento.Text = "7DOC20"
            varTela.grdVencimentos.Rows.Add("1", "", "", "10/02/2030", "80,00")
            varTela.grdVencimentos.Rows.Add("2", "", "", "10/03/2030", "70,00")
            varTela.cmdGravar.PerformClick()
            Console.WriteLine(String.Join("|", r.Textos))
            Dim varContas As DataTable = Consulta("select * from contas_rp where CodigoParticipante = @p0 order by Vencimento", "700020")
            Assert.Equal(2, varContas.Rows.Count)
            Assert.Equal("P", varContas.Rows(0)("TipoRP"))
            Assert.Equal("003.70", varContas.Rows(0)("CPlanoContas"))
            Dim varChave As String = varContas.Rows(0)("Id_Chave").ToString

            varTela.txtCliente.Text = "700020"
            varTela.Procura_Cliente()
            varTela.cmdAberto.PerformClick()
            Assert.Equal(2, varTela.grdAbertas.Rows.Count)
            varTela.grdAbertas.Rows(0).Cells("Baixar").Value = True
            varTela.lblCaixaCod.Text = "721"
            varTela.Procura_Caixa()
            varTela.cmdBaixar.PerformClick()
            Assert.Equal("90", Consulta("select Situacao from contas_rp where Id_Chave = @p0", varChave).Rows(0)(0))
            Dim varCaixa As DataTable = Consulta("select * from caixa_demonstrativo where Id_Referencia = @p0", "CPg-" & varChave)
            Assert.Equal(1, varCaixa.Rows.Count)
            Assert.Equal("S", varCaixa.Rows(0)("TipoES"))

            varTela.cmdHistorico.PerformClick()
            Assert.Equal(1, varTela.grdPagas.Rows.Count)
            varTela.grdPagas.CurrentCell = varTela.grdPagas.Rows(0).Cells("Id_ChavePg")
            varTela.cmdDesfazerPago.PerformClick()
            Assert.Equal("00", Consulta("select Situacao from contas_rp where Id_Chave = @p0", varChave).Rows(0)(0))
            Assert.Equal(0, Consulta("select * from caixa_demonstrativo where Id_Referencia = @p0", "CPg-" & varChave).Rows.Count)

            varTela.cmdAberto.PerformClick()
            varTela.grdAbertas.Rows(1).Cells("Baixar").Value = True
            varTela.cmdExcluir.PerformClick()
            Assert.Equal(1, Consulta("select * from contas_rp where CodigoParticipante = @p0", "700020").Rows.Count)
            varTela.Close()
        End Using
    End Sub

    ' Job 23: abre o caixa com troco vindo do caixa administrativo, retira, repõe e fecha com a contagem.
    <Fact>
    Public Sub Caixa_abre_retira_repoe_e_fecha_com_a_contagem()
        Entra()
        Consulta("insert into caixas (CodigoCaixa, CodigoLoja, Descricao, TipoCaixa) select @p0, @p1, @p2, @p3 from dual where not exists (select 1 from caixas where CodigoCaixa = @p0)", "723", varVG_Empresa.CodigoLoja, "CAIXA PDV 723", "PDV - Atendimento")
        Consulta("delete from pagamentos where Caixa = @p0", "723")
        Consulta("delete from caixa_demonstrativo where CodigoCaixa = @p0", "721")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_Caixa_FD_Cad = Telas.f_Caixa_FD_Cad
            varTela.Show()
            Application.DoEvents()
            varTela.lblCaixaCod.Text = "723"
            varTela.Procura_Caixa()
            varTela.lblCodCaixaDest.Text = "721"
            varTela.Procura_CaixaDest()
            Assert.Equal("-", varTela.LblSituacao.Text)

            varTela.txtAbertura.Text = "100,00"
            varTela.cmdAbrir.PerformClick()
            Assert.Equal("Aberto", varTela.LblSituacao.Text)
            Assert.Equal(100.0, CDbl(Consulta("select sum(Valor) from pagamentos where Caixa = @p0 and OrigemPagamento = 'Abertura'", "723").Rows(0)(0)))

            varTela.cmdRetirada.PerformClick()
            varTela.txtValor.Text = "30,00"
            varTela.txtMotivo.Text = "SANGRIA 7"
            varTela.cmdConfirma.PerformClick()
            varTela.cmdEntrar.PerformClick()
            varTela.txtValor.Text = "5,00"
            varTela.cmdConfirma.PerformClick()
            Console.WriteLine(String.Join("|", r.Textos))
            Assert.Equal(75.0, CDbl(Consulta("select sum(Valor) from pagamentos where Caixa = @p0", "723").Rows(0)(0)))
            ' o caixa administrativo deu o troco e recebeu a sangria, e repôs os 5,00
            Assert.Equal(-75.0, CDbl(Consulta("select sum(Valor) from caixa_demonstrativo where CodigoCaixa = @p0", "721").Rows(0)(0)))
            Assert.Equal(75.0, CDbl(varTela.LblTotalDia.Text))

            varTela.cmdTransferencias.PerformClick()
            Application.DoEvents()
            varTela.txtValorContado.Text = "70,00"
            Assert.Equal(-5.0, CDbl(varTela.lblDiferenca.Text))
            varTela.cmdQuebra.PerformClick()
            Dim varQuebra As DataTable = Consulta("select * from pagamentos where Caixa = @p0 and OrigemPagamento = 'Quebra'", "723")
            Assert.Equal(1, varQuebra.Rows.Count)
            Assert.Equal(-5.0, CDbl(varQuebra.Rows(0)("Valor")))

            ' cotações do dia (o painel só aparece com Caixa-CotacaoMoedas = 1)
            varTela.txtPeso.Text = "0,2500"
            varTela.txtDolar.Text = "5,40"
            Handler(varTela, "cmdCotacao_Click")
            Assert.Contains("Cotações atualizadas.", r.Textos)
            Assert.Equal(5.4, CDbl(Consulta("select Valor from cotacoes where Moeda = 'Dolar' order by Id desc limit 1").Rows(0)(0)))
            Assert.Equal(0.25, CDbl(Consulta("select Valor from cotacoes where Moeda = 'Peso' order by Id desc limit 1").Rows(0)(0)))

            varTela.cmdImprimir.PerformClick()
            Assert.True(File.Exists(Path.Combine(AFuncoes.App_Path, "Relatorios", "Caixa", "PDF2-FD-Resumo.pdf")))
            varTela.Close()
        End Using
    End Sub

    ' Job 24: aporte, retirada e transferência no demonstrativo do caixa administrativo; a transferência é excluída com as duas pernas.
    <Fact>
    Public Sub Demonstrativo_lanca_aporte_retirada_e_transferencia()
        Entra()
        Consulta("insert into caixas (CodigoCaixa, CodigoLoja, Descricao, TipoCaixa) select @p0, @p1, @p2, @p3 from dual where not exists (select 1 from caixas where CodigoCaixa = @p0)", "724", varVG_Empresa.CodigoLoja, "BANCO TESTE 724", "Administrativo")
        Consulta("delete from caixa_demonstrativo where CodigoCaixa = @p0 or CodigoCaixa = @p1", "721", "724")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_CaixaDemonstrativo_Add = Telas.f_CaixaDemonstrativo_Add
            varTela.Show()
            Application.DoEvents()
            varTela.lblCaixaCod.Text = "724"
            varTela.Procura_Caixa()

            varTela.cmdMovES.PerformClick()
            Application.DoEvents()
            varTela.txtValor.Text = "200,00"
            varTela.txtMotivoAp.Text = "APORTE 7"
            varTela.cmdConfirma.PerformClick()
            varTela.cmdMovES.PerformClick()
            Application.DoEvents()
            varTela.txtValorRet.Text = "50,00"
            varTela.txtMotivoRet.Text = "RETIRADA 7"
            varTela.cmdConfirmaRet.PerformClick()
            Assert.Equal(150.0, CDbl(varTela.LblSaldoCx.Text))
            Assert.Equal(150.0, CDbl(varTela.LblTotRes.Text))

            varTela.cmdTransferencias.PerformClick()
            Application.DoEvents()
            varTela.lblCodCaixaOrig.Text = "724"
            varTela.Procura_CaixaOrigem()
            varTela.lblCodCaixaDest.Text = "721"
            varTela.Procura_CaixaDest()
            varTela.txtValorTransf.Text = "40,00"
            varTela.cmdConfirmaTransf.PerformClick()
            Console.WriteLine(String.Join("|", r.Textos))
            Assert.Equal(40.0, CDbl(Consulta("select sum(Valor) from caixa_demonstrativo where CodigoCaixa = @p0", "721").Rows(0)(0)))
            varTela.cmdTransferencias.PerformClick()
            varTela.cmdRecalcular.PerformClick()
            Assert.Equal(110.0, CDbl(varTela.LblSaldoCx.Text))
            Assert.Equal(-40.0, CDbl(varTela.LblTotPat.Text))

            ' a saída da transferência: exclui as duas pernas
            Dim varLinha As DataGridViewRow = varTela.grdDCaixa.Rows.Cast(Of DataGridViewRow).First(Function(l) l.Cells("CodPC").FormattedValue.ToString = "LS")
            varTela.grdDCaixa.CurrentCell = varLinha.Cells("CodPC")
            Handler(varTela, "cmdExcluir_Click")
            Assert.Equal(0, Consulta("select * from caixa_demonstrativo where CodigoCaixa = @p0", "721").Rows.Count)
            Assert.Equal(150.0, CDbl(varTela.LblSaldoCx.Text))

            varTela.cmdImprimir.PerformClick()
            Assert.True(File.Exists(Path.Combine(AFuncoes.App_Path, "Relatorios", "Caixa", "Rel-DemonstrativoCaixa.html")))
            varTela.Close()
        End Using
    End Sub

    ' Job 16: inclui a mensalidade do cliente e gera as contas a receber de três competências, sem repetir na segunda vez.
    <Fact>
    Public Sub Mensalidades_geram_as_contas_a_receber_uma_vez_por_mes()
        Entra()
        Consulta("insert into clientes (Codigo, Nome, CPF) select @p0, @p1, @p2 from dual where not exists (select 1 from clientes where Codigo = @p0)", "700016", "CLIENTE MENSAL 7", "700.000.000-16")
        Consulta("insert into caixa_planocontas (Codigo, Descricao) select @p0, @p1 from dual where not exists (select 1 from caixa_planocontas where Codigo = @p0)", "004.70", "MENSALIDADES TESTE 7")
        Consulta("delete from contas_mensalrp where CodigoParticipante = @p0", "700016")
        Consulta("delete from contas_rp where CodigoParticipante = @p0", "700016")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_ContasR_Mensais = Telas.f_ContasR_Mensais
            varTela.Show()
            Application.DoEvents()
            varTela.cmdProdutosAdd.PerformClick()
            varTela.txtCliente.Text = "700016"
            varTela.Procura_Cliente()
            Assert.Equal("CLIENTE MENSAL 7", varTela.lblClienteInc.Text)
            varTela.txtVencDia.Text = "10"
            varTela.txtValorInc.Text = "99,90"
            varTela.txtPContas.Text = "4.70"
            varTela.Procura_PConta()
            varTela.cmdGravar.PerformClick()
            Dim varMensal As DataTable = Consulta("select * from contas_mensalrp where CodigoParticipante = @p0", "700016")
            Assert.Equal(1, varMensal.Rows.Count)
            Assert.Equal("004.70", varMensal.Rows(0)("CPlanoContas"))

            varTela.cmdPesquisa.PerformClick()
            Dim varLinha As DataGridViewRow = varTela.grdGMensal.Rows.Cast(Of DataGridViewRow).First(Function(l) l.Cells("CodigoCliente").FormattedValue.ToString = "700016")
            varLinha.Cells("Seleciona").Value = True
            varTela.cmdMesAnoINI.Value = New Date(2031, 1, 15)
            varTela.cmdMesAnoFIM.Value = New Date(2031, 3, 15)
            varTela.cmdGerar.PerformClick()
            Console.WriteLine(String.Join("|", r.Textos))
            Dim varContas As DataTable = Consulta("select * from contas_rp where CodigoParticipante = @p0 order by Vencimento", "700016")
            Assert.Equal(3, varContas.Rows.Count)
            Assert.Equal(New Date(2031, 1, 10), CDate(varContas.Rows(0)("Vencimento")))
            Assert.Equal(99.9, CDbl(varContas.Rows(2)("ValorParcela")))
            Assert.Equal("004.70", varContas.Rows(2)("CPlanoContas"))

            varTela.cmdGerar.PerformClick()
            Assert.Equal(3, Consulta("select * from contas_rp where CodigoParticipante = @p0", "700016").Rows.Count)
            Assert.Equal("3", varTela.lblEncontradas.Text)
            Assert.Equal("0", varTela.lblGeradas.Text)

            varLinha = varTela.grdGMensal.Rows.Cast(Of DataGridViewRow).First(Function(l) l.Cells("CodigoCliente").FormattedValue.ToString = "700016")
            varLinha.Cells("Seleciona").Value = True
            varTela.cmdExcluir.PerformClick()
            Assert.Equal(0, Consulta("select * from contas_mensalrp where CodigoParticipante = @p0", "700016").Rows.Count)
            varTela.Close()
        End Using
    End Sub

    ' Job 22: calendário e listagem das contas a pagar do mês, com o detalhe do dia e o gráfico de pagas/vencidas/a vencer.
    <Fact>
    Public Sub Listagem_mostra_o_calendario_a_lista_e_o_grafico_do_mes()
        Entra()
        Consulta("insert into clientes (Codigo, Nome, CPF) select @p0, @p1, @p2 from dual where not exists (select 1 from clientes where Codigo = @p0)", "700022", "FORNECEDOR LISTA 7", "70.000.000/0001-22")
        Consulta("delete from contas_rp where CodigoParticipante = @p0", "700022")
        Consulta("insert into contas_rp (Id_Chave, TipoRP, CodigoParticipante, Situacao, Vencimento, ValorParcela, Observacao) values ('7022A', 'P', @p0, '00', '2033-06-08', 60, ''), ('7022B', 'P', @p0, '00', '2033-06-08', 40, '')", "700022")
        Consulta("insert into contas_rp (Id_Chave, TipoRP, CodigoParticipante, Situacao, Vencimento, ValorParcela, ValorRecebido, DataPagamento, Observacao) values ('7022C', 'P', @p0, '90', '2033-06-09', 25, 25, '2033-06-09', '')", "700022")
        Using r As New Respostas(DialogResult.Yes)
            Telas.f_ContasP_Mais.Show()
            Telas.f_ContasP_Mais.cmdFind.PerformClick()
            Dim varTela As f_ContasP_ConsE = Telas.f_ContasP_ConsE
            Application.DoEvents()
            Assert.Equal("P", varTela.varTipoRP)
            varTela.cmdMesAno.Value = New Date(2033, 6, 20)
            ' 08/06/2033 é uma quarta-feira (coluna 3); a linha de baixo traz os valores
            Dim varLinha As Integer = varTela.grdCalendar.Rows.Cast(Of DataGridViewRow).First(Function(l) CStr(l.Cells(3).Value) = "8").Index
            Assert.Equal(100.0, CDbl(varTela.grdCalendar.Rows(varLinha + 1).Cells(3).Value))
            Assert.Equal(125.0, CDbl(varTela.grdCalendar.Rows(varLinha + 1).Cells(7).Value))

            varTela.txtFornecedor.Text = "700022"
            varTela.Procura_Fornecedor()
            varTela.cmdDataIni.Value = New Date(2033, 6, 1)
            varTela.cmdDataFim.Value = New Date(2033, 6, 30)
            varTela.chkPagas.Checked = True
            varTela.cmdAberto.PerformClick()
            Assert.Equal(3, varTela.grdPagas.Rows.Count)
            Assert.Equal(125.0, CDbl(varTela.LblTotalPesq.Text))
            Assert.Equal(25.0, CDbl(varTela.LblTotPago.Text))
            varTela.cmdImprimir.PerformClick()
            Console.WriteLine(String.Join("|", r.Textos))
            Assert.True(File.Exists(Path.Combine(AFuncoes.App_Path, "Relatorios", "ContasPagar", "PDF2-ContasPagar.pdf")))

            varTela.cmdDetalhar.PerformClick()
            Dim varGrafico As f_ContasP_ConsD = Telas.f_ContasP_ConsD
            Application.DoEvents()
            Assert.Equal(25.0, CDbl(varGrafico.grd1.Rows(0).Cells("Valor").Value))
            Assert.Equal(100.0, CDbl(varGrafico.grd1.Rows(2).Cells("Valor").Value))
            Assert.Equal(3, varGrafico.Chart1.Series("Series1").Points.Count)
            varGrafico.Processa_ContasAberto(New Date(2033, 6, 8), 0)
            Assert.Equal(2, varGrafico.grdAbertas.Rows.Count)
            varGrafico.Close()
            varTela.Close()
            Telas.f_ContasP_Mais.Close()
        End Using
    End Sub

    ' Job 25: evento gravado com o saldo (despesas ligadas a ele) e centro de custo com subcentro, excluídos juntos.
    <Fact>
    Public Sub Centro_de_custo_e_evento_gravam_mostram_saldo_e_excluem()
        Entra()
        Consulta("delete from centrocusto where Codigo like '70%'")
        Consulta("delete from contas_rp where Id_Chave = '7025A'")
        Consulta("insert into contas_rp (Id_Chave, TipoRP, CodigoParticipante, Situacao, Vencimento, ValorParcela, CCentroCusto, Observacao) values ('7025A', 'P', '700020', '00', '2033-07-01', 300, '701', '')")
        Consulta("insert into centrocusto (Codigo, Descricao, TipoCCEv) values ('702', 'OBRAS 7', 'CC')")
        Using r As New Respostas(DialogResult.Yes)
            Telas.f_MenuConsultas.Show()
            Dim varTela As f_Caixa_CC_Cad = Telas.f_Caixa_CC_Cad
            CallByName(Telas.f_MenuConsultas, "cmdCentroCusto_Click", CallType.Method, Nothing, EventArgs.Empty)
            Application.DoEvents()
            Assert.Equal(1, varTela.PN_Tab1.SelectedIndex)
            varTela.txtCodigo.Text = "701"
            varTela.txtDescricao.Text = "FEIRA 7"
            varTela.cmdDataINI.Value = New Date(2033, 7, 1)
            varTela.cmdGravar.PerformClick()
            Dim varEvento As DataTable = Consulta("select * from centrocusto where Codigo = '701'")
            Assert.Equal("EV", varEvento.Rows(0)("TipoCCEv"))
            Assert.Equal("FEIRA 7", varEvento.Rows(0)("Descricao"))
            varTela.txtCodigo.Text = "701"
            varTela.Procura_Registro()
            Assert.Equal(-300.0, CDbl(varTela.LblSaldoEv.Text))

            varTela.cmdCC.PerformClick()
            varTela.Procura_Registros()
            varTela.tvGrupo.SelectedNode = varTela.tvGrupo.Nodes.Find("702", True)(0)
            varTela.cmdNew.PerformClick()
            Dim varNo As TreeNode = varTela.tvGrupo.Nodes.Find("702.01", True)(0)
            varTela.tvGrupo.SelectedNode = varNo
            varTela.GetType.GetMethod("tvGrupo_AfterLabelEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(varTela, {varTela.tvGrupo, New NodeLabelEditEventArgs(varNo, "SETOR 7")})
            Assert.Equal("SETOR 7", Consulta("select Descricao from centrocusto where Codigo = '702.01'").Rows(0)(0))

            varTela.tvGrupo.SelectedNode = varTela.tvGrupo.Nodes.Find("702", True)(0)
            varTela.cmdExcluir.PerformClick()
            Console.WriteLine(String.Join("|", r.Textos))
            Assert.Equal(0, Consulta("select * from centrocusto where Codigo like '702%'").Rows.Count)
            varTela.Close()
            Telas.f_MenuConsultas.Close()
        End Using
    End Sub

End Class
