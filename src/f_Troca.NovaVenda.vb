' Handles the new-sale grid (grdProd) of the exchange form, the deletion of rows in grdProdEnt,
' and the reset of payments when the client changes. Editing a barcode cell goes through
' Procura_CodigoBarras, which finds the product code in MySQL over ADOCom, and then through
' Procura_ProdutoGrd, which fills the row. Both work on whichever grdProd row is current, and
' Procura_CodigoBarras may write Quantidade into that row before Procura_ProdutoGrd reads it.
' Totals are computed by the shared f_Vendas_Add.Calcula_TotalGrade routine, which receives this
' form's grid and labels.
Imports MySql.Data.MySqlClient

Partial Public Class f_Troca
    Inherits System.Windows.Forms.Form

    Private Sub grdProd_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProd.CellEndEdit
        ' When the shared f_Vendas_Add helper returns True, the handler stops before any column
        ' handling and before the totals are recalculated.
        If f_Vendas_Add.Linha_Nova_Depois(grdProd, e, AddressOf grdProd_CellEndEdit) Then Exit Sub
        Dim ColunaAtual As Integer = e.ColumnIndex
        Dim ColunaNome As String = grdProd.Columns(ColunaAtual).Name

        If ColunaNome = "CodBarras" Then
            ' Text before a "*" is a quantity prefix and goes to Quantidade, so "3*" gives 3 and a
            ' non-numeric prefix gives 1. What follows the "*" is the code, so "3*789" looks up 789
            ' with quantity 3, as typing "3*" does in the sale screens. With nothing after it, the
            ' code cell is cleared so the next scan lands in the same row, and totals are not
            ' recalculated.
            If InStr(grdProd.Rows(grdProd.CurrentRow.Index).Cells(2).FormattedValue.ToString, "*") Then
                Dim Quantidade As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells(2).FormattedValue.ToString
                Dim Codigo As String = Mid(Quantidade, InStr(Quantidade, "*") + 1)
                Quantidade = LeftPN(Quantidade, InStr(Quantidade, "*") - 1)
                If Not IsNumeric(Quantidade) Then
                    Quantidade = "1"
                End If
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value() = Quantidade
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value() = Codigo
                If Codigo = "" Then Exit Sub
            End If
            ' The order matters here. For a scale label, Procura_CodigoBarras writes the computed
            ' Quantidade into the current row, and Procura_ProdutoGrd then keeps that quantity
            ' while it clears the row. An unknown code yields "", so Procura_ProdutoGrd leaves a
            ' cleared row with only the barcode and quantity.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value() = Procura_CodigoBarras(grdProd.Rows(grdProd.CurrentRow.Index).Cells(2).FormattedValue.ToString)
            Procura_ProdutoGrd()
        End If

        If ColunaNome = "CodigoProduto" Then
            Procura_ProdutoGrd()
        End If

        If ColunaNome = "ValorUnitario" Then
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue.ToString()) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value() = 0
            End If

            ' A non-numeric entry is first set to 0, so FormatCurrency always gets a number and
            ' the cell ends up holding currency text.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value() = FormatCurrency(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue)
        End If

        If ColunaNome = "Desconto" Then
            If Not IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").FormattedValue.ToString()) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value() = 0
            End If

            ' The typed value is read as a whole percent. Typing 10 gives 10 / 100 = 0.1, which
            ' FormatPercent shows as ten percent.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value() = FormatPercent(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").FormattedValue / 100)
        End If


        If ColunaNome = "Quantidade" Or ColunaNome = "ValorUnitario" Or ColunaNome = "Desconto" Then
            ' Mas o produto pode não  estar na base de dados, não será produtos sem código ?

            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue = "" Then
                ' The row is only removed when no product description was loaded. The new-row
                ' placeholder is skipped because it can't be removed. Any exception from the
                ' removal or from moving the current cell is swallowed, so the recalculation below
                ' still runs.
                If Not grdProd.CurrentRow.IsNewRow Then
                    Try
                        grdProd.Rows.Remove(grdProd.CurrentRow)
                        grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index + 1).Cells(1)
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If

        ' This runs after every column edit that reaches this point, including barcode and product
        ' code edits.
        Calcula_Total(True, True)

    End Sub

    ''' <summary>
    ''' Returns the codigoproduto of the first product whose CodigoBarras matches, or "" for a blank
    ''' or unknown code. When the code is a scale label, it also sets Quantidade in the current
    ''' grdProd row as a side effect.
    ''' </summary>
    Public Function Procura_CodigoBarras(varCodigoBarras) As String
        Dim Resultado As String = ""
        Dim SQL_Cod As String
        Dim QuantidadeCodBarras As Double
        Dim SQL_CodBarras As String

        If Trim(varCodigoBarras) = "" Then
            Return Resultado
        End If

        ' A value of exactly 1 marks an ordinary code. Only a scale label changes it, and only
        ' then is a quantity written below.
        QuantidadeCodBarras = 1
        ' A 13-character code starting with "2" comes from a scale. Characters 8 to 12 divided by
        ' 100 give a value, and the first 7 characters are the code to look up. For
        ' "2123456001508" that is 1.50 and "2123456". The 0.0001 keeps a label of 1.00 from
        ' equalling the 1 tested below, as in the sale screens.
        If LeftPN(varCodigoBarras, 1) = "2" And Len(varCodigoBarras) = 13 Then
            ' É código alterado da balança
            QuantidadeCodBarras = Mid(varCodigoBarras, 8, 5) * 1 / 100 + 0.0001
            varCodigoBarras = Mid(varCodigoBarras, 1, 7)
        End If

        If IsNumeric(varCodigoBarras) Then
            ' Existem dois tipos de busca de código de barras, um traz apenas o número e outro traz com letras nas suas extremidades
            SQL_CodBarras = " or CodigoBarras like @CodBarrasFormatado "
        End If
        ' CodigoBarras is matched as a pipe-delimited entry ("%|code|%"), so one product can hold
        ' several codes and a code only matches a whole entry. When the code isn't numeric,
        ' SQL_CodBarras stays unset and only the first condition is used.
        SQL_Cod = "Select codigoproduto, precovenda from produtos where CodigoBarras like @CodBarras " & SQL_CodBarras
        Dim Adaptador As New MySqlDataAdapter(SQL_Cod, ADOCom)
        Adaptador.SelectCommand.Parameters.AddWithValue("@CodBarras", "%|" & varCodigoBarras & "|%")
        If IsNumeric(varCodigoBarras) Then
            ' The second pattern zero-pads numeric codes to 13 digits. "789" also matches the
            ' stored entry "|0000000000789|".
            Adaptador.SelectCommand.Parameters.AddWithValue("@CodBarrasFormatado", "%|" & Format(varCodigoBarras * 1, "0000000000000") & "|%")
        End If
        Dim TabelaP As New DataTable
        Adaptador.Fill(TabelaP)

        If TabelaP.Rows.Count > 0 Then
            Resultado = TabelaP.Rows(0)("codigoproduto").ToString
            If QuantidadeCodBarras <> 1 Then
                ' The label value is divided by the sale price to give the quantity. With 1.5001
                ' and a precovenda of 3, the quantity is about 0.50003.
                Dim Quantidade As Double = QuantidadeCodBarras / CDbl(TabelaP.Rows(0)("precovenda").ToString)
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value() = Quantidade
            End If
        End If

        Return Resultado
    End Function

    Private Sub cmdPesqVendaDoc_Click(sender As System.Object, e As System.EventArgs) Handles cmdPesqVendaDoc.Click
        Procura_Venda_Doc()
    End Sub

    Private Sub cmdFindProduto_Click(sender As System.Object, e As System.EventArgs) Handles cmdFindProduto.Click
        ' Opens the shared product search with picFaturar shown and varTela set to "troca", then
        ' gives it focus.
        f_Produtos_Find.Show()
        f_Produtos_Find.picFaturar.Visible = True
        f_Produtos_Find.varTela = "troca"
        f_Produtos_Find.Select()
    End Sub

    Private Sub lblCliente_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblCliente.TextChanged
        ' Every text change of the client label clears the payments in f_Pagamentos through its
        ' two Limpa routines, in that order, and then runs Procura_Credito.
        f_Pagamentos.Limpa_Pagamentos()
        f_Pagamentos.Limpa_Zerando()
        f_Pagamentos.Procura_Credito()
    End Sub

    Private Sub grdProdEnt_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProdEnt.CellContentClick

    End Sub

    Private Sub grdProdEnt_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdProdEnt.KeyDown
        If (e.KeyCode = Keys.Delete) Then
            If Not grdProdEnt.CurrentRow.IsNewRow Then
                ' Delete removes the current row unless it is the new-row placeholder, then
                ' recalculates the credit with CalculaCreditoGerar.
                grdProdEnt.Rows.Remove(grdProdEnt.CurrentRow)
                CalculaCreditoGerar()
            End If
        End If
    End Sub
#Region "Totais e produtos da nova venda"

    ' Ponto onde o mouse pegou a barra de título para arrastar a tela.
    Private varMouseX As Single
    Private varMouseY As Single

    Public Sub Calcula_Total(ByVal varRecalculaItens As Boolean, ByVal varRecalculaDesconto As Boolean)
        ' Both flags are passed through unchanged, and Nothing is passed as the last argument.
        f_Vendas_Add.Calcula_TotalGrade(grdProd, varRecalculaItens, varRecalculaDesconto, lblTotalFinal, lblDescontoItens, Nothing)
    End Sub

    ''' <summary>
    ''' Preenche a linha atual da grade da nova venda com o produto de CodigoProduto (descrição,
    ''' unidade, preço de venda, estoque da loja e dados fiscais do grupo).
    ''' </summary>
    Public Sub Procura_ProdutoGrd()
        Dim varProd As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString
        Dim varCodBarras As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString
        Dim varQuantidade As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString

        ' Every cell of the row is blanked first, so nothing from the previous product survives a
        ' lookup. Only the barcode and quantity read above are put back.
        For i As Integer = 0 To grdProd.Columns.Count - 1
            grdProd.Rows(grdProd.CurrentRow.Index).Cells(i).Value = ""
        Next
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = varCodBarras
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varQuantidade

        ' Numeric codes are padded to six digits, so "42" becomes "000042". Non-numeric codes are
        ' looked up exactly as typed.
        If IsNumeric(varProd) Then varProd = Format(varProd * 1, "000000")
        ' A blank code leaves the cleared row in place and only updates the totals.
        If varProd = "" Then
            Calcula_Total(True, True)
            Exit Sub
        End If

        ' Na última linha entra uma nova para o próximo item.
        If grdProd.CurrentRow.Index = grdProd.Rows.Count - 1 Then
            grdProd.Rows.Add()
            ' After a row is appended, the current cell moves one row up to column 1. All the
            ' writes below use whatever row is current after this move.
            grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index - 1).Cells(1)
        End If
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = varProd

        ' The left join keeps a product that has no fiscal group, in which case the GF columns
        ' come back empty. CST_ICMS concatenates the group's icms_o and icms_st.
        Dim varSQL As String = "Select produtos.*, grupo_fiscal.ICMS_Base as ICMS_BaseGF, grupo_fiscal.ICMS_Aliquota as ICMS_AliquotaGF, grupo_fiscal.tipoitem as TipoItemGF, grupo_fiscal.NCM as NCM_GF, concat(grupo_fiscal.icms_o, grupo_fiscal.icms_st) as CST_ICMS from produtos left join grupo_fiscal on produtos.grupof = grupo_fiscal.codigo Where CodigoProduto = @CodigoProduto;"
        Dim varDa As New MySqlDataAdapter(varSQL, ADOCom)
        varDa.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varProd)
        Dim varDt As New DataTable
        varDa.Fill(varDt)
        If varDt.Rows.Count > 0 Then
            ' If the product is not found, the row keeps only CodigoProduto, CodBarras and
            ' Quantidade, and the caller's Calcula_Total updates the totals. A missing or
            ' non-numeric quantity defaults to 1.
            If Not IsNumeric(varQuantidade) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = "1"
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value = varDt.Rows(0).Item("Descricao").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Unidade").Value = varDt.Rows(0).Item("Unidade").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = "0,00"
            If IsNumeric(varDt.Rows(0).Item("PrecoVenda").ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatMoeda(varDt.Rows(0).Item("PrecoVenda").ToString, "")
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = "0"
            ' Stock is read from a per-store column. For CodigoLoja 3 that column is
            ' "EstQuantidade_3". If the column is absent or not numeric, the cell keeps "0".
            If varDt.Columns.Contains("EstQuantidade_" & varVG_Empresa.CodigoLoja) Then
                If IsNumeric(varDt.Rows(0).Item("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = varDt.Rows(0).Item("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString
            End If
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("GrupoFiscal").Value = varDt.Rows(0).Item("GrupoF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("TipoItem").Value = varDt.Rows(0).Item("TipoItemGF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST").Value = varDt.Rows(0).Item("CST_ICMS").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMS").Value = varDt.Rows(0).Item("ICMS_BaseGF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMS").Value = varDt.Rows(0).Item("ICMS_AliquotaGF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("NCM").Value = varDt.Rows(0).Item("NCM_GF").ToString
            ' The product's own NCM_SH, when it is not empty, takes the place of the fiscal
            ' group's NCM.
            If varDt.Rows(0).Item("NCM_SH").ToString <> "" Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("NCM").Value = varDt.Rows(0).Item("NCM_SH").ToString
            Calcula_Total(True, True)
        End If
    End Sub

#End Region


End Class
