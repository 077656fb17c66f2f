Imports MySql.Data.MySqlClient

Public Class f_Produtos_Find

    ' Tela que pediu a pesquisa e recebe o produto escolhido (definida por quem abre).
    Public varTela As String = ""
    Dim varShow As Boolean = True

    Private Sub f_Produtos_Find_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If varShow Then
            Efect_Form(Me, "Down", "D")
            varShow = False
        End If
        txtProcurar.Select()
    End Sub

    Sub Procura_Registros()
        Dim dt As New DataTable
        Dim da As MySqlDataAdapter
        Dim str As String

        ' Com texto procura por descrição, código ou código de barras (até 100); sem texto traz todos.
        str = " Where produtos.id <> '' "
        If txtProcurar.Text <> "" Then
            str &= " and (Descricao like @procura or CodigoProduto = @codigo or CodigoBarras like @barras) order by Descricao limit 100 "
        Else
            str &= " order by Descricao "
        End If

        da = New MySqlDataAdapter("Select * from produtos " & str, ADOCom)
        da.SelectCommand.Parameters.AddWithValue("@procura", "%" & txtProcurar.Text & "%")
        da.SelectCommand.Parameters.AddWithValue("@codigo", txtProcurar.Text)
        da.SelectCommand.Parameters.AddWithValue("@barras", "%|" & txtProcurar.Text & "|%")

        grd1.AutoGenerateColumns = False
        da.Fill(dt)
        grd1.DataSource = dt
    End Sub

    Private Sub txtProcurar_TextChanged(sender As Object, e As EventArgs) Handles txtProcurar.TextChanged
        If txtProcurar.TextLength > 3 Then
            Procura_Registros()
        End If
    End Sub

    Private Sub txtProcurar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProcurar.KeyPress
        If e.KeyChar = Chr(13) Then Procura_Registros()
    End Sub

    ''' <summary>
    ''' Nas telas com grade de itens o produto entra na última linha, como se fosse digitado, e a
    ''' pesquisa fica aberta para o próximo item. Nas outras o código vai para o campo e ela fecha.
    ''' </summary>
    Sub Confirma_Codigo()
        If lblCodigo.Text = "" Then Exit Sub

        ' As duas telas de venda usam "vendas_add", e a troca usa "orcamento_add" na sua grade.
        If varTela = "vendas_add" Then
            If Tela_Aberta(GetType(f_VendasPI)) Then
                Grade_Produto(f_VendasPI.grdProd)
                f_VendasPI.Procura_Produto()
                f_VendasPI.Calcula_Total(True, True)
            Else
                Grade_Produto(f_Vendas_Add.grdProd)
                f_Vendas_Add.Procura_Produto()
                f_Vendas_Add.Calcula_Total(True, True)
            End If
        End If

        If varTela = "orcamento_add" Then
            If Tela_Aberta(GetType(f_Troca)) Then
                Grade_Produto(f_Troca.grdProd)
                f_Troca.Procura_ProdutoGrd()
                f_Troca.Calcula_Total(True, True)
            Else
                Grade_Produto(f_Orcamento_Add.grdProd)
                f_Orcamento_Add.Procura_Produto()
                f_Orcamento_Add.Calcula_Total(True, True)
            End If
        End If

        If varTela = "condicional_add" Then
            Grade_Produto(f_Condicional_Add.grdProd)
            f_Condicional_Add.Procura_Produto()
            f_Condicional_Add.Calcula_Total(True, True)
        End If

        If varTela = "prevenda_add" Then
            Grade_Produto(f_PVenda.grdProd)
            f_PVenda.Procura_Produto()
            f_PVenda.Calcula_Total(True, True)
        End If

        If varTela = "subproduto" Then
            Grade_Produto(f_Produtos.grdProd)
            f_Produtos.Procura_Produto()
        End If

        If varTela = "etiquetas" Then
            Grade_Produto(f_ProdutosInventarios.grdEtiquetas, "EtqCodigoProduto")
            f_ProdutosInventarios.Procura_Produto_GrdEtq()
        End If

        ' Na contagem o produto entra numa linha acrescentada antes da linha nova, como um código digitado.
        If varTela = "inventarios" Then
            Dim varLinha As Integer = f_ProdutosInventarios.grdProdCont.Rows.Add()
            f_ProdutosInventarios.grdProdCont.Rows(varLinha).Cells("CodigoProduto").Value = lblCodigo.Text
            f_ProdutosInventarios.Procura_Produto(varLinha)
        End If

        If varTela = "inventarios_es" Then
            f_ProdutosInventarios.txtProduto.Text = lblCodigo.Text
            f_ProdutosInventarios.Procura_Produto()
            Me.Close()
        End If

        If varTela = "troca" Then
            f_Troca.txtProduto.Text = lblCodigo.Text
            f_Troca.Procura_Produto()
            Me.Close()
        End If

        If varTela = "vendasce" Then
            f_Vendas_ConsE.txtProduto.Text = lblCodigo.Text
            f_Vendas_ConsE.Procura_Produto()
            Me.Close()
        End If
    End Sub

    ' Põe o código escolhido na última linha da grade e a deixa como linha atual.
    Private Sub Grade_Produto(varGrade As DataGridView, Optional varColuna As String = "CodigoProduto")
        varGrade.CurrentCell = varGrade.Rows(varGrade.Rows.Count - 1).Cells(1)
        varGrade.Rows(varGrade.Rows.Count - 1).Cells(varColuna).Value = lblCodigo.Text
    End Sub

    Private Function Tela_Aberta(varTipo As Type) As Boolean
        For Each frm As Form In My.Application.OpenForms
            If frm.GetType() Is varTipo Then Return True
        Next
        Return False
    End Function

    Private Sub grd1_SelectionChanged(sender As Object, e As EventArgs) Handles grd1.SelectionChanged
        On Error Resume Next
        lblCodigo.Text = grd1.Rows(grd1.CurrentRow.Index).Cells("Codigo").FormattedValue.ToString
    End Sub

    Private Sub grd1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grd1.CellDoubleClick
        Confirma_Codigo()
    End Sub

    Private Sub grd1_KeyDown(sender As Object, e As KeyEventArgs) Handles grd1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Confirma_Codigo()
        End If
    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        Procura_Registros()
    End Sub

    Private Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click
        Confirma_Codigo()
    End Sub

    ' Faturar: volta para a tela de venda, encerrando a pesquisa.
    Private Sub picFaturar_Click(sender As Object, e As EventArgs) Handles picFaturar.Click
        Me.Close()
    End Sub

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Efect_Form(Me, "Up", "D")
    End Sub

End Class
