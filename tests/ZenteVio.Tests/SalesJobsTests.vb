Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports ZenteVio.My.MyProject

' Vendas: tela de venda (f_Vendas_Add), pagamento, orçamento, pré-venda, condicional e troca,
' conduzidas pelos controles e tratadores das próprias telas, contra o banco local.
Public Class SalesJobsTests

    ' Produto 800001 (código de barras 7890000800001, R$ 10,00) e cliente 800001 deste arquivo.
    Private Sub Prepara()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Inicia_Programa()
        Forms.f_Principal.lblUsuarioCod.Text = "001"
        Forms.f_Principal.lblUsuarioNome.Text = "ADMINISTRADOR"
        If Consulta("Select Id from produtos Where CodigoProduto = '800001'").Rows.Count = 0 Then
            Executa("Insert into produtos (CodigoProduto, Descricao, Unidade, PrecoVenda, CodigoBarras, TipoItem, EstQuantidade_000001) values ('800001', 'PRODUTO TESTE VENDAS', 'UN', '10.00', '|7890000800001|', '00', '100')")
        End If
        If Consulta("Select Id from clientes Where Codigo = '800001'").Rows.Count = 0 Then
            Executa("Insert into clientes (Codigo, Nome, CPF, UF, Municipio, Endereco, Numero, Bairro, LimiteCredito) values ('800001', 'CLIENTE TESTE VENDAS', '123.456.789-09', 'SP', 'SAO PAULO', 'RUA A', '1', 'CENTRO', '1000')")
        End If
    End Sub

    Private Sub Executa(ByVal varSQL As String)
        Dim varCmd As New MySqlCommand(varSQL, BancoDados.ADOCom)
        varCmd.ExecuteNonQuery()
    End Sub

    ' Chama um tratador privado da tela, como o evento faria.
    Private Sub Evento(ByVal varTela As Object, ByVal varNome As String, ParamArray varArgs() As Object)
        varTela.GetType.GetMethod(varNome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(varTela, varArgs)
    End Sub

    ' Digita um valor numa célula da grade e termina a edição (CellEndEdit).
    Private Sub Digita(ByVal varTela As Object, ByVal varGrade As DataGridView, ByVal varLinha As Integer, ByVal varColuna As String, ByVal varValor As String)
        varGrade.CurrentCell = varGrade.Rows(varLinha).Cells(varColuna)
        varGrade.Rows(varLinha).Cells(varColuna).Value = varValor
        Evento(varTela, varGrade.Name & "_CellEndEdit", varGrade, New DataGridViewCellEventArgs(varGrade.Columns(varColuna).Index, varLinha))
    End Sub

    Private Function Estoque() As Double
        Return CDbl(Consulta("Select EstQuantidade_000001 from produtos Where CodigoProduto = '800001'").Rows(0)(0).ToString.Replace(".", ","))
    End Function

    <Fact>
    Public Sub Venda_pelo_codigo_de_barras_paga_em_dinheiro_grava_e_baixa_o_estoque()
        Prepara()
        Dim varEstoque As Double = Estoque()
        Dim varAntes As Integer = Consulta("Select Id from vendac Where CodigoCliente = '800001'").Rows.Count
        Using r As New Respostas(DialogResult.Yes)
            Dim varTela As f_Vendas_Add = Forms.f_Vendas_Add
            varTela.Show()
            System.Windows.Forms.Application.DoEvents()
            varTela.txtCliente.Text = "800001"
            Evento(varTela, "txtCliente_KeyPress", varTela.txtCliente, New KeyPressEventArgs(Chr(13)))
            Digita(varTela, varTela.grdProd, 0, "CodBarras", "7890000800001")
            Digita(varTela, varTela.grdProd, 0, "Quantidade", "3")
            File.AppendAllText("/tmp/sj/out.txt", vbLf & "cli=" & varTela.lblCliente.Text & " op=" & varTela.lblOperacao.Text & " tot=" & varTela.lblTotalFinal.Text & " MSGS: " & String.Join(" | ", r.Textos))
            Assert.Equal("30,00", varTela.lblTotalFinal.Text)

            ' F5: pagamento e gravação.
            Evento(varTela, "f_Vendas_Add_KeyDown", varTela, New KeyEventArgs(Keys.F5))
            Dim varPgto As f_Pagamentos = Forms.f_Pagamentos
            varPgto.txtDinheiro.Text = "50,00"
            Evento(varPgto, "txtDinheiro_KeyPress", varPgto.txtDinheiro, New KeyPressEventArgs(Chr(13)))
            File.AppendAllText("/tmp/sj/out.txt", vbLf & "MSGS: " & String.Join(" | ", r.Textos))
            varTela.Close()
        End Using
        Dim varVendas As DataTable = Consulta("Select Id_Chave, TotalVenda from vendac Where CodigoCliente = '800001' Order by Id Desc")
        Assert.Equal(varAntes + 1, varVendas.Rows.Count)
        Assert.Equal(30.0, CDbl(varVendas.Rows(0)("TotalVenda")))
        Assert.Equal(varEstoque - 3, Estoque())
    End Sub

End Class
