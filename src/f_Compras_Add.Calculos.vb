' Recalculates a purchase entry's line costs, suggested prices and document totals from the
' product grid, and keeps those totals current as the user edits cells, deletes rows or clears the
' form. Cell edits first run lookups (barcode, supplier code, CFOP, CST, PIS) or normalize money
' cells, then always end in Calcula_Total, which reads the grid back and rewrites the summary
' labels. The grid cells and the summary labels are the only shared state: the labels double as
' running numeric accumulators, so their text must stay parseable as a number until the final
' currency formatting at the end of Calcula_Total.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Drawing
Imports HtmlAgilityPack
Imports System.Math

Partial Public Class f_Compras_Add
    Inherits System.Windows.Forms.Form


#Region "Calulos"

    'Rotina de Calculos
    Public Sub Calcula_Total(Optional ByVal varRecalculaDesconto As Boolean = True)

        ' Per-unit sum of every extra charge, tax passed into cost, and discount for the current
        ' row; it is reset for each row so nothing carries over between products.
        Dim UnitComDespesa As Double
        Dim Margem As Double
        Dim Unitario As Double

        ' Every accumulator label starts at "0" so the "+=" additions below parse it as a number;
        ' VB adds a String and a Double numerically, so the label text holds a running sum.
        lblTotalProdutos.Text = "0"
        lblBaseICMS.Text = "0"
        lblTotICMS.Text = "0"
        lblBaseST.Text = "0"
        lblTotST.Text = "0"
        lblTotIPI.Text = "0"
        lblDespesas.Text = "0"
        lblDescontos.Text = "0"
        lblFrete.Text = "0"
        lblPIS.Text = "0"
        lblCofins.Text = "0"

        Dim x As Integer
        For x = 0 To grdProd.RowCount - 1

            UnitComDespesa = 0

            ' Guards every division by Quantidade below: rows with blank, non-numeric or zero
            ' quantity, or non-numeric Total, are skipped entirely, leaving their Custo and
            ' Sugestao as they were.
            If IsNumeric(grdProd.Rows(x).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(x).Cells("Total").FormattedValue.ToString) AndAlso grdProd.Rows(x).Cells("Quantidade").FormattedValue.ToString * 1 <> 0 Then

                ' The unit price is derived from the line total, e.g. Total 50 and Quantidade 4
                ' give ValorUnitario 12,50; Total is then rewritten in currency format.
                grdProd.Rows(x).Cells("ValorUnitario").Value = FormatCurrency(grdProd.Rows(x).Cells("Total").FormattedValue.ToString / grdProd.Rows(x).Cells("Quantidade").FormattedValue.ToString)
                grdProd.Rows(x).Cells("Total").Value = FormatCurrency(grdProd.Rows(x).Cells("Total").FormattedValue.ToString)

                If IsNumeric(grdProd.Rows(x).Cells("Despesa").FormattedValue.ToString) Then
                    ' Each charge is spread per unit and rounded by FormatCurrency before being
                    ' added, so UnitComDespesa is a sum of already-rounded shares rather than one
                    ' rounded total.
                    UnitComDespesa = FormatCurrency(grdProd.Rows(x).Cells("Despesa").FormattedValue.ToString / grdProd.Rows(x).Cells("Quantidade").FormattedValue.ToString)
                    lblDespesas.Text += grdProd.Rows(x).Cells("Despesa").FormattedValue.ToString * 1
                End If

                ' DespesaCC and DiferencaICMS raise the unit cost but, unlike Despesa and Frete,
                ' feed no summary label.
                If IsNumeric(grdProd.Rows(x).Cells("DespesaCC").FormattedValue.ToString) Then
                    UnitComDespesa += FormatCurrency(grdProd.Rows(x).Cells("DespesaCC").FormattedValue.ToString / grdProd.Rows(x).Cells("Quantidade").FormattedValue.ToString)
                End If

                If IsNumeric(grdProd.Rows(x).Cells("DiferencaICMS").FormattedValue.ToString) Then
                    UnitComDespesa += FormatCurrency(grdProd.Rows(x).Cells("DiferencaICMS").FormattedValue.ToString / grdProd.Rows(x).Cells("Quantidade").FormattedValue.ToString)
                End If

                If IsNumeric(grdProd.Rows(x).Cells("Frete").FormattedValue.ToString) Then
                    UnitComDespesa += FormatCurrency(grdProd.Rows(x).Cells("Frete").FormattedValue.ToString / grdProd.Rows(x).Cells("Quantidade").FormattedValue.ToString)
                    lblFrete.Text += grdProd.Rows(x).Cells("Frete").FormattedValue.ToString * 1
                End If

                ' The discount lowers the unit cost and accumulates in lblDescontos, which is
                ' later subtracted from the final total.
                If IsNumeric(grdProd.Rows(x).Cells("Desconto").FormattedValue.ToString) Then
                    UnitComDespesa -= FormatCurrency(grdProd.Rows(x).Cells("Desconto").FormattedValue.ToString / grdProd.Rows(x).Cells("Quantidade").FormattedValue.ToString)
                    lblDescontos.Text += grdProd.Rows(x).Cells("Desconto").FormattedValue.ToString * 1
                End If

                ' ICMS bases and values, PIS and Cofins are only summed for display; they do not
                ' enter the unit cost.
                If IsNumeric(grdProd.Rows(x).Cells("BaseICMSNormal").FormattedValue.ToString) Then
                    lblBaseICMS.Text += grdProd.Rows(x).Cells("BaseICMSNormal").FormattedValue.ToString * 1
                End If
                If IsNumeric(grdProd.Rows(x).Cells("ValorICMSNormal").FormattedValue.ToString) Then
                    lblTotICMS.Text += grdProd.Rows(x).Cells("ValorICMSNormal").FormattedValue.ToString * 1
                End If

                If IsNumeric(grdProd.Rows(x).Cells("BaseICMSST").FormattedValue.ToString) Then
                    lblBaseST.Text += grdProd.Rows(x).Cells("BaseICMSST").FormattedValue.ToString * 1
                End If
                If IsNumeric(grdProd.Rows(x).Cells("ValorICMSST").FormattedValue.ToString) Then
                    ' ICMS ST both accumulates and raises the unit cost; e.g. ST 20 over 10 units
                    ' adds 2,00 per unit.
                    lblTotST.Text += grdProd.Rows(x).Cells("ValorICMSST").FormattedValue.ToString * 1
                    UnitComDespesa += FormatCurrency(grdProd.Rows(x).Cells("ValorICMSST").FormattedValue.ToString / grdProd.Rows(x).Cells("Quantidade").FormattedValue.ToString)
                End If

                If IsNumeric(grdProd.Rows(x).Cells("ValorIPI").FormattedValue.ToString) Then
                    ' IPI, like ST, is both summed and added per unit to the cost.
                    lblTotIPI.Text += grdProd.Rows(x).Cells("ValorIPI").FormattedValue.ToString * 1
                    UnitComDespesa += FormatCurrency(grdProd.Rows(x).Cells("ValorIPI").FormattedValue.ToString / grdProd.Rows(x).Cells("Quantidade").FormattedValue.ToString)
                End If

                If IsNumeric(grdProd.Rows(x).Cells("ValorPIS").FormattedValue.ToString) Then
                    lblPIS.Text += grdProd.Rows(x).Cells("ValorPIS").FormattedValue.ToString * 1
                End If
                If IsNumeric(grdProd.Rows(x).Cells("ValorCofins").FormattedValue.ToString) Then
                    lblCofins.Text += grdProd.Rows(x).Cells("ValorCofins").FormattedValue.ToString * 1
                End If

                'o custo é o total unitário dos produtos + IPI + Despesas (seguro + despesa + frete) - Descontos
                grdProd.Rows(x).Cells("Custo").Value = FormatCurrency((grdProd.Rows(x).Cells("ValorUnitario").FormattedValue.ToString * 1) + UnitComDespesa, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                'Margem de Lucro
                If IsNumeric(grdProd.Rows(x).Cells("Margem").FormattedValue.ToString) Then

                    ' Example: Total 100, Quantidade 10, Frete 20, IPI 5, Desconto 10 give Custo
                    ' 10 + 2 + 0,50 - 1 = 11,50; with Margem 30 Sugestao is 11,50 + 3,45 = 14,95.
                    Unitario = CDbl(grdProd.Rows(x).Cells("Custo").FormattedValue.ToString)
                    grdProd.Rows(x).Cells("Sugestao").Value = FormatCurrency(CDbl(Unitario + (Unitario * grdProd.Rows(x).Cells("Margem").FormattedValue.ToString / 100)), -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                    'alert TOTAL MENOR QUE O VENDIDO
                    If IsNumeric(grdProd.Rows(x).Cells("Venda").FormattedValue.ToString) AndAlso grdProd.Rows(x).Cells("Sugestao").FormattedValue.ToString * 1 > grdProd.Rows(x).Cells("Venda").FormattedValue.ToString * 1 Then
                        ' The suggestion turns Firebrick when it exceeds the current sale price
                        ' (e.g. 14,95 against Venda 14), and goes back to black otherwise,
                        ' including when Venda is not numeric.
                        grdProd.Rows(x).Cells("Sugestao").Style.ForeColor = Color.Firebrick
                    Else
                        grdProd.Rows(x).Cells("Sugestao").Style.ForeColor = Color.Black
                    End If
                End If

                ' Only rows with numeric, non-zero Quantidade and numeric Total reach the products total.
                lblTotalProdutos.Text = lblTotalProdutos.Text * 1 + grdProd.Rows(x).Cells("Total").FormattedValue.ToString

            End If

        Next

        'Decimal
        lblTotalProdutos.Text = FormatCurrency(lblTotalProdutos.Text * 1, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        ' Final total = products + ICMS ST + freight + IPI - discounts, plus expenses on the next
        ' line; e.g. 100 + 10 + 5 + 8 - 3 + 2 = 122. ICMS normal, PIS and Cofins are not added.
        ' This must run before the labels below are turned into currency text.
        lblTotalFinal.Text = lblTotalProdutos.Text * 1 + lblTotST.Text + lblFrete.Text + lblTotIPI.Text - lblDescontos.Text * 1
        lblTotalFinal.Text += lblDespesas.Text * 1

        ' Only these labels are currency-formatted; the ICMS bases, discounts, PIS and Cofins keep
        ' the plain numeric text from accumulation.
        lblTotICMS.Text = FormatCurrency(lblTotICMS.Text * 1, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        lblTotST.Text = FormatCurrency(lblTotST.Text * 1, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        lblTotIPI.Text = FormatCurrency(lblTotIPI.Text * 1, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        lblDespesas.Text = FormatCurrency(lblDespesas.Text * 1, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        lblFrete.Text = FormatCurrency(lblFrete.Text * 1, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        lblTotalFinal.Text = FormatCurrency(lblTotalFinal.Text * 1, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
    End Sub

#End Region

    Private Sub grdProd_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProd.CellEndEdit
        ' When the shared helper, which is handed this handler as a callback, returns True, the
        ' edit is handled there and neither lookups nor the recalculation run here.
        If f_Vendas_Add.Linha_Nova_Depois(grdProd, e, AddressOf grdProd_CellEndEdit) Then Exit Sub

        Dim varColuna As Integer = e.ColumnIndex
        Dim varColunaName As String = grdProd.Columns(varColuna).Name

        'Codigo de Barra
        If varColunaName = "CodBarras" Then
            ' A barcode is turned into the internal product code, and the product lookup then
            ' fills the rest of the row from that code.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = Procura_CodigoBarras(grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString)
            Procura_Produto()
        End If

        'Codigo do produto
        If varColunaName = "CodigoProduto" Then
            Procura_Produto()
        End If

        'Codigo do produto no fornecedor (emitente na NFe)
        If varColunaName = "CodigoFornecedor" Then
            ' The supplier's own product code is mapped to the internal code before the same
            ' product lookup.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = Procura_Prod_Forn(grdProd.Rows(grdProd.CurrentRow.Index).Cells(varColunaName).FormattedValue)
            Procura_Produto()
        End If

        'PIS
        If varColunaName = "CST_PIS" Then
            ' CST 99 skips the PIS description lookup, so the description cell keeps whatever it
            ' had.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells(varColunaName).FormattedValue <> "99" Then
                Procura_DescPIS()
            End If
        End If

        'Quantidade x Quantidade Emb
        If varColunaName = "QtdVolume" Or varColunaName = "QtdEmbalagem" Then
            If IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("QtdVolume").FormattedValue.ToString) Then
                If IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("QtdEmbalagem").FormattedValue.ToString) Then
                    ' Quantity is volumes times units per package, e.g. 3 volumes of 12 give 36;
                    ' nothing changes unless both cells are numeric.
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = grdProd.Rows(grdProd.CurrentRow.Index).Cells("QtdVolume").FormattedValue.ToString * grdProd.Rows(grdProd.CurrentRow.Index).Cells("QtdEmbalagem").FormattedValue.ToString
                End If
            End If
        End If

        'CFOP Alterada
        If varColunaName = "CFOP" Then
            Procura_DescCFOP()
        End If

        'CST Alterada
        If varColunaName = "CST_ICMS" Then
            ' The CST description is only overwritten when the lookup finds one, so an unknown
            ' code keeps the previous description.
            Dim varCSTDesc As String = Fiscal_NFe.Procura_CSTDesc(grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_ICMS").FormattedValue)
            If varCSTDesc <> "" Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("CSTICMSDesc").Value = varCSTDesc
            End If
        End If

        'Totalizador
        If varColunaName = "Total" Or varColunaName = "Despesa" Or varColunaName = "Frete" Or _
           varColunaName = "PGravar" Or varColunaName = "ValorICMSNormal" Or _
           varColunaName = "ValorICMSST" Or _
           varColunaName = "ValorIPI" Or varColunaName = "ValorPIS" Or varColunaName = "ValorCofins" Then

            ' Blank or non-numeric money cells become 0 before formatting, so Calcula_Total's
            ' IsNumeric checks still count them. Desconto is not in this list and is not
            ' normalized here.
            If IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells(varColunaName).FormattedValue.ToString) = False Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells(varColunaName).Value = 0
            End If
            grdProd.Rows(grdProd.CurrentRow.Index).Cells(varColunaName).Value = FormatCurrency(grdProd.Rows(grdProd.CurrentRow.Index).Cells(varColunaName).FormattedValue)

        End If

        ' Editing a numeric cell on a row with no description treats the row as empty and removes
        ' it.
        If varColunaName = "Quantidade" Or varColunaName = "ValorUnitario" Or varColunaName = "Desconto" Then
            'Retira linha vazia
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue = "" Then
                If grdProd.CurrentRow.IsNewRow = False Then
                    ' Sai depois que a grade deixou a célula, e a célula atual vai à linha nova: no Mono, tirar a linha dentro do CellEndEdit encerra o programa.
                    Dim varLinha As DataGridViewRow = grdProd.CurrentRow
                    ' Runs after this handler returns; the Index check skips a row already gone
                    ' from the grid (its Index is then -1), and the current cell is cleared before
                    ' removal and then moved to column 1 of the last row before recalculating.
                    BeginInvoke(New MethodInvoker(Sub() If varLinha.Index >= 0 Then grdProd.CurrentCell = Nothing : grdProd.Rows.Remove(varLinha) : grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1) : Calcula_Total()))
                    Try
                        ' Moves off the row now; on the last row there is no next row and the
                        ' exception is swallowed, leaving the current cell where it is.
                        grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index + 1).Cells(1)
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If

        ' Runs after every edit, not only on the money columns, so totals follow lookups and
        ' quantity changes too.
        Calcula_Total()

    End Sub

    Private Sub Limpa_Tela()
        ' After the generic clear, the status and NFe key labels are emptied and the supplier and
        ' state-difference indicators hidden.
        FuncoesForm.LimpaForm(Me, True, True, True, True)
        LblStatus.Text = ""
        LblChaveNFe.Text = ""
        LblAutoForn.Visible = False
        chkDifEstatual.Visible = False
    End Sub


    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' No current cell, so no edit stays open across the clear: under Mono an edit left open (the
        ' one below, on a hidden tab) makes the clear leave the new row with a stale index.
        grdProd.CurrentCell = Nothing
        Limpa_Tela()
        ' The final total label is set directly, in the same "0,00" form the recalculation
        ' produces.
        lblTotalFinal.Text = "0,00"
        ' Assumes the grid still has a first row after clearing; the cursor is put in column 1 and
        ' editing started so typing can begin immediately.
        grdProd.CurrentCell = grdProd.Rows(0).Cells(1)
        grdProd.BeginEdit(True)
        LblEditada.Visible = False
        ' Re-enables the grid and the save button and returns the note-type combo to its second
        ' item and the first tab.
        grdProd.Enabled = True
        cmdGravar.Enabled = True
        cboTipoNF.SelectedIndex = 1
        tab1.SelectedIndex = 0
    End Sub

    Private Sub txtCliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCliente.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' F1 opens the client search, as F1 does for product codes in the grid.
            cmdClientesFind.PerformClick()
            Exit Sub
        End If
    End Sub

    Private Sub txtCliente_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCliente.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter runs the client lookup and selects the text so the next entry overwrites it.
            Procura_Cliente()
            txtCliente.SelectAll()
        End If
    End Sub

    Private Sub txtCliente_LostFocus(sender As Object, e As EventArgs) Handles txtCliente.LostFocus
        ' Leaving the field also looks up the client and then checks for a note already saved.
        Procura_Cliente()
        Procura_NF_Ja_Gravada(True)
    End Sub

    Private Sub grdProd_KeyDown(sender As Object, e As KeyEventArgs) Handles grdProd.KeyDown
        ' The handler uses sender late-bound; it exits on an empty grid or when no cell is
        ' current, since the column name below needs CurrentCell.
        If sender.Rows.Count = 0 OrElse sender.CurrentCell Is Nothing Then Exit Sub

        Dim varColuna As Integer = sender.CurrentCell.ColumnIndex
        Dim varColunaName As String = sender.Columns(varColuna).Name

        'F1 Produto
        If e.KeyCode = Keys.F1 And (varColunaName = "CodigoProduto" Or varColunaName = "CodBarras") Then
            cmdProdutosFind.PerformClick()
        End If

        'Apaga Ítem da linha
        If e.KeyCode = Keys.Delete Then
            ' The uncommitted new row cannot be removed, so Delete there does nothing; otherwise
            ' totals are recalculated right after removal.
            If grdProd.CurrentRow.IsNewRow = False Then
                grdProd.Rows.Remove(grdProd.CurrentRow)
                Calcula_Total()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            If varColunaName = "Descricao" Then
                ' Enter on Descricao swaps it with DescricaoXML, so pressing it again restores the
                ' original text.
                Dim varDefault As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value = grdProd.Rows(grdProd.CurrentRow.Index).Cells("DescricaoXML").FormattedValue.ToString
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("DescricaoXML").Value = varDefault
            End If
        End If


    End Sub

#Region "Cadastros"
    Private Sub cmdClientesAdd_Click(sender As Object, e As EventArgs) Handles cmdClientesAdd.Click
        ' Shows the client registration form and brings it forward; it is not modal, so this form
        ' stays usable.
        f_Clientes_Cad.Show()
        f_Clientes_Cad.Select()
    End Sub
#End Region

    ''' <summary>
    ''' Only the three numeric columns get the extra key filter on their editing TextBox.
    ''' </summary>
    Private Sub grdProd_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles grdProd.EditingControlShowing
        Dim varColuna As Integer = grdProd.CurrentCell.ColumnIndex
        Dim varColunaName As String = grdProd.Columns(varColuna).Name

        If varColunaName = "Quantidade" Or varColunaName = "ValorUnitario" Or varColunaName = "Desconto" Then
            Dim box As TextBox = e.Control

            'Remove the handler, in case it was already added
            RemoveHandler box.KeyPress, AddressOf txtEdit_Keypress

            'Add the handler
            AddHandler box.KeyPress, AddressOf txtEdit_Keypress
        End If

    End Sub

End Class
