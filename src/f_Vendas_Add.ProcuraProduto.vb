' Looks up the product code typed into the current row of grdProd and fills that row with
' description, price, cost, stock and tax fields read from MySQL, then calls Calcula_Total. Every
' step of Procura_Produto reads and writes grdProd.CurrentRow, so the caller must put the current
' cell on the target row first. A product with TipoItem "05" and DiscriminarItens "1" is a kit:
' SubProduto_Discriminar adds one row per component, points the current cell at it and calls
' Procura_Produto again, so nested kits expand through recursion. Procura_Transportadora
' separately fills the carrier labels from the Clientes row whose code is in txtTransportadora.
Imports MySql.Data.MySqlClient
Partial Public Class f_Vendas_Add
    Inherits System.Windows.Forms.Form

    Sub Procura_Produto()
        Dim varMostrarProduto As Integer
        ' A value of 1 switches the lookup to the produtos_estdisponivel table and the stock
        ' column to Disponivel.
        varMostrarProduto = Config_VeltaTia("ProdEstoqueDisponivel", "0", False, False, "*", "")

        Dim varVendaAtividade As String
        ' This timestamp is stored on every call, including calls where the code turns out to be
        ' blank.
        varVendaAtividade = Format(Date.Now, "yyyy/MM/dd HH:mm:ss")
        Config_VeltaTia("VendaAtividadeTerminal", varVendaAtividade, True, True, "*", "")

        Dim varProd As String
        ' Code, barcode and quantity are read before the row is wiped, because only these three
        ' survive the clearing below.
        varProd = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").FormattedValue.ToString

        Dim varProdCodigoBarra As String
        varProdCodigoBarra = grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").FormattedValue.ToString

        Dim varProdQuantidade As String
        varProdQuantidade = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString

        ' Every cell value is blanked so description, price, Promocao and tax values from a
        ' product previously on this row cannot carry over. Cell styles are not touched here,
        ' which is why colours are set again further down.
        For i As Integer = 0 To grdProd.Columns.Count - 1
            grdProd.Rows(grdProd.CurrentRow.Index).Cells(i).Value = ""
        Next
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodBarras").Value = varProdCodigoBarra
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = varProdQuantidade

        ' Numeric codes are padded to six digits, so "42" becomes "000042" and matches the stored
        ' code. Non-numeric codes are searched exactly as typed.
        If IsNumeric(varProd) Then varProd = Format(varProd * 1, "000000")

        ' With no code the row stays cleared apart from barcode and quantity. Totals are
        ' recalculated only when varProcurandoVenda is False.
        If varProd = "" Then
            If varProcurandoVenda = False Then Calcula_Total(True, True)
            Exit Sub
        End If

        ' The current row cannot match itself here because its code cell was blanked above. The
        ' question is asked once for each earlier row holding the same code. Answering No leaves
        ' the row cleared with no code. When the setting is not "1", repeats go in without asking.
        If varCheckOut = False And varVeltaTiaLocal = False And varSistemaVersao <> "cusco" Then
            'Verificar se Produto já foi digitado
            For iv As Integer = 0 To grdProd.Rows.Count - 1
                If grdProd.Rows(iv).Cells("CodigoProduto").FormattedValue.ToString = varProd Then
                    If Config_VeltaTia("VendaProdutoRepetido", "1", False, False, "*", "") = "1" Then
                        If MsgBox("Produto já lançado anteriormente," &
                      vbCrLf & "lançar novamente ?", vbYesNo + vbQuestion, "Confirmação") = vbNo Then
                            Exit Sub
                        End If
                    End If
                End If
            Next
        End If

        ' When the lookup happens on the last row, a new row is appended so an empty row stays at
        ' the bottom. The current cell is set back to the original row afterwards so the rest of
        ' the method keeps writing to it. If that reassignment throws, the method only beeps and
        ' continues.
        Dim varLinhas As Integer
        varLinhas = grdProd.CurrentRow.Index
        grdProd.Refresh()
        If grdProd.CurrentRow.Index = grdProd.Rows.Count - 1 Then
            ' Incrementa Linhas
            grdProd.CurrentCell = grdProd.Rows(varLinhas).Cells("Item")
            grdProd.Rows.Add()
            Try
                grdProd.Refresh()
                grdProd.CurrentCell = grdProd.Rows(varLinhas).Cells("Item")
            Catch ex As Exception
                Beep()
            End Try
        End If

        ' Item numbers follow the row position with two digits, so row index 0 shows "01" and
        ' index 11 shows "12".
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Item").Value = Format(grdProd.CurrentRow.Index + 1, "00")
        grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoProduto").Value = varProd

        Dim cm As String
        ' Left joins keep a product that has no fiscal group or NCM entry. The group's columns
        ' then come back null and read as "". The GF-suffixed aliases keep group values apart from
        ' the product's own tax columns used further down.
        cm = "Select produtos.*, grupo_fiscal.PIS_CST_S as PIS_CST_GF, grupo_fiscal.NCM as NCM_GF, grupo_fiscal.ICMS_Base as ICMS_BaseGF,  grupo_fiscal.ICMS_Aliquota as ICMS_AliquotaGF, grupo_fiscal.tipoitem as TipoItemGF, concat(grupo_fiscal.icms_o, grupo_fiscal.icms_st) as CST_ICMS, 
        produtos_ncm.descricao as NCMDesc
        from produtos 
        left join grupo_fiscal on produtos.grupof = grupo_fiscal.codigo 
        LEFT JOIN produtos_ncm ON produtos.NCM_SH = produtos_ncm.Codigo
        Where CodigoProduto = @CodigoProduto;"

        If varMostrarProduto = 1 Then
            cm = "Select produtos_estdisponivel.*, grupo_fiscal.PIS_CST_S as PIS_CST_GF, grupo_fiscal.NCM as NCM_GF, grupo_fiscal.ICMS_Base as ICMS_BaseGF,  grupo_fiscal.ICMS_Aliquota as ICMS_AliquotaGF, grupo_fiscal.tipoitem as TipoItemGF, concat(grupo_fiscal.icms_o, grupo_fiscal.icms_st) as CST_ICMS, 
            produtos_ncm.descricao as NCMDesc
            from produtos_estdisponivel 
            left join grupo_fiscal on produtos_estdisponivel.grupof = grupo_fiscal.codigo 
            LEFT JOIN produtos_ncm ON produtos_estdisponivel.NCM_SH = produtos_ncm.Codigo
            Where CodigoProduto = @CodigoProduto;"
        End If
        Dim data As New MySqlDataAdapter(cm, ADOCom)
        ' The padded code is bound as a parameter rather than concatenated into the SQL text.
        data.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varProd)
        Dim dtsData As New DataTable
        data.Fill(dtsData)

        ' When no product is found, the row keeps its item number and code but gets no
        ' description, and Calcula_Total is not called.
        If dtsData.Rows.Count > 0 Then
            ' A blank quantity defaults to "1", which also lets the kit branch below multiply by
            ' it.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").FormattedValue.ToString = "" Then
                If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString = "" Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").Value = "1"
                End If
            End If

            ' A kit row gets only its description before expanding, and none of the price or tax
            ' fields below. Its quantity is passed as the multiplier for every component.
            If dtsData.Rows(0)("TipoItem").ToString = "05" Then
                If dtsData.Rows(0)("DiscriminarItens").ToString = "1" Then
                    ' The kit row keeps its description until it is removed: under Mono grdProd_SelectionChanged
                    ' moves the current cell back to a row above with no description, and the items would go on it.
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value = dtsData.Rows(0)("Descricao").ToString
                    SubProduto_Discriminar(varProd, grdProd.CurrentRow.Index, grdProd.Rows(grdProd.CurrentRow.Index).Cells("Quantidade").FormattedValue.ToString * 1)

                    Calcula_Total(True, True)

                    Exit Sub
                End If
            End If

            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Value = dtsData.Rows(0)("Descricao").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Unidade").Value = dtsData.Rows(0)("Unidade").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("QtdEmbal").Value = dtsData.Rows(0)("UnidadeEmbalagem").ToString
            ' A null or non-numeric sale price becomes "0,00", written with a comma decimal like
            ' the other formatted prices.
            If IsNumeric(dtsData.Rows(0)("PrecoVenda").ToString) Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatMoeda(dtsData.Rows(0)("PrecoVenda").ToString, "")
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = "0,00"
            End If
            ' -------- Checar se esta com Gestão de Tabelas ativado
            If cboTabela.SelectedIndex = 1 Then 'Tabela 2
                ' With the second price table selected, PrecoTabela2 replaces the sale price only
                ' when it is numeric. Otherwise the sale price stays.
                If IsNumeric(dtsData.Rows(0)("PrecoTabela2").ToString) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatMoeda(dtsData.Rows(0)("PrecoTabela2").ToString, "")
                End If
            End If
            ' ValorCadastro captures the price after the table choice but before the promotion and
            ' cost-based overrides below, so it keeps the list price.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorCadastro").Value = grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").FormattedValue

            ' The last cost is converted to a number by multiplying by 1. An empty value becomes
            ' 0.
            If dtsData.Rows(0)("UCusto_NotaFiscalGeral").ToString <> "" Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("UCusto").Value = dtsData.Rows(0)("UCusto_NotaFiscalGeral").ToString * 1
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("UCusto").Value = 0
            End If

            'Checar se a Promoção valida- preco promocional
            If IsNumeric(dtsData.Rows(0)("PrecoPromocao").ToString) Then
                ' Both date checks are inclusive and compare fixed-width yyyyMMdd text, which
                ' sorts in date order. Without a valid end date the promotion applies from the
                ' start date on. Without a valid start date it never applies.
                If IsDate(dtsData.Rows(0)("DataEntradaPromocao").ToString) Then
                    If IsDate(dtsData.Rows(0)("DataFimPromocao").ToString) Then
                        If Format(CDate(dtsData.Rows(0)("DataEntradaPromocao").ToString), "yyyyMMdd") <= Format(Now(), "yyyyMMdd") Then
                            If Format(CDate(dtsData.Rows(0)("DataFimPromocao").ToString), "yyyyMMdd") >= Format(Now(), "yyyyMMdd") Then
                                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatMoeda(dtsData.Rows(0)("PrecoPromocao").ToString, "")
                                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Promocao").Value = "1"
                            End If
                        End If
                    ElseIf Format(CDate(dtsData.Rows(0)("DataEntradaPromocao").ToString), "yyyyMMdd") <= Format(Now(), "yyyyMMdd") Then
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatMoeda(dtsData.Rows(0)("PrecoPromocao").ToString, "")
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Promocao").Value = "1"
                    End If
                End If
            End If
            ' Promocao is "" after the clearing unless a promotion applied, so every other case is
            ' stored explicitly as "0". The price cell's background is copied from the description
            ' cell because a highlight from an earlier product would otherwise stay.
            If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Promocao").Value = "1" Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Style.BackColor = Color.FromArgb(250, 215, 100)
            Else
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Promocao").Value = "0"
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Style.BackColor = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Descricao").Style.BackColor
            End If

            ' Cost-based pricing runs after the promotion, so it overrides any promotional price.
            ' The Promocao flag and highlight set above are left unchanged. MCusto is used first,
            ' then UCusto, then "0".
            If varTyOperacao.TipoPreco = "MCusto" Then
                If Not IsDBNull(dtsData.Rows(0)("MCusto_NotaFiscalGeral")) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatMoeda(dtsData.Rows(0)("MCusto_NotaFiscalGeral").ToString, "")
                ElseIf Not IsDBNull(dtsData.Rows(0)("UCusto_NotaFiscalGeral")) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatMoeda(dtsData.Rows(0)("UCusto_NotaFiscalGeral").ToString, "")
                Else
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = "0"
                End If
            End If


            ' UCusto pricing uses only the last cost and falls back to "0" when it is null.
            If varTyOperacao.TipoPreco = "UCusto" Then
                If Not IsDBNull(dtsData.Rows(0)("UCusto_NotaFiscalGeral")) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = FormatMoeda(dtsData.Rows(0)("UCusto_NotaFiscalGeral").ToString, "")
                Else
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ValorUnitario").Value = "0"
                End If
            End If

            ' Stock starts at "0" so a missing or non-numeric stock value shows zero.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = "0"
            If varMostrarProduto = "1" Then
                If IsNumeric(dtsData.Rows(0)("Disponivel").ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = dtsData.Rows(0)("Disponivel").ToString
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.ForeColor = Color.Green
            Else
                ' The stock column is picked by the store code, for example EstQuantidade_
                ' followed by varVG_Empresa.CodigoLoja.
                If IsNumeric(dtsData.Rows(0)("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString) Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = dtsData.Rows(0)("EstQuantidade_" & varVG_Empresa.CodigoLoja).ToString
                    ' When summing across stores is enabled, the single-store value is replaced by
                    ' the total of the EstQuantidade_000001 through EstQuantidade_000009 columns,
                    ' skipping non-numeric ones. For example, 5 and 3 in the first two give 8.
                    ' This runs only when the own store's column is numeric.
                    If Config_VeltaTia("VendaSomarEstoqueFiliais", 0, False, False, "*", "") = "1" Then
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = "0"
                        For i As Integer = 1 To 9
                            If IsNumeric(dtsData.Rows(0)("EstQuantidade_" & Format(i, "000000")).ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Value = grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").FormattedValue.ToString * 1 + dtsData.Rows(0)("EstQuantidade_" & Format(i, "000000")).ToString * 1
                        Next
                    End If
                End If
            End If

            ' Zero or negative stock is shown in bold Firebrick text, and negative stock also gets
            ' the yellow background used for promotions.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.Font = New Font("Segoe UI", 10, FontStyle.Italic)
            If IsNumeric(grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").FormattedValue) Then
                If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").FormattedValue * 1 * 1 <= 0 Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.Font = New Font("Segoe UI", 10, FontStyle.Italic Or FontStyle.Bold)
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.ForeColor = Color.Firebrick
                    If grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").FormattedValue * 1 * 1 < 0 Then
                        grdProd.Rows(grdProd.CurrentRow.Index).Cells("Estoque").Style.BackColor = Color.FromArgb(250, 215, 100)
                    End If
                End If
            End If
            ' Tax fields are first filled from the fiscal group. The lines below let values set on
            ' the product itself replace them.
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMS").Value = dtsData.Rows(0)("ICMS_BaseGF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMS").Value = dtsData.Rows(0)("ICMS_AliquotaGF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("GrupoFiscal").Value = dtsData.Rows(0)("GrupoF").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("TipoItem").Value = dtsData.Rows(0)("TipoItem").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST").Value = dtsData.Rows(0)("CST_ICMS").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("NCM").Value = dtsData.Rows(0)("NCM_GF").ToString

            'Individualmente
            If dtsData.Rows(0)("MVA").ToString <> "" Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("MVA").Value = dtsData.Rows(0)("MVA").ToString
            ' MVA and ICMSST are written only when the product has a value, so they otherwise stay
            ' blank from the clearing.
            If dtsData.Rows(0)("TributacaoST").ToString <> "" Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMSST").Value = dtsData.Rows(0)("TributacaoST").ToString
            ' A product NCM replaces the group's NCM and brings its description. Individual ICMS
            ' taxation is applied only inside this branch, so a product without NCM_SH keeps the
            ' group's CST, base and rate.
            If dtsData.Rows(0)("NCM_SH").ToString <> "" Then
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("NCM").Value = dtsData.Rows(0)("NCM_SH").ToString

                'Coloca Descrição
                grdProd.Rows(grdProd.CurrentRow.Index).Cells("NCMDesc").Value = dtsData.Rows(0)("NCMDesc").ToString
                If dtsData.Rows(0)("TributacaoIndividual").ToString = "1" Then
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST").Value = dtsData.Rows(0)("ICMS_O").ToString
                    ' The product's CST is built like the group's CST_ICMS, as ICMS_O followed by
                    ' ICMS_ST.
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST").Value += dtsData.Rows(0)("ICMS_ST").ToString
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("BaseICMS").Value = dtsData.Rows(0)("ICMS_Base").ToString
                    grdProd.Rows(grdProd.CurrentRow.Index).Cells("ICMS").Value = dtsData.Rows(0)("ICMS_Aliquota").ToString
                End If
            End If
            ' The product's own CST_PISs takes precedence over the group's PIS CST when both are
            ' present.
            If dtsData.Rows(0)("PIS_CST_GF").ToString <> "" Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_PIS").Value = dtsData.Rows(0)("PIS_CST_GF").ToString
            If dtsData.Rows(0)("CST_PISs").ToString <> "" Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("CST_PIS").Value = dtsData.Rows(0)("CST_PISs").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CEST").Value = dtsData.Rows(0)("CEST").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CNAE").Value = dtsData.Rows(0)("CNAE").ToString
            grdProd.Rows(grdProd.CurrentRow.Index).Cells("CodigoServico").Value = dtsData.Rows(0)("CodigoServico").ToString
            ' TributacaoMedia is copied only when numeric and otherwise stays blank.
            If IsNumeric(dtsData.Rows(0)("TributacaoMedia").ToString) Then grdProd.Rows(grdProd.CurrentRow.Index).Cells("TributacaoMedia").Value = dtsData.Rows(0)("TributacaoMedia").ToString

            ' Totals are recalculated only after the row is completely filled.
            Calcula_Total(True, True)
        End If
    End Sub
    ''' <summary>
    ''' Replaces a kit row with one row per component listed in subprodutos. Each component is
    ''' looked up through Procura_Produto, with its quantity already multiplied by the kit quantity.
    ''' </summary>
    Private Sub SubProduto_Discriminar(varCodSubProduto As String, varRowProd As Integer, varQuant As Double)
        ' Blanking the kit's code stops the duplicate check in the nested lookups from matching
        ' the kit row against a component with the same code.
        grdProd.Rows(varRowProd).Cells("CodigoProduto").Value = ""
        Dim cmS As String
        ' A kit with no subprodutos rows adds nothing, and its row is still removed at the end.
        cmS = "Select * from subprodutos where CodigoProduto =  @CodigoProduto;"
        Dim dataS As New MySqlDataAdapter(cmS, ADOCom)
        dataS.SelectCommand.Parameters.AddWithValue("@CodigoProduto", varCodSubProduto)
        Dim dtsDataS As New DataTable
        dataS.Fill(dtsDataS)

        ' Each component goes on the row Rows.Add puts above the blank row at the bottom, so a
        ' component kit expanded before it leaves the next component below its own items.
        Dim varRowKit As Integer = varRowProd
        For iX As Integer = 0 To dtsDataS.Rows.Count - 1
            ' Rows.Add returns the index of the new row, which becomes the target for this
            ' component.
            varRowProd = grdProd.Rows.Add()
            grdProd.Refresh()
            grdProd.Rows(varRowProd).Cells("CodigoProduto").Value = dtsDataS.Rows(iX)("CodigoComponente").ToString
            ' The lookup keeps a quantity already in the row. The component quantity is multiplied
            ' by the kit quantity, e.g. 2 per kit × 3 kits = 6, and a component kit passes it on.
            grdProd.Rows(varRowProd).Cells("Quantidade").Value = dtsDataS.Rows(iX)("Quantidade").ToString * varQuant
            ' Procura_Produto works on the current row, so the current cell must be on the new
            ' component row before the call.
            grdProd.CurrentCell = grdProd.Rows(varRowProd).Cells(1)
            grdProd.Refresh()

            ' A nested lookup may itself append a row or expand a component kit before this loop
            ' continues.
            Procura_Produto()

            grdProd.Refresh()
        Next
        ' After all components are added, the current cell moves to the last row of the grid.
        grdProd.CurrentCell = grdProd.Rows(grdProd.Rows.Count - 1).Cells(1)
        grdProd.Refresh()

        ' The kit's own row is removed; the components were all added after it.
        grdProd.Rows.Remove(grdProd.Rows(varRowKit))
    End Sub

    ''' <summary>
    ''' Labels are cleared first so that a blank or unknown carrier code leaves them empty.
    ''' </summary>
    Sub Procura_Transportadora()
        lblTransportadora.Text = ""
        txtTranspCNPJ.Text = ""
        lblTranspEndereco.Text = ""
        lblTranspMunicipio.Text = ""
        lblTranspUF.Text = ""

        If txtTransportadora.Text = "" Then Exit Sub
        ' Numeric codes are padded to six digits, as with product codes.
        If IsNumeric(txtTransportadora.Text) Then txtTransportadora.Text = Format(txtTransportadora.Text * 1, "000000")

        Dim cm As String
        ' The municipality is matched by joining the state abbreviation and city name on both
        ' sides, so the names must be spelled the same way in both tables.
        cm = "Select Clientes.*, nfe_municipios.codigo as CodigoMunicipio from Clientes Left join nfe_municipios on concat(nfe_municipios.siglauf, nfe_municipios.nome) = concat(clientes.uf, clientes.municipio)  Where clientes.Codigo = @Codigo;"
        Dim data As New MySqlDataAdapter(cm, ADOCom)
        data.SelectCommand.Parameters.AddWithValue("@Codigo", txtTransportadora.Text)
        Dim dtsData As New DataTable
        data.Fill(dtsData)

        ' txtInscEstadual is not cleared above and is overwritten only when the carrier has a
        ' value, so it otherwise keeps whatever it held before.
        If dtsData.Rows.Count > 0 Then
            lblTransportadora.Text = dtsData.Rows(0)("Nome").ToString
            txtTranspCNPJ.Text = dtsData.Rows(0)("CPF").ToString
            lblTranspUF.Text = dtsData.Rows(0)("UF").ToString
            ' The address is shown as street and number separated by a comma.
            lblTranspEndereco.Text = dtsData.Rows(0)("Endereco").ToString & ", " & dtsData.Rows(0)("Numero").ToString
            lblTranspMunicipio.Text = dtsData.Rows(0)("Municipio").ToString
            If dtsData.Rows(0)("InscricaoEstadual").ToString <> "" Then txtInscEstadual.Text = dtsData.Rows(0)("InscricaoEstadual").ToString
        End If

    End Sub

End Class
