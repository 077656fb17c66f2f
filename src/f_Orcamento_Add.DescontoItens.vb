' Manages the quote form's item grid, its total discount and its clear and print actions. Each
' edit, deletion or discount change ends by calling Calcula_Total, which reads the grid and writes
' the total labels. The discount in currency from txtDesconto is turned into one percentage for
' all valued rows, and the largest row absorbs the rounding leftover. Printing first saves the
' record as "Aberto" and then uses the first report template found, and cmdCancelar resets the
' form afterwards.
Imports System.IO

Partial Public Class f_Orcamento_Add
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spreads the currency discount in txtDesconto over the grid rows as one percentage, then
    ''' adjusts the largest row so the row totals match the gross total minus the discount.
    ''' </summary>
    Private Sub Calcula_DescontoRS()
        Dim varZ As Integer
        Dim varContRelativo As Integer
        Dim r As Integer
        Dim varDescTotal As String
        Dim varTot As Double

        If IsNumeric(txtDesconto.Text) = False Then
            txtDesconto.Text = "0,00"
        End If

        If IsNumeric(lblDescontoItens.Text) = False Then
            lblDescontoItens.Text = "0,00"
        End If

        ' lblDescontoItens keeps the last discount applied, so entering the same amount again, for
        ' example on Enter and then LostFocus, does nothing.
        If lblDescontoItens.Text = txtDesconto.Text Then
            Exit Sub
        End If

        ' The requested amount is kept before the labels are zeroed, because it is written back to
        ' both controls at the end.
        varDescTotal = txtDesconto.Text
        lblDescontoItens.Text = "0"
        lblTotalServicos.Text = "0"
        lblTotalFinal.Text = "0"

        '--calculando


        For varZ = 0 To grdProd.RowCount - 1
            ' Row discounts are cleared first so that Calcula_Total yields the gross total the
            ' percentage is based on; rows without a numeric quantity and unit price are skipped.
            If IsNumeric(grdProd.Rows(varZ).Cells("Quantidade").FormattedValue.ToString) = True And IsNumeric(grdProd.Rows(varZ).Cells("ValorUnitario").FormattedValue.ToString) = True Then
                grdProd.Rows(varZ).Cells("Desconto").Value = 0
            End If
        Next
        Calcula_Total(True, True)
        ' With a zero gross total there is nothing to divide by, so the row discounts stay at
        ' zero.
        If lblTotalFinal.Text * 1 = 0 Then Exit Sub


        ' varTot is the net total the rows must add up to after the discount.
        varTot = CDbl(lblTotalFinal.Text) - varDescTotal

        Application.DoEvents()
        Dim varPerc As Double
        ' The percentage is rounded to one decimal, so it rarely hits varTot exactly: a discount
        ' of 10 on 300 gives 3.333, which becomes 3.3.
        varPerc = Format((varDescTotal / CDbl(lblTotalFinal.Text)) * 100, "0.0")

        For r = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(r).Cells("Quantidade").FormattedValue.ToString) = True And IsNumeric(grdProd.Rows(r).Cells("ValorUnitario").FormattedValue.ToString) = True Then
                grdProd.Rows(r).Cells("Desconto").Value = varPerc ' Acertar desconto valor p/ percentual
            End If
        Next
        Calcula_Total(True, True)


        'calculando 
        Dim varMaiorRelativo As Double
        Dim varValorMaior As Double
        varMaiorRelativo = 0
        varContRelativo = 0
        varValorMaior = 0
        grdProd.Refresh()

        ' Sums the row totals and finds the row with the largest total, leaving out rows whose
        ' TipoItem is "09"; the first row found wins a tie.
        For r = 0 To grdProd.RowCount - 1
            If IsNumeric(grdProd.Rows(r).Cells("Quantidade").FormattedValue.ToString) = True And IsNumeric(grdProd.Rows(r).Cells("ValorUnitario").FormattedValue.ToString) = True Then
                If grdProd.Rows(r).Cells("TipoItem").FormattedValue.ToString <> "09" Then
                    varMaiorRelativo += (grdProd.Rows(r).Cells("Total").FormattedValue.ToString * 1)
                    If (grdProd.Rows(r).Cells("Total").FormattedValue.ToString * 1) > varValorMaior Then
                        varContRelativo = r
                        varValorMaior = (grdProd.Rows(r).Cells("Total").FormattedValue.ToString * 1)
                    End If
                End If
            End If
        Next

        '****  Acerto de ultima casas decimais Desconto e Acrescimo
        If varMaiorRelativo > varTot Then
            Dim a As String
            a = grdProd.Rows(varContRelativo).Cells("Total").Value
            ' If the rows add up to more than the target, say 290.10 against 290.00, the 0.10
            ' difference is taken off the largest row's Total.
            Dim valor_desc = varMaiorRelativo - varTot

            grdProd.Rows(varContRelativo).Cells("Total").Value = AFuncoes.FormatMoeda(((CDbl(Format(a * 1, "0.00")) * 1 - CDbl(Format(valor_desc, "0.00")) * 1)), "")
            a = grdProd.Rows(varContRelativo).Cells("Total").FormattedValue
        End If

        ' The opposite case adds the shortfall to the same row, both amounts rounded to two
        ' decimals.
        If varMaiorRelativo < varTot Then
            Dim a As String
            a = grdProd.Rows(varContRelativo).Cells("Total").Value
            Dim valor_desc = (varTot - varMaiorRelativo)

            grdProd.Rows(varContRelativo).Cells("Total").Value = AFuncoes.FormatMoeda(CStr(CDbl(Format(a * 1, "0.00")) * 1 + CDbl(Format(valor_desc, "0.00")) * 1), "")
            a = grdProd.Rows(varContRelativo).Cells("Total").FormattedValue
        End If

        ' Storing the same text in both controls makes the check at the top skip the next call
        ' until the amount changes.
        lblDescontoItens.Text = varDescTotal
        txtDesconto.Text = varDescTotal

        ' The final recalculation is called with False, False, so the hand-adjusted Total cell is
        ' not recomputed from the row discount.
        Calcula_Total(False, False)

    End Sub

    Private Sub grdProd_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdProd.CellBeginEdit
        Dim varColInt As Integer
        Dim varNome As String
        varColInt = e.ColumnIndex
        varNome = grdProd.Columns(varColInt).Name

        If varNome = "ValorUnitario" Then
            ' Editing the unit price is cancelled unless the user has the "VendaValorItem"
            ' permission; other columns are always editable.
            If AFuncoes.Usuario_Acesso("VendaValorItem", 1, AFuncoes.varSNO.S, "") = False Then
                e.Cancel = True
            End If
            Exit Sub
        End If

    End Sub

    Private Sub grdProd_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProd.CellContentDoubleClick
        Dim varColInt As Integer
        Dim varNome As String
        varColInt = e.ColumnIndex
        varNome = grdProd.Columns(varColInt).Name

        If varNome = "CodigoProduto" Then
            ' Opens the product form with the current row's product code typed into its code box.
            f_Produtos.txtCodigo.Text = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString
            f_Produtos.Show()
            f_Produtos.Select()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' When Linha_Nova_Depois returns True, this handler does nothing else for this edit.
    ''' </summary>
    Private Sub grdProd_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProd.CellEndEdit
        If f_Vendas_Add.Linha_Nova_Depois(grdProd, e, AddressOf grdProd_CellEndEdit) Then Exit Sub
        Dim varColInt As Integer
        Dim varNome As String
        varColInt = e.ColumnIndex
        varNome = grdProd.Columns(varColInt).Name

        If varNome = "CodBarras" Then
            ' Typing a quantity and then "*" in the barcode cell sets the quantity and clears the
            ' cell: "5*" gives 5, while "2*3" leaves "2*", which is not numeric and becomes 1. It
            ' returns without recalculating totals.
            If InStr(grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString, "*") Then
                Dim varQtd As String
                varQtd = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString
                varQtd = LeftPN(varQtd, Len(varQtd) - 1)
                If IsNumeric(varQtd) = False Then
                    varQtd = "1"
                End If
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varQtd
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = ""
                Exit Sub
            Else
                ' Any other barcode is turned into a product code, and the product is then looked
                ' up as if that code had been typed.
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = Procura_CodigoBarras(grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString)
                Procura_Produto()
            End If
        End If

        If varNome = "CodigoProduto" Then
            Procura_Produto()
        End If

        If varNome = "ValorUnitario" Then
            If IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue.ToString) = False Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = 0
            End If
            ' Non-numeric prices become 0; the value then goes through FormatCurrency and back to
            ' a number, rounding it the way the currency format does.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatCurrency(grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue) * 1
        End If

        If varNome = "Desconto" Then
            If IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").FormattedValue.ToString) = False Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = 0
            End If
            ' The percentage is typed as a whole number, so 5 is divided by 100 and shown as a
            ' formatted 5 percent.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").Value = FormatPercent(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Desconto").FormattedValue / 100)
        End If

        If varNome = "Quantidade" Or varNome = "ValorUnitario" Or varNome = "Desconto" Then
            ' A row edited in its number columns but with no description holds no product, so it
            ' is dropped.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue = "" Then
                If grdProd.CurrentRow.IsNewRow = False Then
                    ' Sai depois que a grade deixou a célula, e a célula atual vai à linha nova: no Mono, tirar a linha dentro do CellEndEdit encerra o programa.
                    Dim varLinha As DataGridViewRow = grdProd.CurrentRow
                    ' The row is captured now; the queued removal runs only if the row is still in
                    ' the grid, then moves the cursor to the last row and recalculates.
                    BeginInvoke(New MethodInvoker(Sub() If varLinha.Index >= 0 Then grdProd.CurrentCell = Nothing : grdProd.Rows.Remove(varLinha) : grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1) : Calcula_Total(True, True)))
                    Try
                        ' Moving the cursor to the next row right away lets the grid leave the row
                        ' before it is removed; if there is no next row the error is ignored.
                        grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index + 1).Cells(1)
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If

        Calcula_Total(True, True)

        ' With Enter navigation on, the cursor cycles from product code to quantity to unit price
        ' and back to product code.
        If varGrdEnter = "1" Then
            Try
                If varNome = "CodigoProduto" Then
                    grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade")
                End If

                If varNome = "Quantidade" Then
                    grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario")
                End If

                If varNome = "ValorUnitario" Then
                    grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto")
                End If

            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Enter normalizes the text to a currency value, applies the discount and selects the text for
    ''' the next entry.
    ''' </summary>
    Private Sub txtDesconto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDesconto.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            If IsNumeric(txtDesconto.Text) = False Then
                txtDesconto.Text = "0,00"
            End If
            txtDesconto.Text = FormatCurrency(txtDesconto.Text)

            Calcula_DescontoRS()
            txtDesconto.SelectAll()
        End If

    End Sub

    Private Sub txtDesconto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesconto.LostFocus
        ' Leaving the box applies the discount too; if the amount has not changed,
        ' Calcula_DescontoRS exits at its early check.
        txtDesconto.Text = FormatMoeda(txtDesconto.Text, "")
        Calcula_DescontoRS()
    End Sub

    Private Sub txtDesconto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesconto.TextChanged
        AFuncoes.TextBoxMoeda(sender)
    End Sub

    Private Sub Limpa_Tela()
        ' Como em f_Condicional_Add: no Mono, limpar a grade com a linha nova em edição deixa nela um
        ' índice velho, e a grade, ao se desenhar, encerra o programa.
        grdProd.CancelEdit()
        Call LimpaForm(Me, True, True, True, True)
        cboTabela.Visible = False
        cboTabela.Text = "Preço Venda"
        ' The validity date is today plus the "Orcamento.Validade" setting, which defaults to 30
        ' days.
        cmdDataValidade.Value = Date.Now.AddDays(Config_VeltaTia("Orcamento.Validade", "30", False, False, "*", ""))
        cmdDataValidade.CalendarForeColor = Color.Black
        f_Pagamentos.Limpa_Zerando()

        btnAtualizar.Visible = False
    End Sub

    ''' <summary>
    ''' Clears the form, hides the labels and buttons of a loaded quote and returns to the first tab
    ''' with the cursor in the grid.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Limpa_Tela()

        Label50.Visible = False
        lblFTotalBruto.Visible = False
        LblContasVencidas.Visible = False
        txtDesconto.Text = "0,00"
        lblTotalFinal.Text = "0,00"
        grdProd.Enabled = True
        Foca_grdProdutos()
        LblEditada.Visible = False
        cmdDuplicar.Visible = False
        tab1.SelectedIndex = 0

        cmdEditar.Visible = False
        cmdGravar.Enabled = True
    End Sub

    ''' <summary>
    ''' Places the cursor on the grid's last row, in column 3 in checkout mode or when the default
    ''' code type setting is not "CodigoProduto", else in column 2. Errors, such as an empty grid,
    ''' are ignored.
    ''' </summary>
    Private Sub Foca_grdProdutos()
        Try
            If varCheckOut = True Then
                grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(3)
            Else
                If Config_VeltaTia("VendaTipoCodigoPadrao", "CodigoProduto", True, False, BancoDados.varVG_Empresa.CodigoLoja, "") = "CodigoProduto" Then
                    grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(2)
                Else
                    grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(3)
                End If

            End If
            grdProd.Select()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter and leaving the box both run the client search.
    ''' </summary>
    Private Sub txtCliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCliente.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            Procura_Cliente()
            txtCliente.SelectAll()
        End If
    End Sub

    Private Sub txtCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCliente.LostFocus
        Procura_Cliente()
    End Sub

    Private Sub grdProd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdProd.KeyDown

        If e.KeyCode = Keys.Delete Then
            ' Delete removes the current row and recalculates; the new entry row cannot be
            ' removed.
            If grdProd.CurrentRow.IsNewRow = False Then
                grdProd.Rows.Remove(grdProd.CurrentRow)
                Calcula_Total(True, True)
            End If

        End If

        If e.KeyCode = Keys.Enter Then
            If varGrdEnter = "1" Then
                Dim varColInt As Integer
                Dim varNome As String
                varColInt = grdProd.CurrentCell.ColumnIndex
                varNome = grdProd.Columns(varColInt).Name

                ' Unlike CellEndEdit, Enter on the product code moves on only after a product has
                ' filled the description.
                If varNome = "CodigoProduto" And grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue <> "" Then
                    grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade")
                End If

                If varNome = "Quantidade" Then
                    grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario")
                End If

                If varNome = "ValorUnitario" Then
                    grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto")
                End If
            End If
        End If

    End Sub

    Private Sub cmdImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImprimir.Click
        ' The button stays disabled until printing ends, so a second click cannot save the quote
        ' twice; it is enabled again if saving fails.
        cmdImprimir.Enabled = False
        Dim varRetorno As Boolean

        varRetorno = Grava_Registro("Aberto")
        If varRetorno = False Then
            cmdImprimir.Enabled = True
            Exit Sub
        End If
        Dim varArq As String

        varArq = AFuncoes.App_Path() & "\Relatorios\Orcamento\PDF2-Orcamento48.html"

        If System.IO.File.Exists(Path_Local(varArq)) = True Then

            Dim varImp As String

            ' The printer comes from the "NFCe-ImpressoraPadrao" setting, for all stores.
            varImp = Config_VeltaTia("NFCe-ImpressoraPadrao", "", True, False, "*", "")

            Dim varPDF As Veltatia_PDF_Form
            varPDF = New Veltatia_PDF_Form
            varPDF.GeraPDF(Me, varArq)
            AFuncoes.PDF_Print2(varArq, varImp)

            ' After printing, the form is reset through the cancel button's handler, which also
            ' re-focuses the grid.
            cmdCancelar.PerformClick()
            cmdImprimir.Enabled = True

        Else


            ' When the "PDF2-" template is absent, the older "PDF-" template is used and its PDF
            ' goes to the printer chosen by PDF_Print2 when the printer name is empty; with
            ' neither template, ExcelTeste is called.
            If System.IO.File.Exists(Path_Local(AFuncoes.App_Path() & "\Relatorios\Orcamento\PDF-Orcamento48.html")) = True Then

                '--------------- Devido ao texto do rodap? n?o estar passando, retirar documento ?PDF- caso haja corre??o no HTML no texto
                GeraPDF(Me, AFuncoes.App_Path() & "\Relatorios\Orcamento\PDF-Orcamento48.html", False)
                AFuncoes.PDF_Print2(AFuncoes.App_Path() & "\Relatorios\Orcamento\PDF-Orcamento48.PDF", "")

            Else
                ExcelTeste()

            End If

            cmdCancelar.PerformClick()
            cmdImprimir.Enabled = True
        End If
    End Sub
End Class
