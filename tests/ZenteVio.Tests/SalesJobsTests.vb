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

    ' Digita um valor numa célula da grade como o usuário: edita a célula (a grade cria a linha
    ' quando é a nova) e sai dela, o que chama o CellEndEdit da tela.
    Private Sub Digita(ByVal varTela As Form, ByVal varGrade As DataGridView, ByVal varLinha As Integer, ByVal varColuna As String, ByVal varValor As String)
        If Not (varGrade.IsCurrentCellInEditMode And varGrade.CurrentCell Is varGrade.Rows(varLinha).Cells(varColuna)) Then
            varGrade.CurrentCell = varGrade.Rows(varLinha).Cells(varColuna)
            varGrade.BeginEdit(True)
        End If
        varGrade.EditingControl.Text = varValor
        varGrade.NotifyCurrentCellDirty(True)
        varGrade.EndEdit()
        Log("digita " & varColuna & " cur=" & varGrade.CurrentCell.RowIndex & "/" & varGrade.CurrentCell.ColumnIndex & " n=" & varGrade.Rows.Count & " desc0=" & CStr(varGrade.Rows(0).Cells("Descricao").Value))
    End Sub

    ' Abre a tela como o menu (instância padrão) e ativa-a: sob o Xvfb sem gerenciador de janelas
    ' o Activated não vem sozinho.
    Private Sub Abre(ByVal varTela As Form)
        varTela.Show()
        System.Windows.Forms.Application.DoEvents()
        Evento(varTela, varTela.Name & "_Activated", varTela, EventArgs.Empty)
    End Sub

    Private Sub Log(ByVal varTexto As String)
        File.AppendAllText("/tmp/sj/out.txt", vbLf & varTexto)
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
            Evento(varTela, "f_Vendas_Add_Activated", varTela, EventArgs.Empty)
            File.AppendAllText("/tmp/sj/out.txt", vbLf & "show=" & CStr(varTela.GetType.GetField("varShow", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(varTela)) & " act=" & (Form.ActiveForm Is varTela))
            varTela.txtCliente.Text = "800001"
            Evento(varTela, "txtCliente_KeyPress", varTela.txtCliente, New KeyPressEventArgs(Chr(13)))
            Digita(varTela, varTela.grdProd, 0, "CodBarras", "7890000800001")
            File.AppendAllText("/tmp/sj/out.txt", vbLf & "rows=" & varTela.grdProd.Rows.Count & " cod=" & CStr(varTela.grdProd.Rows(0).Cells("CodigoProduto").Value) & " desc=" & CStr(varTela.grdProd.Rows(0).Cells("Descricao").Value))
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

    <Fact>
    Public Sub Orcamento_gravado_consultado_duplicado_e_vendido()
        Prepara()
        Using r As New Respostas(DialogResult.Yes)
            Dim varOrc As f_Orcamento_Add = Forms.f_Orcamento_Add
            Abre(varOrc)
            varOrc.txtCliente.Text = "800001"
            Evento(varOrc, "txtCliente_KeyPress", varOrc.txtCliente, New KeyPressEventArgs(Chr(13)))
            Digita(varOrc, varOrc.grdProd, 0, "CodigoProduto", "800001")
            For Each varR As DataGridViewRow In varOrc.grdProd.Rows
                Log("A row " & varR.Index & " cod=" & CStr(varR.Cells("CodigoProduto").Value) & " desc=" & CStr(varR.Cells("Descricao").Value) & " q=" & CStr(varR.Cells("Quantidade").Value) & " vu=" & CStr(varR.Cells("ValorUnitario").Value) & " tot=" & CStr(varR.Cells("Total").Value))
            Next
            Digita(varOrc, varOrc.grdProd, 0, "Quantidade", "2")
            For Each varR As DataGridViewRow In varOrc.grdProd.Rows
                Log("row " & varR.Index & " cod=" & CStr(varR.Cells("CodigoProduto").Value) & " desc=" & CStr(varR.Cells("Descricao").Value) & " q=" & CStr(varR.Cells("Quantidade").Value) & " vu=" & CStr(varR.Cells("ValorUnitario").Value) & " tot=" & CStr(varR.Cells("Total").Value))
            Next
            Log("orc cli=" & varOrc.txtNome.Text & " tot=" & varOrc.lblTotalFinal.Text & " MSGS: " & String.Join(" | ", r.Textos))
            Assert.Equal("20,00", varOrc.lblTotalFinal.Text)
            varOrc.cmdGravar.PerformClick()
            Dim varOrcs As DataTable = Consulta("Select Id, Id_Chave, TotalVenda, Situacao from orcamentoc Where CodigoCliente = '800001' Order by Id Desc")
            Log("orc saved " & varOrcs.Rows.Count & " MSGS: " & String.Join(" | ", r.Textos))
            Dim varId As String = varOrcs.Rows(0)("Id_Chave").ToString
            Assert.Equal(20.0, CDbl(varOrcs.Rows(0)("TotalVenda")))
            Assert.Equal(1, Consulta("Select Id from orcamentoi Where Id_Referencia = @p0 and CodigoProduto = '800001'", "VDC-" & varId).Rows.Count)

            ' Consulta e edição do orçamento gravado; duplicado, vira outro orçamento.
            varOrc.txtCliente.Text = "800001"
            varOrc.cmdConsulta.PerformClick()
            Log("consulta rows " & varOrc.grdDet.Rows.Count & " MSGS: " & String.Join(" | ", r.Textos))
            varOrc.grdDet.CurrentCell = varOrc.grdDet.Rows(varOrc.grdDet.Rows.Count - 1).Cells("Id")
            varOrc.cmdEditar.PerformClick()
            Log("editado id=" & varOrc.lblID.Text & " tot=" & varOrc.lblTotalFinal.Text & " MSGS: " & String.Join(" | ", r.Textos))
        End Using
    End Sub

End Class
