' Looks up the product code entered in the current row of grdProd and fills that row with its
' description, price, stock and tax data, then recalculates the sale through Calcula_Total.
' Procura_Produto reads and writes only grdProd.CurrentRow, so a caller must make the target row
' current first. A kit flagged for itemizing goes to SubProduto_Discriminar, which appends one row
' per component, makes each one current, calls Procura_Produto back for it and then removes the
' kit's own row. Settings read through BancoDados.Config_VeltaTia choose the stock table, the
' stock figure and whether a repeated product is confirmed.
Imports MySql.Data.MySqlClient
Partial Public Class f_VendasPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A blank code only recalculates the total. A code that is not found leaves the row with just
    ''' Item, code, barcode and quantity, and no recalculation is done.
    ''' </summary>
    Public Sub Procura_Produto()
        ' The setting defaults to "0". At 1 the product is read from produtos_estdisponivel, and
        ' Estoque shows that table's Disponivel column.
        Dim varProdEstoqueDisponivel As Integer = CInt(BancoDados.Config_VeltaTia("ProdEstoqueDisponivel", "0", False, False, "*", ""))
        ' The current time is passed to Config_VeltaTia under VendaAtividadeTerminal, formatted as
        ' yyyy/MM/dd HH:mm:ss, each time a lookup starts.
        Dim varStrDT As String = Format(Date.Now, "yyyy/MM/dd HH:mm:ss")
        BancoDados.Config_VeltaTia("VendaAtividadeTerminal", varStrDT, True, True, "*", "")

        ' These three values are captured before the row is wiped below, or they would be lost.
        Dim varProdutoCodigo As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString
        Dim varProdutoCodigoBarras As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString
        Dim varProdutoQuantidade As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString
        Dim ix As Integer

        ' Every cell is blanked so nothing from a previous product survives, and then only barcode
        ' and quantity are restored. As a result, the later checks on Descricao, Promocao and
        ' Estoque always start from empty cells.
        For ix = 0 To grdProd.Columns.Count - 1
            grdProd.Rows(grdProd.CurrentRow.Index).Cells(ix).Value = ""
        Next
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = varProdutoCodigoBarras
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varProdutoQuantidade

        ' Numeric codes are padded to six digits, e.g. "42" or "0042" both become "000042". A
        ' longer code such as "1234567" keeps all its digits.
        If IsNumeric(varProdutoCodigo) Then varProdutoCodigo = Format(varProdutoCodigo * 1, "000000")

        ' Without varProcurandoVenda the blank entry still refreshes the totals. Either way,
        ' nothing is looked up.
        If varProdutoCodigo = "" Then
            If Not varProcurandoVenda Then Calcula_Total(True, True)
            Exit Sub
        End If

        ' The current row no longer matches itself here because its code was blanked above. The
        ' question is asked once for each other row holding the same code. Answering No ends the
        ' method, leaving this row wiped except for barcode and quantity.
        If Not varCheckOut And Not BancoDados.varVeltaTiaLocal And Not BancoDados.varSistemaVersao = "cusco" Then
            For i = 0 To grdProd.Rows.Count - 1
                If grdProd.Rows(i).Cells("CodigoProduto").FormattedValue.ToString = varProdutoCodigo Then
                    If BancoDados.Config_VeltaTia("VendaProdutoRepetido", "1", False, False, "*", "") = "1" Then
                        Dim varResposta As MsgBoxResult = MsgBox("Produto já lançando anteriormente," & vbNewLine &
                                                            "lançar novamente ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmação")
                        If varResposta = MsgBoxResult.No Then Exit Sub
                    End If
                End If
            Next
        End If

        ' A blank row is kept below the row being filled. The current cell is put back on row0
        ' after Rows.Add, so the writes below still land on the entered row. If that fails, the
        ' code only beeps.
        Dim row0 As Integer = grdProd.CurrentRow.Index
        grdProd.Refresh()
        If grdProd.CurrentRow.Index = grdProd.Rows.Count - 1 Then
            grdProd.CurrentCell = grdProd.Rows(row0).Cells("Item")
            grdProd.Rows.Add()
            Try
                grdProd.Refresh()
                grdProd.CurrentCell = grdProd.Rows(row0).Cells("Item")
            Catch ex As Exception
                Beep()
            End Try
        End If

        ' Item is the 1-based row position in two digits, e.g. row index 4 shows "05".
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Item").Value = Format(grdProd.CurrentRow.Index + 1, "00")
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = varProdutoCodigo

        ' The product's fiscal group supplies default tax fields under the _GF aliases. CST_ICMS
        ' joins the group's icms_o and icms_st, and NCMDesc comes from the product's own NCM_SH.
        ' The code is bound as a parameter, not concatenated.
        Dim varStringSql As String = "Select produtos.*, grupo_fiscal.PIS_CST_S as PIS_CST_GF, grupo_fiscal.NCM as NCM_GF, grupo_fiscal.ICMS_Base as ICMS_BaseGF, " & _
                                            " grupo_fiscal.ICMS_Aliquota as ICMS_AliquotaGF, grupo_fiscal.tipoitem as TipoItemGF, concat(grupo_fiscal.icms_o, grupo_fiscal.icms_st) as CST_ICMS, " & _
                                            vbNewLine & _
                                            "        produtos_ncm.descricao as NCMDesc" & vbNewLine & _
                                            "        from produtos " & vbNewLine & _
                                            "        left join grupo_fiscal on produtos.grupof = grupo_fiscal.codigo " & vbNewLine & _
                                            "        LEFT JOIN produtos_ncm ON produtos.NCM_SH = produtos_ncm.Codigo" & vbNewLine & _
                                            "        Where CodigoProduto = @CodigoProduto;"

        ' Same columns and joins, but against produtos_estdisponivel, which has the Disponivel
        ' column read for stock further down.
        If varProdEstoqueDisponivel = 1 Then
            varStringSql = "Select produtos_estdisponivel.*, grupo_fiscal.PIS_CST_S as PIS_CST_GF, grupo_fiscal.NCM as NCM_GF, grupo_fiscal.ICMS_Base as ICMS_BaseGF, " & _
                                " grupo_fiscal.ICMS_Aliquota as ICMS_AliquotaGF, grupo_fiscal.tipoitem as TipoItemGF, concat(grupo_fiscal.icms_o, grupo_fiscal.icms_st) as CST_ICMS, " & _
                                vbNewLine & _
                                "            produtos_ncm.descricao as NCMDesc" & vbNewLine & _
                                "            from produtos_estdisponivel " & vbNewLine & _
                                "            left join grupo_fiscal on produtos_estdisponivel.grupof = grupo_fiscal.codigo " & vbNewLine & _
                                "            LEFT JOIN produtos_ncm ON produtos_estdisponivel.NCM_SH = produtos_ncm.Codigo" & vbNewLine & _
                                "            Where CodigoProduto = @CodigoProduto;"
        End If

        Dim varAdapt As New MySqlDataAdapter(varStringSql, BancoDados.ADOCom)
        varAdapt.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varProdutoCodigo)
        Dim varDtProd As New DataTable
        varAdapt.Fill(varDtProd)

        ' Only the first returned row is used.
        If varDtProd.Rows.Count > 0 Then
            ' A row with no quantity defaults to 1. Since Descricao was blanked at the start, only
            ' the quantity check decides this.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString = "" Then
                If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString = "" Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = "1"
            End If

            ' An item of type "05" with DiscriminarItens = "1" is replaced by its components. The
            ' normal fill and pricing below are skipped for it.
            If varDtProd.Rows(0)("TipoItem").ToString = "05" Then
                If varDtProd.Rows(0)("DiscriminarItens").ToString = "1" Then
                    ' The kit row keeps its description until it is removed: under Mono grdProd_SelectionChanged
                    ' moves the current cell back to a row above with no description, and the items would go on it.
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value = varDtProd.Rows(0)("Descricao").ToString
                    ' The quantity text is turned into a number by "* 1", e.g. "3" becomes 3,
                    ' which multiplies every component quantity.
                    SubProduto_Discriminar(varProdutoCodigo, grdProd.CurrentRow.Index, grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString * 1)
                    Calcula_Total(True, True)
                    Exit Sub
                End If
            End If

            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value = varDtProd.Rows(0)("Descricao").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Unidade").Value = varDtProd.Rows(0)("Unidade").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("QtdEmbal").Value = varDtProd.Rows(0)("UnidadeEmbalagem").ToString

            ' The sale price falls back to "0,00" when PrecoVenda is not numeric. Choosing the
            ' second table in cboTabela replaces it with PrecoTabela2, but only when that value is
            ' numeric.
            If IsNumeric(varDtProd.Rows(0)("PrecoVenda").ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = AFuncoes.FormatMoeda(varDtProd.Rows(0)("PrecoVenda").ToString, "") Else grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = "0,00"
            If cboTabela.SelectedIndex = 1 Then
                If IsNumeric(varDtProd.Rows(0)("PrecoTabela2").ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = AFuncoes.FormatMoeda(varDtProd.Rows(0)("PrecoTabela2").ToString, "")
            End If
            ' ValorCadastro keeps the list or table price as shown, captured before any promotion
            ' or cost-based price replaces ValorUnitario.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorCadastro").Value = grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue
            ' Last cost is stored as a number, and as 0 when the column is empty.
            If Not varDtProd.Rows(0)("UCusto_NotaFiscalGeral").ToString = "" Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("UCusto").Value = varDtProd.Rows(0)("UCusto_NotaFiscalGeral").ToString * 1 Else grdProd.Rows(grdProd.CurrentRow.Index).Cells("UCusto").Value = 0

            ' A promotion needs a numeric price and a valid start date. With a valid end date,
            ' today must fall within start and end, both inclusive; without one, the promotion
            ' applies from the start date on.
            If IsNumeric(varDtProd.Rows(0)("PrecoPromocao").ToString) Then
                ' The dates are compared as yyyyMMdd text. With the year first and fixed width,
                ' text order matches date order.
                If IsDate(varDtProd.Rows(0)("DataEntradaPromocao").ToString) Then
                    If IsDate(varDtProd.Rows(0)("DataFimPromocao").ToString) Then
                        If Format(CDate(varDtProd.Rows(0)("DataEntradaPromocao").ToString), "yyyyMMdd") <= Format(Date.Now, "yyyyMMdd") Then
                            If Format(CDate(varDtProd.Rows(0)("DataFimPromocao").ToString), "yyyyMMdd") >= Format(Date.Now, "yyyyMMdd") Then
                                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = AFuncoes.FormatMoeda(varDtProd.Rows(0)("PrecoPromocao").ToString, "")
                                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Promocao").Value = "1"
                            End If
                        End If
                    ElseIf Format(CDate(varDtProd.Rows(0)("DataEntradaPromocao").ToString), "yyyyMMdd") <= Format(Date.Now, "yyyyMMdd") Then
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = AFuncoes.FormatMoeda(varDtProd.Rows(0)("PrecoPromocao").ToString, "")
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Promocao").Value = "1"
                    End If
                End If
            End If
            ' Promocao was blanked at the start, so only a promotion applied above leaves "1".
            ' Otherwise it is set to "0" and the price cell takes the description cell's
            ' background.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Promocao").Value = "1" Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Style.BackColor = Color.FromArgb(250, 215, 100)
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Promocao").Value = "0"
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Style.BackColor = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Style.BackColor
            End If
            ' For the MCusto price type, average cost is used, then last cost, then "0". This runs
            ' after the promotion step, so it replaces any promotional price.
            If varTyOperacao.TipoPreco = "MCusto" Then
                If Not IsDBNull(varDtProd.Rows(0)("MCusto_NotaFiscalGeral")) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = AFuncoes.FormatMoeda(varDtProd.Rows(0)("MCusto_NotaFiscalGeral").ToString, "")
                Else
                    If Not IsDBNull(varDtProd.Rows(0)("UCusto_NotaFiscalGeral")) Then
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = AFuncoes.FormatMoeda(varDtProd.Rows(0)("UCusto_NotaFiscalGeral").ToString, "")
                    Else
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = "0"
                    End If
                End If
            End If

            ' For the UCusto price type, last cost is used, or "0" when it is null.
            If varTyOperacao.TipoPreco = "UCusto" Then
                If Not IsDBNull(varDtProd.Rows(0)("UCusto_NotaFiscalGeral")) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = AFuncoes.FormatMoeda(varDtProd.Rows(0)("UCusto_NotaFiscalGeral").ToString, "") Else grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = "0"
            End If
            ' Stock starts at "0", so a non-numeric source still leaves a number in the cell.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = "0"
            If varProdEstoqueDisponivel = "1" Then
                If IsNumeric(varDtProd.Rows(0)("Disponivel").ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = varDtProd.Rows(0)("Disponivel").ToString
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.ForeColor = Color.Green
            Else
                ' The column read belongs to this store, named "EstQuantidade_" plus CodigoLoja.
                If IsNumeric(varDtProd.Rows(0)("EstQuantidade_" & BancoDados.varVG_Empresa.CodigoLoja).ToString) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = varDtProd.Rows(0)("EstQuantidade_" & BancoDados.varVG_Empresa.CodigoLoja).ToString
                    ' With VendaSomarEstoqueFiliais = "1", the store's figure is dropped and
                    ' EstQuantidade_000001 to EstQuantidade_000009 are summed instead, skipping
                    ' non-numeric ones. For example, 5 and 3 with the rest empty give 8. The sum
                    ' is only done when this store's own column is numeric.
                    If BancoDados.Config_VeltaTia("VendaSomarEstoqueFiliais", 0, False, False, "*", "") = "1" Then
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = "0"
                        For i = 1 To 9
                            If IsNumeric(varDtProd.Rows(0)("EstQuantidade_" & Format(i, "000000")).ToString) Then
                                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = CDbl(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").FormattedValue.ToString) * 1 + CDbl(varDtProd.Rows(0)("EstQuantidade_" & Format(i, "000000")).ToString) * 1
                            End If
                        Next

                    End If
                End If
            End If
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
            ' Zero or negative stock is shown bold in firebrick. Negative stock also gets the
            ' promotion background color.
            If IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").FormattedValue) = True Then
                If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").FormattedValue * 1 * 1 <= 0 Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.Font = New Font("Segoe UI", 10, FontStyle.Bold Or FontStyle.Italic)
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.ForeColor = Color.Firebrick
                    If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").FormattedValue * 1 * 1 < 0 Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.BackColor = Color.FromArgb(250, 215, 100)
                End If
            End If
            ' Tax fields first take the fiscal group's values. Product-level values below
            ' overwrite them where present.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMS").Value = varDtProd.Rows(0)("ICMS_BaseGF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMS").Value = varDtProd.Rows(0)("ICMS_AliquotaGF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("GrupoFiscal").Value = varDtProd.Rows(0)("GrupoF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("TipoItem").Value = varDtProd.Rows(0)("TipoItem").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST").Value = varDtProd.Rows(0)("CST_ICMS").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("NCM").Value = varDtProd.Rows(0)("NCM_GF").ToString

            ' MVA and TributacaoST are written only when not empty, so the cells stay blank
            ' otherwise.
            If varDtProd.Rows(0)("MVA").ToString <> "" Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("MVA").Value = varDtProd.Rows(0)("MVA").ToString
            If Not varDtProd.Rows(0)("TributacaoST").ToString = "" Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMSST").Value = varDtProd.Rows(0)("TributacaoST").ToString
            Else

            End If
            ' A product NCM replaces the group's NCM and also brings its description. Individual
            ' taxation is only applied when the product has an NCM.
            If Not varDtProd.Rows(0)("NCM_SH").ToString = "" Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("NCM").Value = varDtProd.Rows(0)("NCM_SH").ToString
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("NCMDesc").Value = varDtProd.Rows(0)("NCMDesc").ToString
                ' With TributacaoIndividual = "1", CST becomes the product's ICMS_O text followed
                ' by ICMS_ST, and base and rate come from the product instead of the group.
                If varDtProd.Rows(0)("TributacaoIndividual").ToString = "1" Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST").Value = varDtProd.Rows(0)("ICMS_O").ToString
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST").Value += varDtProd.Rows(0)("ICMS_ST").ToString
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMS").Value = varDtProd.Rows(0)("ICMS_Base").ToString
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMS").Value = varDtProd.Rows(0)("ICMS_Aliquota").ToString
                End If
            End If
            ' The product's CST_PISs takes precedence over the group's PIS CST when both are
            ' filled.
            If Not varDtProd.Rows(0)("PIS_CST_GF").ToString = "" Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_PIS").Value = varDtProd.Rows(0)("PIS_CST_GF").ToString
            If Not varDtProd.Rows(0)("CST_PISs").ToString = "" Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_PIS").Value = varDtProd.Rows(0)("CST_PISs").ToString

            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CEST").Value = varDtProd.Rows(0)("CEST").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CNAE").Value = varDtProd.Rows(0)("CNAE").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoServico").Value = varDtProd.Rows(0)("CodigoServico").ToString
            If IsNumeric(varDtProd.Rows(0)("TributacaoMedia").ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("TributacaoMedia").Value = varDtProd.Rows(0)("TributacaoMedia").ToString

            ' The total is recalculated only after a product was found and written.
            Calcula_Total(True, True)
        End If
    End Sub

    ''' <summary>
    ''' Called with the kit's row index and quantity. Components are looked up through
    ''' Procura_Produto, so each one is priced, checked and totalled like a typed product.
    ''' </summary>
    Private Sub SubProduto_Discriminar(varCodSubProduto As String, varRowProd As Integer, varQuant As Double)
        ' The kit's code is blanked first, so the duplicate scan run for each component no longer
        ' sees the kit row.
        grdProd.Rows(varRowProd).Cells("CodigoProduto").Value = ""

        ' Every subprodutos row for the kit becomes one component row. If there are none, the kit
        ' row is simply removed.
        Dim varStringSql As String = "Select * from subprodutos where CodigoProduto =  @CodigoProduto;"
        Dim varAdapt As New MySqlDataAdapter(varStringSql, BancoDados.ADOCom)
        varAdapt.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varCodSubProduto)
        Dim varDtProd As New DataTable
        varAdapt.Fill(varDtProd)

        ' Each component goes on the row Rows.Add puts above the blank row at the bottom, so a
        ' component kit expanded before it leaves the next component below its own items.
        Dim varRowKit As Integer = varRowProd
        For i = 0 To varDtProd.Rows.Count - 1
            ' Rows.Add returns the new row's index, which is reused for the writes and for making
            ' the row current.
            varRowProd = grdProd.Rows.Add()
            grdProd.Refresh()
            grdProd.Rows(varRowProd).Cells("CodigoProduto").Value = varDtProd.Rows(i)("CodigoComponente").ToString
            ' The lookup keeps a quantity already in the row. The component quantity is multiplied
            ' by the kit quantity, e.g. 2 per kit times 3 kits = 6, and a component kit passes it on.
            grdProd.Rows(varRowProd).Cells("Quantidade").Value = varDtProd.Rows(i)("Quantidade").ToString * varQuant
            ' Procura_Produto works on the current row, so the new component row must be made
            ' current before the call.
            grdProd.CurrentCell = grdProd.Rows(varRowProd).Cells(1)
            grdProd.Refresh()
            ' Each call runs the repeated-product prompt and Calcula_Total for that component. A
            ' component that is itself an itemized kit recurses into SubProduto_Discriminar.
            Procura_Produto()
            grdProd.Refresh()
        Next

        ' The current cell is moved to the bottom row before the kit row is removed.
        grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1)
        grdProd.Refresh()
        ' The kit's own row is removed; the components were all added after it.
        grdProd.Rows.Remove(grdProd.Rows(varRowKit))
    End Sub
End Class
