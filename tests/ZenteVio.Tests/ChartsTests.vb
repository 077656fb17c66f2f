Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting

' Gráfico do calendário de vendas (f_VendaMetas): depois das devoluções, o valor líquido do dia
' vai para o ponto da série "CR" com o mesmo dia (AFuncoes.ChartSetPointValor).
Public Class ChartsTests

    <Fact>
    Public Sub ChartSetPointValor_troca_so_o_valor_do_dia()
        Dim Chart1 As New Chart
        Chart1.Series.Add("CR")
        For Each varDia In {3, 5, 9}
            Chart1.Series("CR").Points.Add(New DataPoint(varDia, 100.0R))
        Next
        AFuncoes.ChartSetPointValor(Chart1, "CR", "5", 42.5R)
        Assert.Equal(New Double() {100.0R, 42.5R, 100.0R}, Chart1.Series("CR").Points.Select(Function(p) p.YValues(0)).ToArray())
    End Sub

    ' Linha da grade pelo valor (AFuncoes.Find_Row, a dos gráficos por grupo e por vendedor): a linha
    ' nova da grade e a linha de célula vazia não param a busca; o valor que não está lá dá -1, ou
    ' uma linha nova no fim com ele.
    <Fact>
    Public Sub Find_Row_passa_pela_linha_nova_e_pela_celula_vazia()
        Dim grdGrafGs As New DataGridView
        grdGrafGs.Columns.Add("Titulo", "Titulo ->")
        grdGrafGs.Rows.Add("12/05/2038")
        Assert.Equal(-1, AFuncoes.Find_Row(grdGrafGs, "Titulo", "13/05/2038"))
        grdGrafGs.AllowUserToAddRows = False
        grdGrafGs.Rows.Add()
        Assert.Equal(2, AFuncoes.Find_Row(grdGrafGs, "Titulo", "13/05/2038", True))
        Assert.Equal("13/05/2038", grdGrafGs.Rows(2).Cells("Titulo").Value)
    End Sub

    ' Clique num botão da tela (o OnClick do próprio botão, mesmo em aba que não está à vista).
    Private Shared Sub Clica(ByVal varBotao As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varBotao, {EventArgs.Empty})
    End Sub

    ' Resumo do dia (vendaresumo) num banco de várias lojas: refazer o resumo de um dia pelo gráfico de
    ' grupos troca só as linhas desta loja; a linha que outra loja gravou fica como estava, a devolução
    ' desta loja sai da linha desta loja e o gráfico mostra só o que esta loja vendeu.
    <Fact>
    Public Sub Resumo_do_dia_refeito_guarda_as_linhas_das_outras_lojas()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        ZenteVio.My.MyProject.Forms.f_Principal.lblUsuarioCod.Text = "001"
        ZenteVio.My.MyProject.Forms.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
        Dim varDia As New Date(2038, 5, 12)
        Consulta("Delete vendai from vendai join vendac on vendai.Id_Referencia = concat('VDC-', vendac.Id_Chave) Where vendac.DataOperacao = @p0; Delete from vendac Where DataOperacao = @p0; Delete from vendaresumo Where DataVenda = @p0", Format(varDia, "yyyy-MM-dd"))
        Consulta("Delete from produtos_grupos Where Codigo = '733'; Insert into produtos_grupos (Codigo, Descricao) values ('733', 'GRUPO RESUMO'); Delete from produtos Where CodigoProduto = '700033'; Insert into produtos (Ativo, CodigoProduto, Descricao, Unidade, Grupo) values ('1', '700033', 'PRODUTO RESUMO', 'UN', '733')")
        ' Desta loja: venda de 2 por 60,00 e devolução de 1 por 30,00.
        For Each varVenda In {"7RES01;001;2;60", "7RES02;003;1;30"}
            Dim varC() As String = varVenda.Split(";"c)
            Consulta("Insert into vendac (Id_Chave, CodigoLoja, CodigoTipoVenda, DataOperacao, Data, Situacao, SituacaoNF, TotalVenda) values (@p0, @p1, @p2, @p3, @p3, '1', '00', @p4); Insert into vendai (Id_Chave, Id_Referencia, Item, CodigoProduto, Quantidade, Subtotal) values (@p5, @p6, 1, '700033', @p7, @p4)",
                     varC(0), varVG_Empresa.CodigoLoja, varC(1), Format(varDia, "yyyy-MM-dd"), CDbl(varC(3)), varC(0) & "1", "VDC-" & varC(0), CDbl(varC(2)))
        Next
        ' O resumo que a outra loja gravou para o mesmo dia e produto.
        Consulta("Insert into vendaresumo (CodigoLoja, DataVenda, CodigoProduto, CodigoGrupo, Quantidade, PrecoMedioVenda, ValorTotal) values ('LOJA2', @p0, '700033', '733', 5, 100, 500)", Format(varDia, "yyyy-MM-dd"))
        Using r As New Respostas(DialogResult.Yes)
            Clica(ZenteVio.My.MyProject.Forms.f_MenuConsultas.cmdCVendas)
            Dim varTela As f_VendaMetas = ZenteVio.My.MyProject.Forms.f_VendaMetas
            Clica(varTela.cmdGrupos)
            varTela.cmdDataIni.Value = varDia
            varTela.cmdDataFim.Value = varDia
            Clica(varTela.cmdProcessaG)
            Dim varOutra As DataTable = Consulta("Select Quantidade, ValorTotal from vendaresumo Where DataVenda = @p0 and CodigoLoja = 'LOJA2'", Format(varDia, "yyyy-MM-dd"))
            Assert.Equal(1, varOutra.Rows.Count)
            Assert.Equal(5.0, CDbl(varOutra.Rows(0)("Quantidade")))
            Assert.Equal(500.0, CDbl(varOutra.Rows(0)("ValorTotal")))
            Dim varEsta As DataTable = Consulta("Select Quantidade, ValorTotal from vendaresumo Where DataVenda = @p0 and CodigoLoja = @p1 and CodigoProduto = '700033'", Format(varDia, "yyyy-MM-dd"), varVG_Empresa.CodigoLoja)
            Assert.Equal(1, varEsta.Rows.Count)
            Assert.Equal(1.0, CDbl(varEsta.Rows(0)("Quantidade")))
            Assert.Equal(30.0, CDbl(varEsta.Rows(0)("ValorTotal")))
            Dim varGrupo As DataGridViewRow = varTela.grdpG.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("GGrupo").FormattedValue.ToString = "GRUPO RESUMO")
            Assert.Equal(30.0, CDbl(varGrupo.Cells("GValor").Value))
            varTela.Close()
        End Using
    End Sub

    ' Vendas do mês por vendedor (f_VendaMetas, Atualizar): a devolução de um vendedor que não vendeu
    ' no mês vai para uma linha "Outros" nova, sem tirar o valor e o nome do último vendedor da grade;
    ' num mês só com devolução ela é a única linha.
    <Fact>
    Public Sub Devolucao_de_vendedor_sem_venda_no_mes_vai_para_Outros()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        ZenteVio.My.MyProject.Forms.f_Principal.lblUsuarioCod.Text = "001"
        ZenteVio.My.MyProject.Forms.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
        Consulta("Delete vendai from vendai join vendac on vendai.Id_Referencia = concat('VDC-', vendac.Id_Chave) Where vendac.DataOperacao between '2039-06-01' and '2039-07-31'; Delete from vendac Where DataOperacao between '2039-06-01' and '2039-07-31'")
        For Each varVenda In {"7VMS01;001;001;2039-06-10;100", "7VMS02;003;702;2039-06-11;30", "7VMS03;003;702;2039-07-02;20"}
            Dim varC() As String = varVenda.Split(";"c)
            Consulta("Insert into vendac (Id_Chave, CodigoLoja, CodigoTipoVenda, CodigoVendedor, DataOperacao, Data, Situacao, SituacaoNF, TotalVenda) values (@p0, @p1, @p2, @p3, @p4, @p4, '1', '00', @p5); Insert into vendai (Id_Chave, Id_Referencia, Item, CodigoProduto, Quantidade, Subtotal) values (@p6, @p7, 1, '700033', 1, @p5)",
                     varC(0), varVG_Empresa.CodigoLoja, varC(1), varC(2), varC(3), CDbl(varC(4)), varC(0) & "1", "VDC-" & varC(0))
        Next
        Using r As New Respostas(DialogResult.Yes)
            Clica(ZenteVio.My.MyProject.Forms.f_MenuConsultas.cmdCVendas)
            Dim varTela As f_VendaMetas = ZenteVio.My.MyProject.Forms.f_VendaMetas
            Dim varLinhas As Func(Of String()) = Function() varTela.grd3.Rows.Cast(Of DataGridViewRow).Select(Function(x) x.Cells("Vendedor").FormattedValue.ToString & " " & CDbl(x.Cells("VdValor").Value)).ToArray()
            varTela.cmdMesAno.Value = New Date(2039, 6, 1)
            Clica(varTela.cmdAtualizar)
            Assert.Equal({"ADMINISTRADOR 100", "Outros -30"}, varLinhas())
            varTela.cmdMesAno.Value = New Date(2039, 7, 1)
            Clica(varTela.cmdAtualizar)
            Assert.Equal({"Outros -20"}, varLinhas())
            varTela.Close()
        End Using
    End Sub

End Class
