Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

' Consultas: Operações realizadas (f_Vendas_ConsE) como o menu Consultas a abre.
' As vendas gravadas por este teste usam códigos começados por 8.
Public Class ConsultasTests

    Private ReadOnly Property Telas As ZenteVio.My.MyProject.MyForms
        Get
            Return ZenteVio.My.MyProject.Forms
        End Get
    End Property

    ' Clique num botão da tela (o OnClick do próprio botão, mesmo em aba que não está à vista).
    Private Shared Sub Clica(ByVal varBotao As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(varBotao, {EventArgs.Empty})
    End Sub

    ' O gráfico desenhou alguma coisa no centro (a pizza), e não só o fundo.
    Private Shared Function Desenhou(ByVal varGrafico As Control) As Boolean
        Using varImagem As New Bitmap(varGrafico.Width, varGrafico.Height)
            varGrafico.DrawToBitmap(varImagem, New Rectangle(0, 0, varGrafico.Width, varGrafico.Height))
            Return varImagem.GetPixel(varGrafico.Width \ 2, varGrafico.Height \ 2).ToArgb <> varGrafico.BackColor.ToArgb
        End Using
    End Function

    ' Abre com as vendas do dia (horas lidas dos seletores), desenha os dois gráficos e a lista de
    ' produtos que vai para a planilha tem todos os produtos.
    <Fact>
    Public Sub Operacoes_realizadas_abrem_com_as_vendas_do_dia()
        Inicia_Programa()
        Telas.f_Principal.lblUsuarioCod.Text = "001"
        Telas.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
        Consulta("delete from vendai where Id_Referencia = 'VDC-8000001'; delete from vendac where Id_Chave = '8000001'")
        Consulta("insert into vendac (Id_Chave, Cabin_Usu, CodigoLoja, CodigoCliente, NomeCliente, CodigoVendedor, CodigoTipoVenda, DataOperacao, Data, DataIND, HoraTXT, Situacao, SituacaoNF, TotalVenda, Desconto, N_ChaveNFCe) values ('8000001', '001 - ADMINISTRADOR', @p0, '800001', 'CLIENTE 800001', '001', '001', @p1, @p1, @p2, '10:00:00', '1', '00', 30, 0, '')",
                 varVG_Empresa.CodigoLoja, Format(Date.Today, "yyyy-MM-dd"), Format(Date.Today, "yyyyMMdd"))
        Consulta("insert into vendai (Id_Chave, Id_Referencia, Item, CodigoProduto, Descricao, Quantidade, ValorUnitario, Subtotal, TipoES, Unidade) values ('80000011', 'VDC-8000001', 1, 'ZZ8001', 'PRODUTO 8001', 1, 10, 10, 'S', 'UN'), ('80000012', 'VDC-8000001', 2, 'ZZ8002', 'PRODUTO 8002', 2, 10, 20, 'S', 'UN')")
        Using r As New Respostas(DialogResult.Yes)
            Telas.f_MenuConsultas.Show()
            Clica(Telas.f_MenuConsultas.cmdVendas)
            Dim varTela As f_Vendas_ConsE = Telas.f_Vendas_ConsE
            Assert.Contains(varTela.grdDet.Rows.Cast(Of DataGridViewRow), Function(l) l.Cells("Id").FormattedValue.ToString = "8000001")

            Clica(varTela.cmdGrupos)
            Assert.True(Desenhou(varTela.Chart1))
            Clica(varTela.cmdVendedores)
            Assert.True(Desenhou(varTela.ChartVd))

            ' Imprime_Produtos lê as linhas 0 a RowCount - 2 de grdProd2 (a última é a linha nova).
            Clica(varTela.cmdProdutos)
            Dim varImpressos = Enumerable.Range(0, varTela.grdProd2.RowCount - 1).Select(Function(i) varTela.grdProd2.Rows(i).Cells("CodigoProduto2").FormattedValue.ToString).ToList
            Assert.Contains("ZZ8001", varImpressos)
            Assert.Contains("ZZ8002", varImpressos)
            varTela.Close()
            Telas.f_MenuConsultas.Close()
        End Using
    End Sub

End Class
