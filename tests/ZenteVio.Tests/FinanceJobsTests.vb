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

End Class
