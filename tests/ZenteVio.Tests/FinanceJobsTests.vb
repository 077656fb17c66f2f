Imports System.Windows.Forms

' Financeiro e caixa: contas a receber e a pagar, mensalidades, caixa, demonstrativo, centros de custo e DRE.
' As linhas gravadas por estes testes usam códigos começados por 7.
Public Class FinanceJobsTests
    Implements IDisposable

    ' As telas como o programa as abre (instâncias padrão de My.Forms).
    Private ReadOnly Property Telas As ZenteVio.My.MyProject.MyForms
        Get
            Return ZenteVio.My.MyProject.Forms
        End Get
    End Property

    Private Sub Entra()
        ' Each test starts here because xUnit creates a new instance of the class for every test.
        Inicia_Programa()
        Af_Fontes.Fontes_PDF() ' como f_Splash, antes do primeiro PDF
        ' The signed-in user is set on the main form's labels, the same way as in the document
        ' tests.
        Telas.f_Principal.lblUsuarioCod.Text = "001"
        Telas.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
        ' Ensures plan account 003.70 exists. The "where not exists" clause turns the insert into
        ' a no-op when the row is already there, so repeated or parallel runs add nothing. The
        ' tests type this account as "3.70".
        Consulta("insert into caixa_planocontas (Codigo, Descricao) select @p0, @p1 from dual where not exists (select 1 from caixa_planocontas where Codigo = @p0)", "003.70", "DESPESAS TESTE 7")
    End Sub

    ' Cada teste usa os seus clientes e caixas (outras execuções da suíte podem correr ao mesmo tempo).
    Private Sub Cliente(ByVal varCodigo As String)
        ' Inserts the client only if it is missing. Its CPF is built from the last three digits of
        ' the code, so "700021" gives "700.000.021-00".
        Consulta("insert into clientes (Codigo, Nome, CPF) select @p0, @p1, @p2 from dual where not exists (select 1 from clientes where Codigo = @p0)", varCodigo, "PARTICIPANTE " & varCodigo, "700.000." & Right(varCodigo, 3) & "-00")
        ' Deleting every account of this participant makes row counts such as "exactly one" hold
        ' no matter what earlier runs left.
        Consulta("delete from contas_rp where CodigoParticipante = @p0", varCodigo)
    End Sub

    Private Sub Caixa(ByVal varCodigo As String, ByVal varTipo As String)
        ' The same idempotent insert for a cash register, tied to the company's store code and
        ' given the type the test needs.
        Consulta("insert into caixas (CodigoCaixa, CodigoLoja, Descricao, TipoCaixa) select @p0, @p1, @p2, @p3 from dual where not exists (select 1 from caixas where CodigoCaixa = @p0)", varCodigo, varVG_Empresa.CodigoLoja, "CAIXA TESTE " & varCodigo, varTipo)
        ' Clearing the register's statement and payments lets every sum asserted later start from
        ' zero.
        Consulta("delete from caixa_demonstrativo where CodigoCaixa = @p0", varCodigo)
        Consulta("delete from pagamentos where Caixa = @p0", varCodigo)
    End Sub

    ' Ao fim de cada teste fecha as telas que ele abriu (painéis laterais, relatórios), como o usuário faria.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms are closed inside a Respostas created with DialogResult.Yes.
        Using r As New Respostas(DialogResult.Yes)
            ' ToList copies the list first, because closing a form removes it from
            ' Application.OpenForms while the loop is still running.
            For Each varForm As Form In Application.OpenForms.Cast(Of Form).ToList
                ' Only forms from the program's assembly are closed, and the main form is left
                ' open.
                If varForm.GetType.Assembly Is GetType(f_Principal).Assembly AndAlso Not TypeOf varForm Is f_Principal Then varForm.Close()
            Next
        End Using
    End Sub

    ' Chama o tratador (Private) de um botão que a tela deixa escondido por configuração.
    Private Sub Handler(ByVal varTela As Form, ByVal varNome As String)
        ' The handler is invoked with the form itself as the sender and EventArgs.Empty, so a
        ' handler that reads its sender sees the form, not a button.
        varTela.GetType.GetMethod(varNome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(varTela, {varTela, EventArgs.Empty})
    End Sub

    ' Job 21: inclui a conta, baixa com entrada no caixa, desfaz e exclui.
    <Fact>
    Public Sub Contas_receber_inclui_baixa_desfaz_e_exclui()
        Entra()
        Cliente("700021")
        Caixa("721", "Geral")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_ContasR_Add = Telas.f_ContasR_Add
            varTela.Show()
            Application.DoEvents()
            ' sair da grade "Em aberto" (ao fechar a tela) antes de ela ser carregada não grava nada
            Handler(varTela, "grdAbertas_Validated")
            varTela.txtCliente.Text = "700021"
            varTela.Procura_Cliente()
            varTela.txtDocumento.Text = "7DOC21"
            ' A single installment of 150,00 with a due date; the other cells stay empty.
            varTela.grdVencimentos.Rows.Add("", "1", "", "", "10/01/2030", "150,00", "")
            varTela.cmdGravar.PerformClick()
            Dim varConta As DataTable = Consulta("select * from contas_rp where CodigoParticipante = @p0", "700021")
            Assert.Equal(1, varConta.Rows.Count)
            ' "00" is the open status. After payment it becomes "90", and after deletion "80", as
            ' the later asserts show.
            Assert.Equal("00", varConta.Rows(0)("Situacao"))
            Dim varChave As String = varConta.Rows(0)("Id_Chave").ToString

            ' "Em aberto" sem cliente na tela lista as contas de todos; marca-se a deste cliente
            varTela.txtCliente.Text = ""
            varTela.Procura_Cliente()
            varTela.cmdAberto.PerformClick()
            ' This list also holds open accounts from parallel runs, so the row is found by its
            ' key instead of its position.
            Dim varAberta As DataGridViewRow = varTela.grdAbertas.Rows.Cast(Of DataGridViewRow).First(Function(l) l.Cells("Id_Chave").FormattedValue.ToString = varChave)
            ' The Baixar cell is made current before it is ticked, the way a user would reach it.
            varTela.grdAbertas.CurrentCell = varAberta.Cells("Baixar")
            varAberta.Cells("Baixar").Value = True
            varTela.lblCaixaCod.Text = "721"
            ' Register 721 receives the cash entry for this payment.
            varTela.Procura_Caixa()
            varTela.cmdBaixar.PerformClick()
            varConta = Consulta("select * from contas_rp where Id_Chave = @p0", varChave)
            Assert.Equal("90", varConta.Rows(0)("Situacao"))
            Assert.Equal(150.0, CDbl(varConta.Rows(0)("ValorRecebido")))
            ' The statement entry links to the account through Id_Referencia, which is "CRc-"
            ' followed by the account key. The same link shows later that the entry was removed.
            Dim varCaixa As DataTable = Consulta("select * from caixa_demonstrativo where Id_Referencia = @p0", "CRc-" & varChave)
            Assert.Equal(1, varCaixa.Rows.Count)
            Assert.Equal(150.0, CDbl(varCaixa.Rows(0)("Valor")))
            ' o recibo nomeia quem pagou
            Assert.Contains("Recebemos de PARTICIPANTE 700021", Textos_PDF(Path.Combine(AFuncoes.App_Path, "Relatorios", "ContasReceber", "PDF-Recibo.PDF")))

            varTela.txtCliente.Text = "700021"
            varTela.Procura_Cliente()
            varTela.cmdHistorico.PerformClick()
            ' The history is filtered by this client, so exactly one paid account is listed.
            Assert.Equal(1, varTela.grdPagas.Rows.Count)
            varTela.grdPagas.CurrentCell = varTela.grdPagas.Rows(0).Cells("Id_ChavePg")
            ' Undoing the payment returns the account to "00" and deletes its statement entry.
            varTela.cmdDesfazerPago.PerformClick()
            Assert.Equal("00", Consulta("select Situacao from contas_rp where Id_Chave = @p0", varChave).Rows(0)(0))
            Assert.Equal(0, Consulta("select * from caixa_demonstrativo where Id_Referencia = @p0", "CRc-" & varChave).Rows.Count)

            varTela.cmdAberto.PerformClick()
            ' Row 0 is this client's only open account, because txtCliente still filters the list
            ' by 700021.
            varTela.grdAbertas.Rows(0).Cells("Baixar").Value = True
            varTela.cmdExcluir.PerformClick()
            ' A deleted receivable is not removed from the table; its row stays and is marked
            ' "80".
            Assert.Equal("80", Consulta("select Situacao from contas_rp where Id_Chave = @p0", varChave).Rows(0)(0))
            varTela.Close()
        End Using
    End Sub

    ' Job 20: inclui a conta a pagar (com plano de contas), baixa pelo caixa, desfaz e exclui.
    <Fact>
    Public Sub Contas_pagar_inclui_baixa_desfaz_e_exclui()
        Entra()
        Cliente("700020")
        ' The document is switched to a CNPJ so the test can check that it is copied into each
        ' payable's CPFCNPJ.
        Consulta("update clientes set CPF = '71.700.020/0001-20' where Codigo = '700020'")
        Caixa("726", "Geral")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_ContasP_Add = Telas.f_ContasP_Add
            varTela.Show()
            Application.DoEvents()
            varTela.txtCliente.Text = "700020"
            varTela.Procura_Cliente()
            ' "3.70" is typed, and Procura_PConta resolves it to the stored code "003.70" that is
            ' asserted below.
            varTela.txtPContas.Text = "3.70"
            varTela.Procura_PConta()
            varTela.cboTipo.Text = "Boletos"
            varTela.txtDocumento.Text = "7DOC20"
            ' o valor digitado na linha nova da grade (que no Mono não guarda valor) não derruba a tela
            Dim varNova As Integer = varTela.grdVencimentos.NewRowIndex
            varTela.grdVencimentos.CurrentCell = varTela.grdVencimentos.Rows(varNova).Cells("Valor")
            ' Calls the private CellEndEdit handler for the Valor cell of the grid's placeholder
            ' row, as if the user had finished typing there. The test only needs this call not to
            ' throw.
            varTela.GetType.GetMethod("grdVencimentos_CellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(varTela, {varTela.grdVencimentos, New DataGridViewCellEventArgs(varTela.grdVencimentos.Columns("Valor").Index, varNova)})
            ' Two installments, 80,00 and 70,00, due one month apart; the first column holds the
            ' installment number.
            varTela.grdVencimentos.Rows.Add("1", "", "", "10/02/2030", "80,00")
            varTela.grdVencimentos.Rows.Add("2", "", "", "10/03/2030", "70,00")
            varTela.cmdGravar.PerformClick()
            ' Ordering by Vencimento makes row 0 the earlier installment, the 80,00 one, and its
            ' key is kept.
            Dim varContas As DataTable = Consulta("select * from contas_rp where CodigoParticipante = @p0 order by Vencimento", "700020")
            Assert.Equal(2, varContas.Rows.Count)
            ' "P" in TipoRP marks a payable; the receivables inserted later in this file carry
            ' "R".
            Assert.Equal("P", varContas.Rows(0)("TipoRP"))
            Assert.Equal("003.70", varContas.Rows(0)("CPlanoContas"))
            Assert.Equal("71.700.020/0001-20", varContas.Rows(0)("CPFCNPJ"))
            Dim varChave As String = varContas.Rows(0)("Id_Chave").ToString

            varTela.txtCliente.Text = "700020"
            varTela.Procura_Cliente()
            varTela.cmdAberto.PerformClick()
            Assert.Equal(2, varTela.grdAbertas.Rows.Count)
            ' The assert on varChave below needs row 0 of the grid to be the earlier installment,
            ' so the open list is expected in due-date order.
            varTela.grdAbertas.Rows(0).Cells("Baixar").Value = True
            varTela.lblCaixaCod.Text = "726"
            varTela.Procura_Caixa()
            varTela.cmdBaixar.PerformClick()
            Assert.Equal("90", Consulta("select Situacao from contas_rp where Id_Chave = @p0", varChave).Rows(0)(0))
            Dim varCaixa As DataTable = Consulta("select * from caixa_demonstrativo where Id_Referencia = @p0", "CPg-" & varChave)
            Assert.Equal(1, varCaixa.Rows.Count)
            ' "S" marks the statement entry as an outflow. The link prefix here is "CPg-" instead
            ' of "CRc-".
            Assert.Equal("S", varCaixa.Rows(0)("TipoES"))

            varTela.cmdHistorico.PerformClick()
            Assert.Equal(1, varTela.grdPagas.Rows.Count)
            varTela.grdPagas.CurrentCell = varTela.grdPagas.Rows(0).Cells("Id_ChavePg")
            varTela.cmdDesfazerPago.PerformClick()
            Assert.Equal("00", Consulta("select Situacao from contas_rp where Id_Chave = @p0", varChave).Rows(0)(0))
            Assert.Equal(0, Consulta("select * from caixa_demonstrativo where Id_Referencia = @p0", "CPg-" & varChave).Rows.Count)

            varTela.cmdAberto.PerformClick()
            ' Row 1 is the later installment. Deleting a payable removes its row, so two rows
            ' become one, unlike receivables, which stay marked "80".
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
        ' 723 is the point-of-sale register under test. 728 gives the opening change and receives
        ' withdrawals. 729 is used only for the closing-sequence check at the end.
        Caixa("723", "PDV - Atendimento")
        Caixa("728", "Geral")
        Caixa("729", "PDV - Atendimento")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_Caixa_FD_Cad = Telas.f_Caixa_FD_Cad
            varTela.Show()
            Application.DoEvents()
            varTela.lblCaixaCod.Text = "723"
            varTela.Procura_Caixa()
            varTela.lblCodCaixaDest.Text = "728"
            varTela.Procura_CaixaDest()
            ' "-" is the status shown while the register is not yet open.
            Assert.Equal("-", varTela.LblSituacao.Text)

            varTela.txtAbertura.Text = "100,00"
            ' Opening with 100,00 stores an "Abertura" payment of 100 on register 723.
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
            ' 100 − 30 + 5 = 75 across all of register 723's payments.
            Assert.Equal(75.0, CDbl(Consulta("select sum(Valor) from pagamentos where Caixa = @p0", "723").Rows(0)(0)))
            ' o caixa administrativo deu o troco e recebeu a sangria, e repôs os 5,00
            Assert.Equal(-75.0, CDbl(Consulta("select sum(Valor) from caixa_demonstrativo where CodigoCaixa = @p0", "728").Rows(0)(0)))
            Assert.Equal(75.0, CDbl(varTela.LblTotalDia.Text))

            varTela.cmdTransferencias.PerformClick()
            Application.DoEvents()
            varTela.txtValorContado.Text = "70,00"
            ' 70,00 counted against the 75,00 expected leaves a difference of −5.
            Assert.Equal(-5.0, CDbl(varTela.lblDiferenca.Text))
            ' The shortfall is stored as a single "Quebra" payment of −5.
            varTela.cmdQuebra.PerformClick()
            Dim varQuebra As DataTable = Consulta("select * from pagamentos where Caixa = @p0 and OrigemPagamento = 'Quebra'", "723")
            Assert.Equal(1, varQuebra.Rows.Count)
            Assert.Equal(-5.0, CDbl(varQuebra.Rows(0)("Valor")))

            ' cotações do dia (o painel só aparece com Caixa-CotacaoMoedas = 1)
            varTela.txtPeso.Text = "0,2500"
            varTela.txtDolar.Text = "5,40"
            ' The handler is called directly instead of through a click. Each quote is stored as a
            ' new cotacoes row, so the newest row by Id is read back, and "0,2500" and "5,40" come
            ' back as 0.25 and 5.4.
            Handler(varTela, "cmdCotacao_Click")
            Assert.Contains("Cotações atualizadas.", r.Textos)
            Assert.Equal(5.4, CDbl(Consulta("select Valor from cotacoes where Moeda = 'Dolar' order by Id desc limit 1").Rows(0)(0)))
            Assert.Equal(0.25, CDbl(Consulta("select Valor from cotacoes where Moeda = 'Peso' order by Id desc limit 1").Rows(0)(0)))

            varTela.cmdImprimir.PerformClick()
            ' Printing writes the summary PDF under App_Path\Relatorios\Caixa; only the file's
            ' existence is checked.
            Assert.True(File.Exists(Path.Combine(AFuncoes.App_Path, "Relatorios", "Caixa", "PDF2-FD-Resumo.pdf")))
            ' o encerramento (botão só visível com PDV-ExigeAbertura) fecha a sequência deste caixa, não a da abertura mais nova de outro
            Consulta("insert into pagamentos (Caixa, CodigoLoja, OrigemPagamento, DataIND, SequenciaCaixa, Valor) values ('729', @p0, 'Abertura', @p1, '99', 0)", varVG_Empresa.CodigoLoja, Format(varTela.cmdDate.Value, "yyyyMMdd"))
            varTela.GetType.GetMethod("cmdFechar_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(varTela, {varTela.cmdFechar, EventArgs.Empty})
            Dim varSeq As DataTable = Consulta("select OrigemPagamento, SequenciaCaixa from pagamentos where Caixa = @p0 and OrigemPagamento in ('Abertura', 'Encerramento') order by Id", "723")
            Assert.Equal(2, varSeq.Rows.Count)
            ' Register 723 ends with one opening and one closing, and both must share the same
            ' SequenciaCaixa.
            Assert.Equal(varSeq.Rows(0)("SequenciaCaixa"), varSeq.Rows(1)("SequenciaCaixa"))
            varTela.Close()
        End Using
    End Sub

    ' Job 24: aporte, retirada e transferência no demonstrativo do caixa administrativo; a transferência é excluída com as duas pernas.
    <Fact>
    Public Sub Demonstrativo_lanca_aporte_retirada_e_transferencia()
        Entra()
        Caixa("724", "Administrativo")
        Caixa("729", "Geral")
        Caixa("730", "Geral")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_CaixaDemonstrativo_Add = Telas.f_CaixaDemonstrativo_Add
            varTela.Show()
            Application.DoEvents()
            varTela.lblCaixaCod.Text = "730"
            varTela.Procura_Caixa()

            varTela.cmdMovES.PerformClick()
            Application.DoEvents()
            varTela.txtValor.Text = "200,00"
            varTela.txtMotivoAp.Text = "APORTE 7"
            ' An aporte of 200,00 followed by a withdrawal of 50,00 leaves a balance of 200 − 50 =
            ' 150.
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
            varTela.lblCodCaixaOrig.Text = "730"
            varTela.Procura_CaixaOrigem()
            varTela.lblCodCaixaDest.Text = "729"
            varTela.Procura_CaixaDest()
            varTela.txtValorTransf.Text = "40,00"
            ' Moving 40,00 from 730 to 729 puts +40 on 729's statement. After recalculating, 730's
            ' balance is 150 − 40 = 110, and the transfer total reads −40.
            varTela.cmdConfirmaTransf.PerformClick()
            Assert.Equal(40.0, CDbl(Consulta("select sum(Valor) from caixa_demonstrativo where CodigoCaixa = @p0", "729").Rows(0)(0)))
            varTela.cmdTransferencias.PerformClick()
            varTela.cmdRecalcular.PerformClick()
            Assert.Equal(110.0, CDbl(varTela.LblSaldoCx.Text))
            Assert.Equal(-40.0, CDbl(varTela.LblTotPat.Text))

            ' a saída da transferência: exclui as duas pernas
            Dim varLinha As DataGridViewRow = varTela.grdDCaixa.Rows.Cast(Of DataGridViewRow).First(Function(l) l.Cells("CodPC").FormattedValue.ToString = "LS")
            varTela.grdDCaixa.CurrentCell = varLinha.Cells("CodPC")
            Handler(varTela, "cmdExcluir_Click")
            Assert.Equal(0, Consulta("select * from caixa_demonstrativo where CodigoCaixa = @p0", "729").Rows.Count)
            Assert.Equal(150.0, CDbl(varTela.LblSaldoCx.Text))

            ' resumo do mês por grupo do plano de contas
            varTela.cmdGrupos.PerformClick()
            ' With groups 004 and 003 ticked, the summary lists Receitas first with the 200
            ' aporte, then the −50 withdrawal; the deleted transfer no longer counts.
            varTela.tvGrupo.Nodes.Find("004", True)(0).Checked = True
            varTela.tvGrupo.Nodes.Find("003", True)(0).Checked = True
            varTela.cmdAtualizaResumo.PerformClick()
            Assert.Equal(200.0, CDbl(varTela.grdpG.Rows(0).Cells("gValor").Value))
            Assert.Equal("Receitas", varTela.grdpG.Rows(0).Cells("Grupo").Value)
            Assert.Equal(-50.0, CDbl(varTela.grdpG.Rows(1).Cells("gValor").Value))
            varTela.cmdGrupos.PerformClick()

            varTela.cmdImprimir.PerformClick()
            ' The statement report is written as HTML under Relatorios\Caixa.
            Assert.True(File.Exists(Path.Combine(AFuncoes.App_Path, "Relatorios", "Caixa", "Rel-DemonstrativoCaixa.html")))

            ' fechamento diário: o dinheiro do dia (venda e quebra) vai ao caixa administrativo pelo plano de contas
            Consulta("delete from pagamentos where DataIND = '20190507'")
            ' Two cash ("Din") payments for register 723 on that day: a sale of 150 and a
            ' shortfall of −5.
            Consulta("insert into pagamentos (CodigoLoja, Caixa, DataIND, CodigoPagamento, OrigemPagamento, Valor) values (@p0, '723', '20190507', 'Din', 'Venda', 150), (@p0, '723', '20190507', 'Din', 'Quebra', -5)", varVG_Empresa.CodigoLoja)
            varTela.cmdFechDiario.PerformClick()
            ' Setting the date is what runs the daily closing; the entries are read right after
            ' it, with no further click.
            varTela.cmdDataFt.Value = New Date(2019, 5, 7)
            ' Closing entries carry an Id_Referencia beginning with "FCD-". Summing them per
            ' history code gives one line per plan account.
            Dim varFechamento As DataTable = Consulta("select CodigoHistorico, sum(Valor) from caixa_demonstrativo where Id_Referencia like 'FCD-%' and Data = '2019-05-07' group by CodigoHistorico order by CodigoHistorico")
            Assert.Equal(2, varFechamento.Rows.Count)
            ' The shortfall is booked to 003.05.08 as −5 and the sale to 004.01 as 150.
            Assert.Equal("003.05.08", varFechamento.Rows(0)(0))
            Assert.Equal(-5.0, CDbl(varFechamento.Rows(0)(1)))
            Assert.Equal("004.01", varFechamento.Rows(1)(0))
            Assert.Equal(150.0, CDbl(varFechamento.Rows(1)(1)))
            varTela.Close()
        End Using
    End Sub

    ' Job 24: totais por centro de custo no período (DataIND), saldo = entradas menos saídas gravadas negativas.
    <Fact>
    Public Sub Demonstrativo_totaliza_os_centros_de_custo_do_periodo()
        Entra()
        Caixa("731", "Geral")
        ' Idempotent insert of cost centre 731 with type "CC"; its old statement entries are
        ' cleared so that only the three written below count.
        Consulta("insert into centrocusto (Codigo, Descricao, TipoCCEv) select '731', 'CENTRO 7 DEMONSTRATIVO', 'CC' from dual where not exists (select 1 from centrocusto where Codigo = '731')")
        Consulta("delete from caixa_demonstrativo where CentroCusto = '731'")
        ' Caixa_Demonstrativo writes the entries directly: an inflow of 500 and an outflow of 320
        ' within one month, and an inflow of 99 in the following month, all on cost centre 731.
        Caixa_Demonstrativo("7031A", New Date(2031, 5, 10), "731", "E", "", "", "", "ENTRADA 7", "500", "004.70", "731")
        Caixa_Demonstrativo("7031B", New Date(2031, 5, 20), "731", "S", "", "", "", "SAIDA 7", "320", "003.70", "731")
        Caixa_Demonstrativo("7031C", New Date(2031, 6, 2), "731", "E", "", "", "", "FORA DO PERIODO 7", "99", "004.70", "731")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_CaixaDemonstrativo_Add = Telas.f_CaixaDemonstrativo_Add
            varTela.Show()
            Application.DoEvents()
            varTela.btnCC.PerformClick()
            ' The period covers only the first month, so the 99 is left out.
            varTela.dtpDe.Value = New Date(2031, 5, 1)
            varTela.dtpAte.Value = New Date(2031, 5, 31)
            varTela.btnAtualiza.PerformClick()
            Dim varLinha As DataGridViewRow = varTela.grdCentroCusto.Rows.Cast(Of DataGridViewRow).Single(Function(l) l.Cells("Desc").FormattedValue.ToString = "CENTRO 7 DEMONSTRATIVO")
            Assert.Equal(500.0, CDbl(varLinha.Cells("Entrada").Value))
            ' Outflows are stored negative, so the centre shows −320 and a balance of 500 + (−320)
            ' = 180.
            Assert.Equal(-320.0, CDbl(varLinha.Cells("Saida").Value))
            Assert.Equal(180.0, CDbl(varLinha.Cells("CCSaldo").Value))
            varTela.Close()
        End Using
    End Sub

    ' Job 16: inclui a mensalidade do cliente e gera as contas a receber de três competências, sem repetir na segunda vez.
    <Fact>
    Public Sub Mensalidades_geram_as_contas_a_receber_uma_vez_por_mes()
        Entra()
        Cliente("700016")
        ' Plan account 004.70 is added for the receivable side; it is typed as "4.70" below.
        Consulta("insert into caixa_planocontas (Codigo, Descricao) select @p0, @p1 from dual where not exists (select 1 from caixa_planocontas where Codigo = @p0)", "004.70", "MENSALIDADES TESTE 7")
        Consulta("delete from contas_mensalrp where CodigoParticipante = @p0", "700016")
        Cliente("700017")
        Consulta("delete from contas_mensalrp where CodigoParticipante = @p0", "700017")
        Consulta("insert into centrocusto (Codigo, Descricao, TipoCCEv) select '716', 'LOJA 7', 'CC' from dual where not exists (select 1 from centrocusto where Codigo = '716')")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_ContasR_Mensais = Telas.f_ContasR_Mensais
            varTela.Show()
            Application.DoEvents()
            ' cmdProdutosAdd starts a new monthly entry, and Procura_Cliente copies the client
            ' into txtClienteInc, as asserted.
            varTela.cmdProdutosAdd.PerformClick()
            varTela.txtCliente.Text = "700016"
            varTela.Procura_Cliente()
            Assert.Equal("700016", varTela.txtClienteInc.Text)
            varTela.txtVencDia.Text = "10"
            varTela.txtValorInc.Text = "99,90"
            varTela.txtPContas.Text = "4.70"
            varTela.Procura_PConta()
            ' Opens the cost-centre finder; picking node 716 there and confirming fills the chosen
            ' centre into the monthly entry.
            varTela.cmdCCFind.PerformClick()
            Application.DoEvents()
            Telas.f_Caixa_CC_Find.tvGrupo.SelectedNode = Telas.f_Caixa_CC_Find.tvGrupo.Nodes.Find("716", True)(0)
            Telas.f_Caixa_CC_Find.cmdConfirma.PerformClick()
            varTela.cmdGravar.PerformClick()
            Dim varMensal As DataTable = Consulta("select * from contas_mensalrp where CodigoParticipante = @p0", "700016")
            Assert.Equal(1, varMensal.Rows.Count)
            Assert.Equal("004.70", varMensal.Rows(0)("CPlanoContas"))
            Assert.Equal("716", varMensal.Rows(0)("CCentroCusto"))
            ' a mensalidade seguinte, sem centro de custo escolhido, não leva o da anterior
            varTela.cmdProdutosAdd.PerformClick()
            ' A second monthly entry, for 700017, with no centre chosen; its stored CCentroCusto
            ' must be empty rather than the 716 used before.
            varTela.txtCliente.Text = "700017" : varTela.Procura_Cliente()
            varTela.txtVencDia.Text = "10" : varTela.txtValorInc.Text = "10,00"
            varTela.cmdGravar.PerformClick()
            Assert.Equal("", Consulta("select CCentroCusto from contas_mensalrp where CodigoParticipante = @p0", "700017").Rows(0)(0).ToString)

            varTela.cmdPesquisa.PerformClick()
            ' The search lists the monthly entries, and this client's row is found by its code and
            ' ticked.
            Dim varLinha As DataGridViewRow = varTela.grdGMensal.Rows.Cast(Of DataGridViewRow).First(Function(l) l.Cells("CodigoCliente").FormattedValue.ToString = "700016")
            varLinha.Cells("Seleciona").Value = True
            ' Only the month and year of these dates matter: three competences, each due on day 10
            ' from txtVencDia, so the first due date falls on the 10th of the first month.
            varTela.cmdMesAnoINI.Value = New Date(2031, 1, 15)
            varTela.cmdMesAnoFIM.Value = New Date(2031, 3, 15)
            varTela.cmdGerar.PerformClick()
            Dim varContas As DataTable = Consulta("select * from contas_rp where CodigoParticipante = @p0 order by Vencimento", "700016")
            Assert.Equal(3, varContas.Rows.Count)
            Assert.Equal(New Date(2031, 1, 10), CDate(varContas.Rows(0)("Vencimento")))
            ' Each generated account copies the value 99,90, plan 004.70 and centre 716 from the
            ' monthly entry.
            Assert.Equal(99.9, CDbl(varContas.Rows(2)("ValorParcela")))
            Assert.Equal("004.70", varContas.Rows(2)("CPlanoContas"))
            Assert.Equal("716", varContas.Rows(2)("CCentroCusto"))

            ' Generating again over the same range finds the three existing accounts and creates
            ' none: lblEncontradas shows "3", lblGeradas "0", and the table still holds 3.
            varTela.cmdGerar.PerformClick()
            Assert.Equal(3, Consulta("select * from contas_rp where CodigoParticipante = @p0", "700016").Rows.Count)
            Assert.Equal("3", varTela.lblEncontradas.Text)
            Assert.Equal("0", varTela.lblGeradas.Text)

            ' The client's row is looked up and ticked again before the monthly entry is deleted.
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
        Cliente("700022")
        ' Two open payables, of 60 and 40, due on the same day, plus a third of 25 already paid on
        ' the following day.
        Consulta("insert into contas_rp (Id_Chave, TipoRP, CodigoParticipante, Situacao, Vencimento, ValorParcela, Observacao) values ('7022A', 'P', @p0, '00', '2033-06-08', 60, ''), ('7022B', 'P', @p0, '00', '2033-06-08', 40, '')", "700022")
        Consulta("insert into contas_rp (Id_Chave, TipoRP, CodigoParticipante, Situacao, Vencimento, ValorParcela, ValorRecebido, DataPagamento, Observacao) values ('7022C', 'P', @p0, '90', '2033-06-09', 25, 25, '2033-06-09', '')", "700022")
        Using r As New Respostas(DialogResult.Yes)
            Telas.f_ContasP_Mais.Show()
            ' cmdFind on f_ContasP_Mais opens f_ContasP_ConsE, and its varTipoRP is "P", for
            ' payables.
            Telas.f_ContasP_Mais.cmdFind.PerformClick()
            Dim varTela As f_ContasP_ConsE = Telas.f_ContasP_ConsE
            Application.DoEvents()
            Assert.Equal("P", varTela.varTipoRP)
            ' Setting the month fills the calendar: one row holds the day numbers and the row
            ' beneath it holds the amounts.
            varTela.cmdMesAno.Value = New Date(2033, 6, 20)
            ' 08/06/2033 é uma quarta-feira (coluna 3); a linha de baixo traz os valores
            Dim varLinha As Integer = varTela.grdCalendar.Rows.Cast(Of DataGridViewRow).First(Function(l) CStr(l.Cells(3).Value) = "8").Index
            Assert.Equal(100.0, CDbl(varTela.grdCalendar.Rows(varLinha + 1).Cells(3).Value))
            ' Column 7 shows 125 = 60 + 40 + 25, which includes the paid account.
            Assert.Equal(125.0, CDbl(varTela.grdCalendar.Rows(varLinha + 1).Cells(7).Value))

            varTela.txtFornecedor.Text = "700022"
            varTela.Procura_Fornecedor()
            varTela.cmdDataIni.Value = New Date(2033, 6, 1)
            varTela.cmdDataFim.Value = New Date(2033, 6, 30)
            ' With chkPagas ticked, paid accounts are listed as well: three rows totalling 125, of
            ' which 25 is paid.
            varTela.chkPagas.Checked = True
            varTela.cmdAberto.PerformClick()
            Assert.Equal(3, varTela.grdPagas.Rows.Count)
            Assert.Equal(125.0, CDbl(varTela.LblTotalPesq.Text))
            Assert.Equal(25.0, CDbl(varTela.LblTotPago.Text))
            varTela.cmdImprimir.PerformClick()
            Assert.True(File.Exists(Path.Combine(AFuncoes.App_Path, "Relatorios", "ContasPagar", "PDF2-ContasPagar.pdf")))

            ' Detalhar opens f_ContasP_ConsD. Row 0 of grd1 holds the paid 25 and row 2 the 100
            ' not yet due, and the chart has three points.
            varTela.cmdDetalhar.PerformClick()
            Dim varGrafico As f_ContasP_ConsD = Telas.f_ContasP_ConsD
            Application.DoEvents()
            Assert.Equal(25.0, CDbl(varGrafico.grd1.Rows(0).Cells("Valor").Value))
            Assert.Equal(100.0, CDbl(varGrafico.grd1.Rows(2).Cells("Valor").Value))
            Assert.Equal(3, varGrafico.Chart1.Series("Series1").Points.Count)
            ' Processa_ContasAberto for the day of the two open payables lists both of them.
            varGrafico.Processa_ContasAberto(New Date(2033, 6, 8), 0)
            Assert.Equal(2, varGrafico.grdAbertas.Rows.Count)
            varGrafico.Close()
            ' uma conta sem observação (NULL) também é listada
            Consulta("insert into contas_rp (Id_Chave, TipoRP, CodigoParticipante, Situacao, Vencimento, ValorParcela) values ('7022D', 'P', @p0, '00', '2033-06-10', 10)", "700022")
            ' The account inserted without Observacao must appear when the list is refreshed,
            ' bringing it to four rows.
            varTela.cmdAberto.PerformClick()
            Assert.Equal(4, varTela.grdPagas.Rows.Count)
            varTela.Close()
            Telas.f_ContasP_Mais.Close()
        End Using
    End Sub

    ' Job 25: evento gravado com o saldo (despesas ligadas a ele) e centro de custo com subcentro, excluídos juntos.
    <Fact>
    Public Sub Centro_de_custo_e_evento_gravam_mostram_saldo_e_excluem()
        Entra()
        ' Every cost centre with a code starting "70" is removed, so the codes below can be
        ' inserted without clashing with earlier runs.
        Consulta("delete from centrocusto where Codigo like '70%'")
        Consulta("delete from contas_rp where Id_Chave = '7025A'")
        ' A payable of 300 linked to centre 701 is stored before event 701 exists; the event's
        ' balance later reads −300 from it.
        Consulta("insert into contas_rp (Id_Chave, TipoRP, CodigoParticipante, Situacao, Vencimento, ValorParcela, CCentroCusto, Observacao) values ('7025A', 'P', '700029', '00', '2033-07-01', 300, '701', '')")
        Consulta("insert into centrocusto (Codigo, Descricao, TipoCCEv) values ('702', 'OBRAS 7', 'CC')")
        Using r As New Respostas(DialogResult.Yes)
            Telas.f_MenuConsultas.Show()
            Dim varTela As f_Caixa_CC_Cad = Telas.f_Caixa_CC_Cad
            ' Invoking the menu handler opens f_Caixa_CC_Cad on tab index 1, where a saved record
            ' gets type "EV".
            Handler(Telas.f_MenuConsultas, "cmdCentroCusto_Click")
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
            ' Reloading 701 with Procura_Registro shows the balance of its linked payables.
            varTela.Procura_Registro()
            Assert.Equal(-300.0, CDbl(varTela.LblSaldoEv.Text))

            ' cmdCC switches to the cost-centre tree. With 702 selected, cmdNew adds the child
            ' 702.01.
            varTela.cmdCC.PerformClick()
            varTela.Procura_Registros()
            varTela.tvGrupo.SelectedNode = varTela.tvGrupo.Nodes.Find("702", True)(0)
            varTela.cmdNew.PerformClick()
            Dim varNo As TreeNode = varTela.tvGrupo.Nodes.Find("702.01", True)(0)
            varTela.tvGrupo.SelectedNode = varNo
            ' The private label-edit handler is called with the new text, as if the user had
            ' renamed the node, and the rename is saved to centrocusto.
            varTela.GetType.GetMethod("tvGrupo_AfterLabelEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(varTela, {varTela.tvGrupo, New NodeLabelEditEventArgs(varNo, "SETOR 7")})
            Assert.Equal("SETOR 7", Consulta("select Descricao from centrocusto where Codigo = '702.01'").Rows(0)(0))

            varTela.tvGrupo.SelectedNode = varTela.tvGrupo.Nodes.Find("702", True)(0)
            ' Deleting 702 takes its child with it, so the "like '702%'" query finds nothing.
            varTela.cmdExcluir.PerformClick()
            Assert.Equal(0, Consulta("select * from centrocusto where Codigo like '702%'").Rows.Count)

            ' um centro de custo novo no topo não sobrescreve o evento que já tem o código seguinte
            varTela.tvGrupo.SelectedNode = varTela.tvGrupo.Nodes(0)
            ' The next top-level code is the last top-level node's name plus one, formatted to
            ' three digits ("005" gives "006"), or "001" when the root has no children. An event
            ' is stored under that code before cmdNew runs.
            Dim varProximo As String = If(varTela.tvGrupo.Nodes(0).Nodes.Count = 0, "001", Format(CInt(varTela.tvGrupo.Nodes(0).LastNode.Name) + 1, "000"))
            Consulta("insert into centrocusto (Codigo, Descricao, TipoCCEv) values (@p0, 'EVENTO 7', 'EV')", varProximo)
            varTela.cmdNew.PerformClick()
            ' The code cmdNew proposes is kept so that it can be deleted together with the event
            ' at the end.
            Dim varNovo As String = varTela.txtCodigo.Text
            Assert.Equal("EV", Consulta("select TipoCCEv from centrocusto where Codigo = @p0", varProximo).Rows(0)(0))
            varTela.Close()
            Telas.f_MenuConsultas.Close()
            Consulta("delete from centrocusto where Codigo = @p0 or Codigo = @p1", varProximo, varNovo)
        End Using
    End Sub

    ' Job 26: DRE das despesas por plano de contas nos cinco meses até o atual, com o gráfico gravado em Rel-GrafCP.html.
    <Fact>
    Public Sub DRE_soma_as_despesas_do_plano_por_mes()
        Entra()
        ' Day 10 of the previous month. DateSerial carries a month of zero back to December of the
        ' year before.
        Dim varMes As Date = DateSerial(Year(Date.Today), Month(Date.Today) - 1, 10)
        Consulta("delete from contas_rp where Id_Chave like '7026%'")
        ' 100 open on that day and 23 paid ten days later fall in the same month on plan 003.70,
        ' so that month's column sums to 123.
        Consulta("insert into contas_rp (Id_Chave, TipoRP, CodigoParticipante, Situacao, Vencimento, ValorParcela, CPlanoContas, Observacao) values ('7026A', 'P', '700026', '00', @p0, 100, '003.70', ''), ('7026B', 'P', '700026', '90', @p1, 23, '003.70', '')", varMes, varMes.AddDays(10))
        Using r As New Respostas(DialogResult.Yes)
            Telas.f_MenuConsultas.Show()
            Handler(Telas.f_MenuConsultas, "cmdDRE_Click")
            Dim varTela As f_DRE = Telas.f_DRE
            Application.DoEvents()
            varTela.tvGrupo.SelectedNode = varTela.tvGrupo.Nodes.Find("003.70", True)(0)
            Assert.Equal("003.70", varTela.lblCodigo.Text)
            ' a raiz (Principal), como a tela abre: todas as contas
            varTela.tvGrupo.SelectedNode = varTela.tvGrupo.Nodes.Find("GP", True)(0)
            ' The icon handler builds the DRE with five rows, the current month and the four
            ' before it. Row 3 is the previous month, and row 0, four months back, shows 0.
            Handler(varTela, "picIcone_Click")
            Assert.Equal(5, varTela.grdDREs.Rows.Count)
            Dim varLinha As DataGridViewRow = varTela.grdDREs.Rows(3)
            Assert.Equal(Format(varMes, "MM/yyyy"), varLinha.Cells(0).Value)
            ' The column name is the plan description with its spaces removed.
            Assert.Equal(123.0, CDbl(varLinha.Cells("DESPESASTESTE7").Value))
            Assert.Equal(0.0, CDbl(varTela.grdDREs.Rows(0).Cells("DESPESASTESTE7").Value))
            ' The chart HTML written for the DRE lists the plan description.
            Assert.Contains("DESPESAS TESTE 7", File.ReadAllText(Path.Combine(AFuncoes.App_Path, "Relatorios", "ContasPagar", "Rel-GrafCP.html")))
            varTela.Close()
            Telas.f_MenuConsultas.Close()
        End Using
    End Sub

    ' Fluxo de caixa (f_Caixa_Mais): contas em aberto a receber e a pagar por dia, com o saldo acumulado.
    <Fact>
    Public Sub Fluxo_de_caixa_acumula_receber_menos_pagar_por_dia()
        Entra()
        Consulta("delete from contas_rp where Id_Chave like '7027%'")
        ' A receivable of 700 due on the 5th and an open payable of 300 due on the 10th; the paid
        ' payable of 50 (status "90") stays out of the flow.
        Consulta("insert into contas_rp (Id_Chave, TipoRP, CodigoParticipante, Situacao, Vencimento, ValorParcela, Observacao) values ('7027A', 'R', '700028', '00', '2034-03-05', 700, ''), ('7027B', 'P', '700028', '00', '2034-03-10', 300, ''), ('7027C', 'P', '700028', '90', '2034-03-10', 50, '')")
        Using r As New Respostas(DialogResult.Yes)
            Telas.f_Caixa_Mais.Show()
            Telas.f_Caixa_Mais.cmdFluxoCaixa.PerformClick()
            Dim varTela As f_CaixaFluxo = Telas.f_CaixaFluxo
            Application.DoEvents()
            varTela.cmdDataIni.Value = New Date(2034, 3, 1)
            varTela.cmdDataFim.Value = New Date(2034, 3, 31)
            varTela.cmdProcurar.PerformClick()
            Assert.Equal(2, varTela.grdFluxo.Rows.Count)
            ' The second day shows the −300, and the running balance 700 − 300 = 400 is also the
            ' final balance.
            Assert.Equal(-300.0, CDbl(varTela.grdFluxo.Rows(1).Cells(3).Value))
            Assert.Equal(400.0, CDbl(varTela.grdFluxo.Rows(1).Cells("fSaldoAcum").Value))
            Assert.Equal(400.0, CDbl(varTela.LblSaldo.Text))
            varTela.Close()
            Telas.f_Caixa_Mais.Close()
        End Using
    End Sub

    ' Regras da baixa a receber: o aviso de licença B3 bloqueia a baixa; vencida além da tolerância,
    ' a conta recebe juros ao mês proporcionais aos dias e a multa configurados em f_ContasR_Mais.
    <Fact>
    Public Sub Contas_receber_baixa_bloqueada_por_B3_e_com_juros_e_multa_quando_vencida()
        Entra()
        Cliente("700025")
        Caixa("725", "Geral")
        Consulta("insert into contas_rp (Id_Chave, TipoRP, CodigoParticipante, Situacao, Vencimento, ValorParcela, Observacao) values ('7025J', 'R', @p0, '00', @p1, 100, '')", "700025", Date.Today.AddDays(-10))
        Try
            ' This test runs its Respostas with DialogResult.No instead of Yes.
            Using r As New Respostas(DialogResult.No)
                Telas.f_ContasR_Mais.Show()
                ' The configuration is set to 3% interest a month, a 2% fine, 5 days of tolerance
                ' and no extra surcharge. The Finally block writes these keys back to "0".
                Telas.f_ContasR_Mais.cmdConfig.PerformClick()
                Application.DoEvents()
                Telas.f_ContasR_Mais.txtJuros.Text = "3"
                Telas.f_ContasR_Mais.txtMulta.Text = "2"
                Telas.f_ContasR_Mais.txtDiasT.Text = "5"
                Telas.f_ContasR_Mais.txtAcrescimo.Text = "0"
                Telas.f_ContasR_Mais.cmdGravar.PerformClick()
                Assert.Contains("Configuração gravada.", r.Textos)

                ' A new f_ContasR_Add instance is created instead of using the My.Forms default.
                Dim varTela As New f_ContasR_Add
                varTela.Show()
                Application.DoEvents()
                varTela.txtCliente.Text = "700025"
                varTela.Procura_Cliente()
                varTela.cmdAberto.PerformClick()
                ' 10 dias a 3% ao mês = 1,00; multa de 2% = 2,00
                Assert.Equal(3.0, CDbl(varTela.grdAbertas.Rows(0).Cells("Acrescimo").Value))
                varTela.grdAbertas.Rows(0).Cells("Baixar").Value = True
                varTela.lblCaixaCod.Text = "725"
                varTela.Procura_Caixa()

                varVG_RegistroTAviso = "B3"
                ' With the B3 notice set, the payment is refused: the text of varVGAvisoB is shown
                ' and the account stays "00".
                varTela.cmdBaixar.PerformClick()
                Assert.Contains(varVGAvisoB, r.Textos)
                Assert.Equal("00", Consulta("select Situacao from contas_rp where Id_Chave = '7025J'").Rows(0)(0))

                varVG_RegistroTAviso = "N"
                ' Once the notice is back to "N", the same click pays the account: 100 + 3 = 103
                ' received.
                varTela.cmdBaixar.PerformClick()
                Dim varConta As DataTable = Consulta("select * from contas_rp where Id_Chave = '7025J'")
                Assert.Equal("90", varConta.Rows(0)("Situacao"))
                Assert.Equal(103.0, CDbl(varConta.Rows(0)("ValorRecebido")))
                varTela.Close()
            End Using
        Finally
            ' The global notice and the three configuration keys are reset even when an assert
            ' fails, so other tests see neither B3 nor interest.
            varVG_RegistroTAviso = "N"
            For Each varChave As String In {"CR-Juros-Mes", "CR-Multa-D", "CR-Tolerancia-D"}
                Config_VeltaTia(varChave, "0", False, True, "*", "")
            Next
        End Try
    End Sub

    ' Regras da conta a pagar: sem plano de contas (edição gold) nada é gravado; "A Vista (pago)" grava e já baixa no caixa.
    <Fact>
    Public Sub Contas_pagar_exige_plano_de_contas_e_a_vista_ja_sai_paga()
        Entra()
        Cliente("700027")
        Caixa("727", "Geral")
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As New f_ContasP_Add
            varTela.Show()
            Application.DoEvents()
            varTela.txtCliente.Text = "700027"
            varTela.Procura_Cliente()
            ' An installment of 80,00 entered with no plan of accounts chosen.
            varTela.grdVencimentos.Rows.Add("1", "", "", "10/02/2030", "80,00")
            varTela.cmdGravar.PerformClick()
            Assert.Contains("É necessário selecionar o plano de contas.", r.Textos)
            Assert.Equal(0, Consulta("select * from contas_rp where CodigoParticipante = @p0", "700027").Rows.Count)
            ' Closes the f_Caixa_PC_Find default instance before the next attempt.
            Telas.f_Caixa_PC_Find.Close()

            varTela.txtPContas.Text = "3.70"
            varTela.Procura_PConta()
            ' Type index 0, with a value, the plan and register 727, saves the payable already
            ' paid: status "90", 45,50 received, and a −45,50 entry in the register's statement
            ' linked by "CPg-".
            varTela.cboTipo.SelectedIndex = 0
            varTela.txtValor.Text = "45,50"
            varTela.lblCaixaCod.Text = "727"
            varTela.Procura_Caixa()
            varTela.cmdGravar.PerformClick()
            Dim varConta As DataTable = Consulta("select * from contas_rp where CodigoParticipante = @p0", "700027")
            Assert.Equal(1, varConta.Rows.Count)
            Assert.Equal("90", varConta.Rows(0)("Situacao"))
            Assert.Equal(45.5, CDbl(varConta.Rows(0)("ValorRecebido")))
            Assert.Equal(-45.5, CDbl(Consulta("select Valor from caixa_demonstrativo where Id_Referencia = @p0", "CPg-" & varConta.Rows(0)("Id_Chave").ToString).Rows(0)(0)))
            varTela.Close()
        End Using
    End Sub

    ' Regra da retirada com item de caixa (caixa_fditens): sai do PDV, entra no caixa destino e lá vira uma conta a pagar já paga no plano do item.
    <Fact>
    Public Sub Caixa_retirada_por_item_gera_conta_paga_no_caixa_destino()
        Entra()
        Cliente("700035")
        Caixa("733", "PDV - Atendimento")
        Caixa("734", "Geral")
        Consulta("delete from caixa_fditens where Descricao = 'VALE TESTE 7'")
        ' The item "VALE TESTE 7" is an outflow whose money goes to register 734, booked on plan
        ' 003.70 for participant 700035. The Finally block deletes it.
        Consulta("insert into caixa_fditens (Descricao, TipoES, CaixaDestino, PlanoContas, CodigoParticipante) values ('VALE TESTE 7', 'S', '734', '003.70', '700035')")
        Try
            Using r As New Respostas(DialogResult.Yes)
                Dim varTela As f_Caixa_FD_Cad = Telas.f_Caixa_FD_Cad
                varTela.Show()
                Application.DoEvents()
                varTela.lblCaixaCod.Text = "733"
                varTela.Procura_Caixa()
                varTela.lblCodCaixaDest.Text = "734"
                varTela.Procura_CaixaDest()
                varTela.txtAbertura.Text = "50,00"
                varTela.cmdAbrir.PerformClick()

                varTela.cmdRetirada.PerformClick()
                ' FindString selects the item in the withdrawal combo by its text.
                varTela.cboItensRet.SelectedIndex = varTela.cboItensRet.FindString("VALE TESTE 7")
                varTela.txtValor.Text = "20,00"
                varTela.txtMotivo.Text = "JOAO"
                varTela.cmdConfirma.PerformClick()
                ' The 50 opening minus the 20 withdrawal leaves 30 in register 733.
                Assert.Equal(30.0, CDbl(Consulta("select sum(Valor) from pagamentos where Caixa = @p0", "733").Rows(0)(0)))
                Dim varConta As DataTable = Consulta("select * from contas_rp where CodigoParticipante = @p0", "700035")
                Assert.Equal(1, varConta.Rows.Count)
                Assert.Equal("90", varConta.Rows(0)("Situacao"))
                Assert.Equal(20.0, CDbl(varConta.Rows(0)("ValorRecebido")))
                Dim varSaida As DataTable = Consulta("select * from caixa_demonstrativo where Id_Referencia = @p0", "CPg-" & varConta.Rows(0)("Id_Chave").ToString)
                Assert.Equal("734", varSaida.Rows(0)("CodigoCaixa"))
                Assert.Equal("003.70", varSaida.Rows(0)("CodigoHistorico"))
                ' o caixa destino pagou o troco da abertura, recebeu os 20,00 e pagou a conta
                Assert.Equal(-50.0, CDbl(Consulta("select sum(Valor) from caixa_demonstrativo where CodigoCaixa = @p0", "734").Rows(0)(0)))
                varTela.Close()
            End Using
        Finally
            Consulta("delete from caixa_fditens where Descricao = 'VALE TESTE 7'")
        End Try
    End Sub

    ' Relatório em HTML das contas (ImprimeHTML): pedido outra vez, o CP2.html/CR2.html traz a grade de agora, não a do pedido anterior, e com todas as linhas.
    <Fact>
    Public Sub Relatorio_HTML_das_contas_pedido_de_novo_traz_a_grade_atual()
        Entra()
        ' Both cases run through the same steps; each array holds the form, the docs subfolder,
        ' the template name, the grid and the column to fill.
        For Each varCaso As Object() In {New Object() {New f_ContasP_ConsE, "Rel-CP", "CP", "grdPagas", "Participante"}, New Object() {New f_ContasP_Add, "Rel-CR", "CR", "grdAbertas", "Fornecedor"}}
            Dim varTela As Form = varCaso(0)
            Dim varPasta As String = Path.Combine(AFuncoes.App_Path, "docs", varCaso(1))
            Directory.CreateDirectory(varPasta)
            ' A minimal template holding the #relatorio# marker is written for the run; the folder
            ' is deleted afterwards.
            File.WriteAllText(Path.Combine(varPasta, varCaso(2) & ".html"), "<html>#relatorio#</html>")
            Dim varGrade As DataGridView = varTela.Controls.Find(varCaso(3), True)(0)
            varGrade.Rows(varGrade.Rows.Add()).Cells(varCaso(4)).Value = "ANA"
            ' ImprimeHTML is private and takes no arguments. It runs once, then the first row is
            ' changed and a row added before it runs again.
            varTela.GetType.GetMethod("ImprimeHTML", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(varTela, Nothing)
            varGrade.Rows(0).Cells(varCaso(4)).Value = "BRUNO"
            varGrade.Rows(varGrade.Rows.Add()).Cells(varCaso(4)).Value = "CARLA"
            varTela.GetType.GetMethod("ImprimeHTML", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(varTela, Nothing)
            ' The output name is the template name with "2" appended. It must show the changed
            ' value and the added row, so the second call rebuilt the report from the current
            ' grid.
            Dim varTexto As String = File.ReadAllText(Path.Combine(varPasta, varCaso(2) & "2.html"))
            ' The folder is deleted before the asserts, so a failing assert does not leave it
            ' behind.
            Directory.Delete(varPasta, True)
            ' These forms were created with New and never shown, so they are disposed rather than
            ' closed.
            varTela.Dispose()
            Assert.Contains("BRUNO", varTexto)
            Assert.Contains("CARLA", varTexto)
        Next
    End Sub

    ' Tecla na grade das contas a pagar em aberto ainda vazia (nenhum fornecedor procurado): a tela segue aberta, sem erro.
    <Fact>
    Public Sub Contas_pagar_tecla_na_grade_de_abertas_vazia()
        Entra()
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As New f_ContasP_Add
            varTela.Show()
            Application.DoEvents()
            Assert.Equal(0, varTela.grdAbertas.Rows.Count)
            ' Raises KeyDown for F1 on the empty grid through the protected OnKeyDown; the only
            ' check afterwards is that the form is still visible.
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(varTela.grdAbertas, {New KeyEventArgs(Keys.F1)})
            Assert.True(varTela.Visible)
            varTela.Close()
        End Using
    End Sub

End Class
