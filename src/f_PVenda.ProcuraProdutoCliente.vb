' Turns scanned barcodes and typed codes into product rows of the sale grid grdProd and fills each
' row's price, stock and tax fields from the produtos and grupo_fiscal tables. It also spreads a
' money discount across the items and loads the chosen customer. All lookups run parameterized
' MySQL queries over the shared ADOCom connection, and most methods read and write grdProd's
' current row, so that row must be set before they are called. Procura_Produto and
' Calcula_DescontoRS hand the totals work to Calcula_Total, which Calcula_DescontoRS calls several
' times between its passes. Two grid handlers gate unit-price editing on a user permission and
' open the product form on double click.
Imports System.Drawing.Printing

Imports MySql.Data.MySqlClient

Partial Public Class f_PVenda
    Inherits System.Windows.Forms.Form

#Region "Total DAV"

    ''' <summary>
    ''' Returns the codigoproduto of the first match, or "" for blank input or no match. The first
    ''' pass searches CodigoBarras, which is stored as a list with each code enclosed in pipes,
    ''' hence the '%|code|%' pattern. The second pass treats the input as a product code.
    ''' </summary>
    Public Function Procura_CodigoBarras(ByVal varCodigoBarras) As String
        Procura_CodigoBarras = ""

        If Trim(varCodigoBarras) = "" Then Exit Function

        ' A value of 1 marks "no price embedded in the code"; only a scale label changes it.
        Dim varPreco As Double = 1

        ' A scale label is 13 characters starting with varPrefBalanca. Characters 8 to 12 are the
        ' price in cents and the first 7 are the lookup code. Example: "2001234012505" gives price
        ' 12.5001 and code "2001234". The +0.0001 keeps a label price of exactly 1.00 from
        ' matching the marker.
        If LeftPN(varCodigoBarras, 1) = varPrefBalanca And Len(varCodigoBarras) = 13 Then
            varPreco = Mid(varCodigoBarras, 8, 5) / 100 + 0.0001
            varCodigoBarras = Mid(varCodigoBarras, 1, 7)
        End If

        Dim varCod As String
        Dim varCodBarras13 As String = ""

        ' Numeric input is also tried as a 13-digit zero-padded code, e.g. "7891" becomes
        ' "0000000007891". Non-numeric input leaves varCod empty, so only the plain pattern is
        ' used.
        If IsNumeric(varCodigoBarras) Then
            varCodBarras13 = Format((varCodigoBarras * 1), "0000000000000")
            varCod = " or CodigoBarras like concat('%|', @CodigoBarras13, '|%') "
        End If

        Dim tabProd As DataTable
        Dim strSQL As String = "Select codigoproduto, precovenda, PrecoPromocao, DataEntradaPromocao, DataFimPromocao  from produtos where CodigoBarras like concat('%|', @CodigoBarras, '|%') " & varCod & " Order by CodigoProduto desc"
        Dim Adp As MySqlDataAdapter

        Dim ProcurouCodigoDeBarra As Boolean = False

        ' Runs at most twice: barcode search first, then product-code search with
        ' ProcurouCodigoDeBarra set.
        Do While True

            ' A new adapter is built each pass because strSQL changes. Both parameters are bound
            ' even when the second query ignores @CodigoBarras13.
            Adp = New MySqlDataAdapter(strSQL, ADOCom)
            Adp.SelectCommand.Parameters.AddWithValue("@CodigoBarras", varCodigoBarras)
            Adp.SelectCommand.Parameters.AddWithValue("@CodigoBarras13", varCodBarras13)
            tabProd = New DataTable

            Adp.Fill(tabProd)

            ' With several matches, the highest CodigoProduto wins because of the descending
            ' order.
            If tabProd.Rows.Count > 0 Then

                Procura_CodigoBarras = tabProd.Rows(0).Item("codigoproduto").ToString

                ' For a weighed item, quantity is the label price divided by the unit price. The
                ' promotion price replaces the sale price when today falls inside its start and
                ' end days, both inclusive.
                If Not varPreco = 1 Then
                    Dim varPreco_BD As Double = tabProd.Rows(0).Item("precovenda").ToString
                    If IsNumeric(tabProd.Rows(0).Item("PrecoPromocao").ToString) Then
                        If IsDate(tabProd.Rows(0).Item("DataEntradaPromocao").ToString) Then
                            If IsDate(tabProd.Rows(0).Item("DataFimPromocao").ToString) Then
                                ' Dates are compared as fixed-width yyyyMMdd strings, whose text
                                ' order matches calendar order.
                                If Not Format(CDate(tabProd.Rows(0).Item("DataEntradaPromocao").ToString), "yyyyMMdd") > Format(Date.Now, "yyyyMMdd") Then
                                    If Not Format(CDate(tabProd.Rows(0).Item("DataFimPromocao").ToString), "yyyyMMdd") < Format(Date.Now, "yyyyMMdd") Then
                                        varPreco_BD = tabProd.Rows(0).Item("PrecoPromocao").ToString * 1
                                    End If
                                End If
                            ElseIf Not Format(CDate(tabProd.Rows(0).Item("DataEntradaPromocao").ToString), "yyyyMMdd") > Format(Date.Now, "yyyyMMdd") Then
                                ' When the start is a date but the end is not, the promotion price
                                ' applies from the start day on.
                                varPreco_BD = tabProd.Rows(0).Item("PrecoPromocao").ToString * 1
                            End If
                        End If
                    End If

                    ' Example: label 12.5001 with a unit price of 25.00 gives a quantity of about
                    ' 0.5.
                    Dim varQuant As Double = varPreco / varPreco_BD

                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varQuant

                End If

                ' A hit on the second pass writes the padded product code into CodBarras, styled
                ' italic and gray to set it apart from a real barcode.
                If ProcurouCodigoDeBarra = True Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = varCodigoBarras
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Style.ForeColor = Color.DimGray
                End If

                Exit Do

            End If

            ' Both passes failed, so the function returns "".
            If ProcurouCodigoDeBarra = True Then Exit Do

            ProcurouCodigoDeBarra = True

            ' Pads to six digits, e.g. "42" becomes "000042", the same padding Procura_Produto
            ' applies to codes. For a scale label this pads the 7-character prefix, and varPreco
            ' keeps its label value.
            If IsNumeric(varCodigoBarras) Then varCodigoBarras = Format((varCodigoBarras * 1), "000000")

            strSQL = "Select codigoproduto, precovenda, PrecoPromocao, DataEntradaPromocao, DataFimPromocao from produtos where CodigoProduto = @CodigoBarras " & " Order by CodigoProduto desc"
        Loop

    End Function
    ''' <summary>
    ''' Rebuilds the current row from the code in its CodigoProduto cell. It fills description,
    ''' unit, price, stock and fiscal fields, then recalculates totals.
    ''' </summary>
    Public Sub Procura_Produto()

        ' A setting of 1 switches the source to produtos_estdisponivel and reads stock from its
        ' Disponivel column.
        Dim EstoqueDisponivel As Integer = Config_VeltaTia("ProdEstoqueDisponivel", "0", False, False, "*", "")

        Dim varItem As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString
        Dim varCodigoBarras As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString
        Dim varQuantidade As String = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString

        ' Every cell is blanked so nothing from a previous product survives. Only barcode and
        ' quantity are put back.
        For Iw = 0 To grdProd.Columns.Count - 1
            grdProd.Rows(grdProd.CurrentRow.Index).Cells(Iw).Value = ""
        Next
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = varCodigoBarras
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varQuantidade

        ' The Item column numbers rows from the grid position, e.g. index 0 gives "01".
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Item").Value = Format(grdProd.CurrentRow.Index + 1, "00")

        If IsNumeric(varItem) Then varItem = Format(varItem * 1, "000000")

        ' With no code, the row stays cleared apart from barcode, quantity and item, and totals
        ' are recalculated.
        If varItem = "" Then
            Calcula_Total(True, True)
            Exit Sub
        End If

        ' Keeps a spare row after the one being edited. Later writes use CurrentRow, so the
        ' re-selection decides which row receives the product data.
        If grdProd.CurrentRow.Index = grdProd.Rows.Count - 1 Then
            grdProd.Rows.Add()
            grdProd.CurrentCell = grdProd.Rows(grdProd.CurrentRow.Index - 1).Cells(1)
        End If

        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = varItem

        ' Group-level fiscal columns get GF aliases so they don't collide with the product's own
        ' ICMS_Base and ICMS_Aliquota, which are read further down. CST_ICMS joins the origin and
        ' ST codes into one string.
        Dim strSQL As String = "Select produtos.*, grupo_fiscal.NCM as NCM_GF, grupo_fiscal.ICMS_Base as ICMS_BaseGF, grupo_fiscal.ICMS_Aliquota as ICMS_AliquotaGF, grupo_fiscal.tipoitem as TipoItemGF, concat(grupo_fiscal.icms_o, grupo_fiscal.icms_st) as CST_ICMS from produtos left join grupo_fiscal on produtos.grupof = grupo_fiscal.codigo Where CodigoProduto = @CodigoProduto;"
        If EstoqueDisponivel = 1 Then strSQL = "Select produtos_estdisponivel.*, grupo_fiscal.NCM as NCM_GF, grupo_fiscal.ICMS_Base as ICMS_BaseGF, grupo_fiscal.ICMS_Aliquota as ICMS_AliquotaGF, grupo_fiscal.tipoitem as TipoItemGF, concat(grupo_fiscal.icms_o, grupo_fiscal.icms_st) as CST_ICMS from produtos_estdisponivel left join grupo_fiscal on produtos_estdisponivel.grupof = grupo_fiscal.codigo Where CodigoProduto = @CodigoProduto;"

        Dim Adp As New MySqlDataAdapter(strSQL, ADOCom)
        Adp.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varItem)
        Dim tabProd As New DataTable

        Adp.Fill(tabProd)

        ' With no match, the row keeps only code, barcode, quantity and item, and Calcula_Total is
        ' not called.
        If tabProd.Rows.Count > 0 Then
            ' A row without a description and with a blank quantity gets quantity 1.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString = "" Then
                If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString = "" Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = "1"
                End If
            End If
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value = tabProd.Rows(0).Item("Descricao").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Unidade").Value = tabProd.Rows(0).Item("Unidade").ToString

            ' A missing or non-numeric sale price shows as 0.
            If IsNumeric(tabProd.Rows(0).Item("PrecoVenda").ToString) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatCurrency(tabProd.Rows(0).Item("PrecoVenda").ToString * 1)
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = 0
            End If
            ' When the second price table is selected, PrecoTabela2 overrides the sale price, but
            ' only if it is numeric.
            If cboTabela.SelectedIndex = 1 Then
                If IsNumeric(tabProd.Rows(0).Item("PrecoTabela2").ToString) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatCurrency(tabProd.Rows(0).Item("PrecoTabela2").ToString)
                End If
            End If

            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = "0"

            ' Available stock is shown in green to tell it apart from plain stock.
            If EstoqueDisponivel = "1" Then
                If IsNumeric(tabProd.Rows(0).Item("Disponivel").ToString) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = tabProd.Rows(0).Item("Disponivel").ToString
                End If
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.ForeColor = Color.Green
            Else
                ' Stock is read from the column for the current store, e.g. EstQuantidade_000003.
                If IsNumeric(tabProd.Rows(0).Item("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = tabProd.Rows(0).Item("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString

                    ' When enabled, the own-store figure is replaced by the sum over store columns
                    ' 000001 to 000009, counting only numeric values. The sum only runs if the own
                    ' store's value was numeric.
                    If Config_VeltaTia("VendaSomarEstoqueFiliais", 0, False, False, "*", "") = "1" Then
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = "0"
                        For Iw = 1 To 9
                            If IsNumeric(tabProd.Rows(0).Item("EstQuantidade_" & Format(Iw, "000000")).ToString) Then
                                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = (grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").FormattedValue.ToString * 1) + (tabProd.Rows(0).Item("EstQuantidade_" & Format(Iw, "000000")).ToString * 1)
                            End If
                        Next
                    End If
                End If
            End If

            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)

            ' The fiscal group's values are written first as defaults.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMS").Value = tabProd.Rows(0).Item("ICMS_BaseGF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMS").Value = tabProd.Rows(0).Item("ICMS_AliquotaGF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("GrupoFiscal").Value = tabProd.Rows(0).Item("GrupoF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("TipoItem").Value = tabProd.Rows(0).Item("TipoItemGF").ToString

            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST").Value = tabProd.Rows(0).Item("CST_ICMS").ToString

            grdProd.Rows(grdProd.CurrentRow.Index).Cells("NCM").Value = tabProd.Rows(0).Item("NCM_GF").ToString

            ' A product-level NCM overrides the group's. The product's own CST, base and rate are
            ' used only when NCM_SH is filled and TributacaoIndividual is "1".
            If Not tabProd.Rows(0).Item("NCM_SH").ToString = "" Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("NCM").Value = tabProd.Rows(0).Item("NCM_SH").ToString
                If tabProd.Rows(0).Item("TributacaoIndividual").ToString = "1" Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST").Value = tabProd.Rows(0).Item("ICMS_O").ToString
                    ' Appends the ST code to the origin code, the same joining the query does for
                    ' CST_ICMS.
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST").Value += tabProd.Rows(0).Item("ICMS_ST").ToString
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMS").Value = tabProd.Rows(0).Item("ICMS_Base").ToString
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMS").Value = tabProd.Rows(0).Item("ICMS_Aliquota").ToString
                End If
            End If

            Calcula_Total(True, True)

        End If

    End Sub
    ''' <summary>
    ''' Spreads the money discount in txtDesconto over all items as one percentage, then moves the
    ''' leftover rounding difference onto the largest item's Total so items sum to the intended
    ''' amount.
    ''' </summary>
    Private Sub Calcula_DescontoRS()


        ' "0,00" uses a comma decimal separator, so it reads as zero under a culture with comma
        ' decimals.
        If Not IsNumeric(txtDesconto.Text) Then txtDesconto.Text = "0,00"
        If Not IsNumeric(lblDescontoItens.Text) Then lblDescontoItens.Text = "0,00"
        txtDesconto.Text = FormatCurrency(txtDesconto.Text)

        ' lblDescontoItens holds the discount last applied, set at the end of this method, so an
        ' unchanged value skips the whole redistribution.
        If lblDescontoItens.Text = txtDesconto.Text Then Exit Sub

        Dim varDesconto As String = txtDesconto.Text
        lblDescontoItens.Text = "0"
        lblTotalServicos.Text = "0"
        lblTotalFinal.Text = "0"

        ' Clears every item's discount so the next total is the undiscounted sum that the
        ' percentage is based on.
        For I1 As Integer = 0 To grdProd.RowCount - 1

            If IsNumeric(grdProd.Rows(I1).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(I1).Cells("ValorUnitario").FormattedValue.ToString) Then
                grdProd.Rows(I1).Cells("Desconto").Value = 0
            End If

        Next

        Calcula_Total(True, True)
        ' A zero total stops here, before the division below, with item discounts left at 0.
        If lblTotalFinal.Text * 1 = 0 Then Exit Sub

        ' Target total after the discount, used later to measure the rounding gap.
        Dim varTotalFinal As Double = lblTotalFinal.Text - varDesconto
        Application.DoEvents()

        ' The percentage is rounded to one decimal: 10,00 off 300,00 gives 3.3. If the items then
        ' sum to 290.10 against a target of 290.00, 0.10 is taken from the largest item.
        Dim varPercet As Double = Format(varDesconto / lblTotalFinal.Text * 100, "0.0")

        For I1 As Integer = 0 To grdProd.RowCount - 1

            If IsNumeric(grdProd.Rows(I1).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(I1).Cells("ValorUnitario").FormattedValue.ToString) Then

                grdProd.Rows(I1).Cells("Desconto").Value = varPercet

            End If

        Next

        Calcula_Total(True, True)

        Dim varTotal As Double = 0
        Dim varItem As Integer = 0
        Dim varValor As Double = 0
        grdProd.Refresh()

        ' Items with TipoItem "09" are left out of both the sum and the choice of largest item. A
        ' strict comparison keeps the first of equal totals, and varItem stays 0 when no total is
        ' positive.
        For I1 As Integer = 0 To grdProd.RowCount - 1

            If IsNumeric(grdProd.Rows(I1).Cells("Quantidade").FormattedValue.ToString) And IsNumeric(grdProd.Rows(I1).Cells("ValorUnitario").FormattedValue.ToString) Then

                If Not grdProd.Rows(I1).Cells("TipoItem").FormattedValue.ToString = "09" Then
                    varTotal += grdProd.Rows(I1).Cells("Total").FormattedValue.ToString * 1

                    If grdProd.Rows(I1).Cells("Total").FormattedValue.ToString * 1 > varValor Then
                        varItem = I1
                        varValor = grdProd.Rows(I1).Cells("Total").FormattedValue.ToString * 1
                    End If

                End If

            End If

        Next

        ' Both amounts are rounded to two decimals before the largest item's Total is lowered by
        ' the excess.
        If varTotal > varTotalFinal Then
            Dim varProduto As String = grdProd.Rows(varItem).Cells("Total").Value
            Dim varSubtraiCent As Double = varTotal - varTotalFinal
            grdProd.Rows(varItem).Cells("Total").Value = FormatCurrency(Format(varProduto * 1, "0.00") * 1 - Format(varSubtraiCent, "0.00") * 1)
            varProduto = grdProd.Rows(varItem).Cells("Total").FormattedValue
        End If


        ' The same adjustment upward when the items fall short of the target.
        If varTotal < varTotalFinal Then
            Dim varProduto As String = grdProd.Rows(varItem).Cells("Total").Value
            Dim varSubtraiCent As Double = varTotalFinal - varTotal
            grdProd.Rows(varItem).Cells("Total").Value = FormatCurrency(Format(varProduto * 1, "0.00") * 1 + Format(varSubtraiCent, "0.00") * 1)
            varProduto = grdProd.Rows(varItem).Cells("Total").FormattedValue
        End If

        ' Records the applied discount so an identical later call exits at the early check.
        lblDescontoItens.Text = varDesconto
        txtDesconto.Text = varDesconto

        Calcula_Total(False, False)

    End Sub
    ''' <summary>
    ''' Resets the customer record and the name and CPF fields, then loads the customer whose code
    ''' is in txtCliente. On a hit it fills the fields and record, focuses the product grid and runs
    ''' Processa_Orcamentos. On a miss everything stays blank.
    ''' </summary>
    Public Sub Procura_Cliente()

        varTyCliente = New tyClientes

        txtNome.Text = ""
        txtCPF.Text = ""

        If txtCliente.Text = "" Then
            Exit Sub
        End If

        If IsNumeric(txtCliente.Text) Then
            ' Numeric codes are padded to six digits, e.g. "15" becomes "000015".
            txtCliente.Text = Format(txtCliente.Text * 1, "000000")
        End If

        ' The municipality is matched by joining UF and municipality name on both sides, which
        ' yields its code as CodigoMunicipio.
        Dim strSQL As String = "Select Clientes.*, nfe_municipios.codigo as CodigoMunicipio from Clientes Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(clientes.uf, clientes.municipio)  Where clientes.Codigo = @Codigo;"
        Dim Adp As New MySqlDataAdapter(strSQL, ADOCom)
        Adp.SelectCommand.Parameters.AddWithValue("@Codigo", txtCliente.Text)
        Dim tabCli As New DataTable

        Adp.Fill(tabCli)

        If tabCli.Rows.Count > 0 Then

            txtNome.Text = tabCli.Rows(0).Item("Nome").ToString
            txtCPF.Text = tabCli.Rows(0).Item("CPF").ToString

            varTyCliente.Nome = txtNome.Text
            varTyCliente.CPF = tabCli.Rows(0).Item("CPF").ToString
            varTyCliente.InscEst = tabCli.Rows(0).Item("InscricaoEstadual").ToString
            varTyCliente.Endereco = tabCli.Rows(0).Item("Endereco").ToString
            varTyCliente.End_Numero = tabCli.Rows(0).Item("Numero").ToString
            varTyCliente.End_Complemento = tabCli.Rows(0).Item("Complemento").ToString
            varTyCliente.End_Bairro = tabCli.Rows(0).Item("Bairro").ToString
            varTyCliente.End_Municipio = tabCli.Rows(0).Item("Municipio").ToString
            varTyCliente.End_UF = tabCli.Rows(0).Item("UF").ToString
            varTyCliente.End_CEP = tabCli.Rows(0).Item("CEP").ToString
            varTyCliente.Telefone = tabCli.Rows(0).Item("Telefone").ToString
            varTyCliente.E_mail = tabCli.Rows(0).Item("E_mail").ToString
            ' Takes up to ten characters from the fifth on of the joined municipality code and
            ' stores the result of DesCripto on them.
            varTyCliente.Municipio_Cod = DesCripto(Mid(tabCli.Rows(0).Item("CodigoMunicipio").ToString, 5, 10))

            Foca_grdProdutos()
            Processa_Orcamentos()

        End If

    End Sub

#End Region

#Region "Tecla de função"

    ''' <summary>
    ''' Only the ValorUnitario column is checked. Without the VendaValorItem access the edit is
    ''' cancelled before it starts.
    ''' </summary>
    Private Sub grdProd_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdProd.CellBeginEdit
        Dim varColumnIndex As Integer = e.ColumnIndex
        Dim varCol As String = grdProd.Columns(varColumnIndex).Name
        If varCol = "ValorUnitario" Then
            Dim varDescUsuario As Integer
            varDescUsuario = 1
            If Usuario_Acesso("VendaValorItem", varDescUsuario, varSNO.S, "") = False Then 'VERIFICA ACESSOS 
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a product code opens f_Produtos on the current row's code.
    ''' </summary>
    Private Sub grdProd_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProd.CellContentDoubleClick
        Dim Coluna As Integer = e.ColumnIndex
        Dim varCol As String = grdProd.Columns(Coluna).Name
        If varCol = "CodigoProduto" Then
            f_Produtos.txtCodigo.Text = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString
            f_Produtos.Show()
            f_Produtos.Select()
        End If
    End Sub

#End Region


End Class
